' Describes one holiday for controllers. It holds an id, a name, a type id and type name, a date
' kept as text, and whether the holiday repeats yearly.
Namespace Data.Master
Public Class ControllerHoliday

#Region "Private Variables"

    Private m_HolidayId As Integer

    Private m_HolidayName As String
    ''' <summary>
    ''' HolidayTypeId and HolidayType are stored separately, so a caller must keep the id and the
    ''' name consistent.
    ''' </summary>
    Private m_HolidayTypeId As Integer
    Private m_HolidayType As String
    ''' <summary>
    ''' The date stays a String. No format is parsed or checked, so whatever the caller stored is
    ''' returned verbatim.
    ''' </summary>
    Private m_HolidayDate As String
    ''' <summary>
    ''' False by default; nothing in this class uses it to project the date into other years.
    ''' </summary>
    Private m_IsAnnualCycle As Boolean
#End Region


    Public Property HolidayId() As Integer
        Get

            Return Me.m_HolidayId
        End Get
        Set(ByVal value As Integer)

            Me.m_HolidayId = value
        End Set
    End Property

    Public Property HolidayTypeId() As Integer
        Get

            Return Me.m_HolidayTypeId
        End Get
        Set(ByVal value As Integer)

            Me.m_HolidayTypeId = value
        End Set
    End Property
    Public Property HolidayName() As String
        Get

            Return Me.m_HolidayName
        End Get
        Set(ByVal value As String)

            Me.m_HolidayName = value
        End Set
    End Property
    Public Property HolidayType() As String
        Get

            Return Me.m_HolidayType
        End Get
        Set(ByVal value As String)

            Me.m_HolidayType = value
        End Set
    End Property
    Public Property HolidayDate() As String
        Get

            Return Me.m_HolidayDate
        End Get
        Set(ByVal value As String)

            Me.m_HolidayDate = value
        End Set
    End Property
    Public Property IsAnnualCycle() As Boolean
        Get

            Return Me.m_IsAnnualCycle
        End Get
        Set(ByVal value As Boolean)

            Me.m_IsAnnualCycle = value
        End Set
    End Property


End Class
End Namespace
