' Plain holder for an error's message, code and type text, with no logic of its own.
Namespace Data.Common
Public Class ErrorObj


#Region "ErrorObj Class Constructor"
    Public Sub New()
    End Sub
#End Region

#Region "ErrorObj Class Properties"
    ''' <summary>
    ''' Starts as an empty string, so Message can be read or concatenated on a new object; Code and
    ''' Type start as Nothing.
    ''' </summary>
    Private mMessage As String = ""
    Public Property Message() As String
        Get
            Return mMessage
        End Get
        Set(ByVal Value As String)
            mMessage = Value
        End Set
    End Property

    ''' <summary>
    ''' Code reads and writes mCode, and Type reads and writes mType. The field declared just above
    ''' each property backs the other property.
    ''' </summary>
    Private mType As String
    Public Property Code() As String
        Get
            Return mCode
        End Get
        Set(ByVal Value As String)
            mCode = Value
        End Set
    End Property

    Private mCode As String
    Public Property Type() As String
        Get
            Return mType
        End Get
        Set(ByVal Value As String)
            mType = Value
        End Set
    End Property

#End Region

End Class
End Namespace
