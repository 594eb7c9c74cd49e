' Holds one device user's name, PIN and privilege as plain text; nothing in this class checks or
' converts the values.
Namespace Data.Master
''' <summary>
''' A user as a device knows it: name, PIN and privilege.
''' </summary>
Public Class DeviceUser

    Private mUserName As String
    Private mUserPin As String
    Private mPrivilege As String

    ''' <summary>
    ''' Each property passes its backing field straight through, so an unset value reads back as
    ''' Nothing rather than an empty string.
    ''' </summary>
    Public Property UserName() As String
        Get
            Return mUserName
        End Get
        Set(ByVal Value As String)
            mUserName = Value
        End Set
    End Property
    Public Property UserPin() As String
        Get
            Return mUserPin
        End Get
        Set(ByVal Value As String)
            mUserPin = Value
        End Set
    End Property
    Public Property Privilege() As String
        Get
            Return mPrivilege
        End Get
        Set(ByVal Value As String)
            mPrivilege = Value
        End Set
    End Property

End Class
End Namespace
