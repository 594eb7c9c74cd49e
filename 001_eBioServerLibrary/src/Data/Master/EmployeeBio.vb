' Holds one biometric template together with the keys that tie it to an employee; each property
' stores what it is given, with no checks.
Namespace Data.Master
''' <summary>
''' One biometric template of an employee (a row of EmployeesBio), with the device-side code,
''' and the device group it is uploaded with.
''' </summary>
Public Class EmployeeBio

    ''' <summary>
    ''' Corresponds to Employees.EmployeeId, the column the template query joins on and the column
    ''' by which deleting an employee removes its templates.
    ''' </summary>
    Private mEmployeeId As Integer
    ''' <summary>
    ''' A copied value stops matching once the employee is deleted, because the stored device code
    ''' then gains a "del_" prefix.
    ''' </summary>
    Private mEmployeeCodeInDevice As String
    Private mBioType As String
    Private mBioVersion As String
    Private mBioId As Integer
    ''' <summary>
    ''' The template is kept as text, not as a byte array.
    ''' </summary>
    Private mBio As String
    Private mGroup As String

    Public Property EmployeeId() As Integer
        Get
            Return mEmployeeId
        End Get
        Set(ByVal Value As Integer)
            mEmployeeId = Value
        End Set
    End Property
    Public Property EmployeeCodeInDevice() As String
        Get
            Return mEmployeeCodeInDevice
        End Get
        Set(ByVal Value As String)
            mEmployeeCodeInDevice = Value
        End Set
    End Property
    Public Property BioType() As String
        Get
            Return mBioType
        End Get
        Set(ByVal Value As String)
            mBioType = Value
        End Set
    End Property
    Public Property BioVersion() As String
        Get
            Return mBioVersion
        End Get
        Set(ByVal Value As String)
            mBioVersion = Value
        End Set
    End Property
    Public Property BioId() As Integer
        Get
            Return mBioId
        End Get
        Set(ByVal Value As Integer)
            mBioId = Value
        End Set
    End Property
    Public Property Bio() As String
        Get
            Return mBio
        End Get
        Set(ByVal Value As String)
            mBio = Value
        End Set
    End Property
    Public Property Group() As String
        Get
            Return mGroup
        End Get
        Set(ByVal Value As String)
            mGroup = Value
        End Set
    End Property

End Class
End Namespace
