' Holds one predefined device command: an id, a type, a title and the command text, each stored
' and returned unchanged.
Namespace Data.Master
Public Class DeviceCommand


    Private mDeviceCommandId As Integer
    Private mType As String
    Private mTitle As String
    ''' <summary>
    ''' Returned by the property of the same name; the command text is not parsed here.
    ''' </summary>
    Private mDeviceCommand As String

    Public Property DeviceCommandId() As Integer
        Get
            Return mDeviceCommandId
        End Get
        Set(ByVal Value As Integer)
            mDeviceCommandId = Value
        End Set
    End Property


    Public Property Title() As String
        Get
            Return mTitle
        End Get
        Set(ByVal Value As String)
            mTitle = Value
        End Set
    End Property
    Public Property Type() As String
        Get
            Return mType
        End Get
        Set(ByVal Value As String)
            mType = Value
        End Set
    End Property
    Public Property DeviceCommand() As String
        Get
            Return mDeviceCommand
        End Get
        Set(ByVal Value As String)
            mDeviceCommand = Value
        End Set
    End Property
End Class
End Namespace
