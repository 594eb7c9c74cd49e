' Plain record for an access card: an integer id plus three strings for number, name and
' description.
Namespace Data.Master
Public Class AccessCard

    Private m_AccessCardId As Integer
    ''' <summary>
    ''' The card number is kept as a string, so leading zeros and non-digit characters stay as
    ''' entered, and no numeric range limits it.
    ''' </summary>
    Private m_AccessCardNumber As String
    Private m_AccessCardName As String
    Private m_Description As String

    Public Property AccessCardId() As Integer
        Get
            Return m_AccessCardId
        End Get
        Set(ByVal Value As Integer)
            m_AccessCardId = Value
        End Set
    End Property

    Public Property AccessCardNumber() As String
        Get
            Return m_AccessCardNumber
        End Get
        Set(ByVal Value As String)
            m_AccessCardNumber = Value
        End Set
    End Property

    Public Property AccessCardName() As String
        Get
            Return m_AccessCardName
        End Get
        Set(ByVal Value As String)
            m_AccessCardName = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return m_Description
        End Get
        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property


End Class
End Namespace
