' Carries one holiday record as six independent read/write properties with no validation or
' behaviour. The Integer ids read 0 and the strings read Nothing until assigned.
Imports System.Data.SqlClient
Imports eBioServerLibrary.DataBaseLayer.DataBaseSetting
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.DataBaseLayer.DataBaseAccess


Namespace Data.Master
Public Class Holiday
    Private mHolidayId As Integer
    Private mHolidayName As String
    Private mCompanyId As Integer
    ''' <summary>
    ''' HolidayDate is stored as text, not as a DateTime. The class does no date parsing or
    ''' comparison, so two spellings of the same day are different values here.
    ''' </summary>
    Private mHolidayDate As String
    Private mDescription As String
    ''' <summary>
    ''' HolidayGroups is a single String. If it carries several groups, splitting them is left to
    ''' whoever reads it.
    ''' </summary>
    Private mHolidayGroups As String

    Public Property HolidayId() As Integer
        Get
            Return mHolidayId
        End Get
        Set(ByVal value As Integer)
            mHolidayId = value
        End Set
    End Property
    Public Property HolidayName() As String
        Get
            Return mHolidayName
        End Get
        Set(ByVal value As String)
            mHolidayName = value
        End Set
    End Property
    Public Property CompanyId() As Integer
        Get
            Return mCompanyId
        End Get
        Set(ByVal value As Integer)
            mCompanyId = value
        End Set
    End Property
    Public Property HolidayDate() As String
        Get
            Return mHolidayDate
        End Get
        Set(ByVal value As String)
            mHolidayDate = value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal value As String)
            mDescription = value
        End Set
    End Property


    Public Property HolidayGroups() As String
        Get
            Return mHolidayGroups
        End Get
        Set(ByVal value As String)
            mHolidayGroups = value
        End Set
    End Property

End Class
End Namespace
