' Holds mail server settings as plain read/write properties, with no sending logic of its own.
' Port reads 0 and the strings read Nothing until assigned.
Imports System.Data.SqlClient
Imports eBioServerLibrary.DataBaseLayer.DataBaseSetting
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.DataBaseLayer.DataBaseAccess

Namespace Data.Master
Public Class MailDetails

    Private memail As String
    Private mSMTPHost As String
    Private mPort As Integer
    ''' <summary>
    ''' EnableSSL is exposed as a Boolean but stored in this Integer field, so VB's implicit
    ''' conversions apply. Assigning True stores -1 and False stores 0, and the getter turns any
    ''' nonzero value back into True. Before any assignment the field is 0, so EnableSSL reads
    ''' False.
    ''' </summary>
    Private mEnableSSL As Integer
    Private mSMTPUserName As String
    Private mSMTPPassword As String

    Public Property email() As String
        Get
            Return memail
        End Get
        Set(ByVal value As String)
            memail = value
        End Set
    End Property

    Public Property SMTPHost() As String
        Get
            Return mSMTPHost
        End Get
        Set(ByVal value As String)
            mSMTPHost = value
        End Set
    End Property
    ''' <summary>
    ''' Port is an Integer with no range check.
    ''' </summary>
    Public Property Port() As Integer
        Get
            Return mPort
        End Get
        Set(ByVal value As Integer)
            mPort = value
        End Set
    End Property
    Public Property EnableSSL() As Boolean
        Get
            Return mEnableSSL
        End Get
        Set(value As Boolean)
            mEnableSSL = value
        End Set
    End Property

    Public Property SMTPUserName() As String
        Get
            Return mSMTPUserName
        End Get
        Set(ByVal value As String)
            mSMTPUserName = value
        End Set
    End Property
    Public Property SMTPPassword() As String
        Get
            Return mSMTPPassword
        End Get
        Set(ByVal value As String)
            mSMTPPassword = value
        End Set
    End Property

End Class
End Namespace
