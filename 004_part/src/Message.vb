' Keeps one shared error message and one shared error-stack text for the application domain. Each
' getter stores and returns an empty string in place of a value that was never set or was set to
' Nothing.
Imports Microsoft.VisualBasic

Public Class Message

    Shared mError As String
    Shared mErrorStack As String

    Public Shared Property strError() As String
        Get
            If mError Is Nothing Then mError = ""
            Return mError
        End Get
        Set(ByVal value As String)
            mError = value
        End Set
    End Property

    Public Shared Property strErrorStack() As String
        Get
            If mErrorStack Is Nothing Then mErrorStack = ""
            Return mErrorStack
        End Get
        Set(ByVal value As String)
            mErrorStack = value
        End Set
    End Property
End Class
