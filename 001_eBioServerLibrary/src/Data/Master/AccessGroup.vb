' Holds one access group's name, time zone id, count and several lists as plain values with no
' logic. Every ArrayList field is Nothing until assigned, so callers must set one before adding
' items to it. EmployeeId sits beside EmplyeeIdList, and ControllerId sits beside
' AllowedControllerList, as single and list forms with nothing linking them.
Namespace Data.Master
Public Class AccessGroup


#Region "AccessGroup Class Constructor"
    Public Sub New()
    End Sub
#End Region


#Region "AccessGroup Class Properties"

    Private m_AccessGroupId As Integer
    Private m_AccessGroupName As String
    Private m_TimeZoneId As Integer
    ''' <summary>
    ''' Untyped ArrayList: items of any type can be added, and readers must cast what they get back.
    ''' Nothing here states or checks the element type.
    ''' </summary>
    Private m_AllowedDoorList As ArrayList

    Private m_AllowedControllerList As ArrayList

    Private m_EmployeeId As Integer
    Private m_EmplyeeIdList As ArrayList

    Private m_ControllerId As Integer
    Private m_EmployeeCardList As ArrayList

    ''' <summary>
    ''' A String rather than a number, so callers must parse a count before doing arithmetic or
    ''' comparisons with it.
    ''' </summary>
    Private m_DoorCount As String


    Public Property DoorCount() As String
        Get
            Return m_DoorCount
        End Get
        Set(ByVal Value As String)
            m_DoorCount = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the stored list itself, not a copy. Changes made through the returned
    ''' reference show up in this object.
    ''' </summary>
    Public Property EmployeeCardList() As ArrayList
        Get
            Return m_EmployeeCardList
        End Get
        Set(ByVal Value As ArrayList)
            m_EmployeeCardList = Value
        End Set
    End Property

    Public Property ControllerId() As Integer
        Get
            Return m_ControllerId
        End Get
        Set(ByVal Value As Integer)
            m_ControllerId = Value
        End Set
    End Property

    Public Property AllowedControllerList() As ArrayList
        Get
            Return m_AllowedControllerList
        End Get
        Set(ByVal Value As ArrayList)
            m_AllowedControllerList = Value
        End Set
    End Property


    Public Property EmployeeId() As Integer
        Get
            Return m_EmployeeId
        End Get
        Set(ByVal Value As Integer)
            m_EmployeeId = Value
        End Set
    End Property

    ''' <summary>
    ''' The property name keeps the spelling EmplyeeIdList, so code must use that exact name.
    ''' </summary>
    Public Property EmplyeeIdList() As ArrayList
        Get
            Return m_EmplyeeIdList
        End Get
        Set(ByVal Value As ArrayList)
            m_EmplyeeIdList = Value
        End Set
    End Property

    Public Property AllowedDoorList() As ArrayList
        Get
            Return m_AllowedDoorList
        End Get
        Set(ByVal Value As ArrayList)
            m_AllowedDoorList = Value
        End Set
    End Property

    Public Property AccessGroupId() As Integer
        Get
            Return m_AccessGroupId
        End Get
        Set(ByVal Value As Integer)
            m_AccessGroupId = Value
        End Set
    End Property

    Public Property AccessGroupName() As String
        Get
            Return m_AccessGroupName
        End Get
        Set(ByVal Value As String)
            m_AccessGroupName = Value
        End Set
    End Property

    Public Property TimeZoneId() As Integer
        Get
            Return m_TimeZoneId
        End Get
        Set(ByVal Value As Integer)
            m_TimeZoneId = Value
        End Set
    End Property


#End Region

End Class
End Namespace
