' Carries one company's master record as properties over private fields: id, full and short names,
' address, email, website, a visibility flag and a record status. Beyond the language's own
' defaults, no values are checked or filled in. Integer fields start at 0, the Boolean at False
' and the Strings at Nothing, and every getter returns exactly what was last set.
Namespace Data.Master
Public Class Company


    Private mCompanyId As Integer
    Private mCompanyFName As String
    Private mCompanySName As String
    Private mAddress As String
    Private mCompanyeMail As String
    Private mCompanyWebsite As String
    ''' <summary>
    ''' False until set; this class applies no rule based on it.
    ''' </summary>
    Private mIsVisible As Boolean

    ''' <summary>
    ''' Integer status stored and returned as given; nothing here interprets it.
    ''' </summary>
    Private mRecordStatus As Integer
    Public Property CompanyId() As Integer
        Get
            Return mCompanyId
        End Get
        Set(ByVal Value As Integer)
            mCompanyId = Value
        End Set
    End Property
    Public Property CompanyFName() As String
        Get
            Return mCompanyFName
        End Get
        Set(ByVal Value As String)
            mCompanyFName = Value
        End Set
    End Property
    Public Property CompanySName() As String
        Get
            Return mCompanySName
        End Get
        Set(ByVal Value As String)
            mCompanySName = Value
        End Set
    End Property
    Public Property CompanyeMail() As String
        Get
            Return mCompanyeMail
        End Get
        Set(ByVal Value As String)
            mCompanyeMail = Value
        End Set
    End Property
    Public Property CompanyWebsite() As String
        Get
            Return mCompanyWebsite
        End Get
        Set(ByVal Value As String)
            mCompanyWebsite = Value
        End Set
    End Property
    Public Property Address() As String
        Get
            Return mAddress
        End Get
        Set(ByVal Value As String)
            mAddress = Value
        End Set
    End Property
    Public Property IsVisible() As Boolean
        Get
            Return mIsVisible
        End Get
        Set(ByVal Value As Boolean)
            mIsVisible = Value
        End Set
    End Property

    Public Property RecordStatus() As Integer
        Get
            Return mRecordStatus
        End Get
        Set(ByVal Value As Integer)
            mRecordStatus = Value
        End Set
    End Property
End Class

End Namespace
