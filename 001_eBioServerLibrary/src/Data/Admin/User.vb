' Carries one user's login data, role, status and access lists as plain values with no behaviour
' of its own. Company and permission data each appear in two forms, an ArrayList and a single
' string, and the class does not keep the forms in step; any syncing is up to the code that fills
' them. PermissionList and PermissionNameList start as empty ArrayLists, while CompanyList starts
' as Nothing, so reading CompanyList on a fresh instance needs a Nothing check.
Namespace Data.Admin
Public Class User


#Region "User Class Constructor"
    Public Sub New()
    End Sub
#End Region

#Region "User Class Properties"
    Private mUserId As Integer
    Public Property UserId() As Integer
        Get
            Return mUserId
        End Get
        Set(ByVal Value As Integer)
            mUserId = Value
        End Set
    End Property

    Private mIsAdmin As Boolean
    Public Property IsAdmin() As Boolean
        Get
            Return mIsAdmin
        End Get
        Set(ByVal Value As Boolean)
            mIsAdmin = Value
        End Set
    End Property

    Private mAccessInvisible As Boolean
    Public Property AccessInvisible() As Boolean
        Get
            Return mAccessInvisible
        End Get
        Set(ByVal Value As Boolean)
            mAccessInvisible = Value
        End Set
    End Property

    Private mLogin As String
    Public Property Login() As String
        Get
            Return mLogin
        End Get
        Set(ByVal Value As String)
            mLogin = Value
        End Set
    End Property

    ''' <summary>
    ''' Password, the public APassword field and EncryptionVersion are three independent strings.
    ''' None of them hashes, encrypts, compares or checks anything; each holds exactly what was
    ''' assigned.
    ''' </summary>
    Private mPassword As String
    Public Property Password() As String
        Get
            Return mPassword
        End Get
        Set(ByVal Value As String)
            mPassword = Value
        End Set
    End Property

    Public APassword As String


    Private mEncryptionVersion As String
    Public Property EncryptionVersion() As String
        Get
            Return mEncryptionVersion
        End Get
        Set(ByVal Value As String)
            mEncryptionVersion = Value
        End Set
    End Property


    Private mRoleName As String
    Public Property RoleName() As String
        Get
            Return mRoleName
        End Get
        Set(ByVal Value As String)
            mRoleName = Value
        End Set
    End Property

    ''' <summary>
    ''' Has no initializer, so this is Nothing until a caller assigns a list. Calling Add on it
    ''' before that fails.
    ''' </summary>
    Private mCompanyList As ArrayList
    Public Property CompanyList() As ArrayList
        Get
            Return mCompanyList
        End Get
        Set(ByVal Value As ArrayList)
            mCompanyList = Value
        End Set
    End Property

    ''' <summary>
    ''' A single string with no format enforced here, so how ids are separated is whatever the
    ''' writer uses.
    ''' </summary>
    Private mCompanyIdList As String
    Public Property CompanyIdList() As String
        Get
            Return mCompanyIdList
        End Get
        Set(ByVal Value As String)
            mCompanyIdList = Value
        End Set
    End Property

    Private mPermissionIdList As String
    Public Property PermissionIdList() As String
        Get
            Return mPermissionIdList
        End Get
        Set(ByVal Value As String)
            mPermissionIdList = Value
        End Set
    End Property

    ''' <summary>
    ''' Created empty for each instance, so callers can Add to it at once. Assigning Nothing through
    ''' the setter removes that guarantee for later readers.
    ''' </summary>
    Private mPermissionList As ArrayList = New ArrayList
    Public Property PermissionList() As ArrayList
        Get
            Return mPermissionList
        End Get
        Set(ByVal Value As ArrayList)
            mPermissionList = Value
        End Set
    End Property

    ''' <summary>
    ''' Also starts empty. It is not tied to PermissionList, so adding to one does not change the
    ''' other's count or order.
    ''' </summary>
    Private mPermissionNameList As ArrayList = New ArrayList
    Public Property PermissionNameList() As ArrayList
        Get
            Return mPermissionNameList
        End Get
        Set(ByVal Value As ArrayList)
            mPermissionNameList = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer that defaults to 0; this class gives no meaning to particular values.
    ''' </summary>
    Private mRecordStatus As Integer
    Public Property RecordStatus() As Integer
        Get
            Return mRecordStatus
        End Get
        Set(ByVal Value As Integer)
            mRecordStatus = Value
        End Set
    End Property


#End Region

End Class
End Namespace
