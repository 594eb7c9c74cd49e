' Reads and saves database connection settings through the inherited DatabaseConnection helpers,
' and stores scheduler login choices in a text file in the application's base directory. The
' database methods report failures by writing to the caller's ErrorObj instead of throwing. Each
' save method first checks its required fields, returns early if any error message is already set,
' and otherwise delegates the write and then calls UnloadDB(True). The scheduler pair shares one
' four-line file layout (auto-login flag, remember-password flag, user name, encrypted password),
' so the writer and the reader must keep that order in step.
Imports eBioServerLibrary.Data.Common
Namespace Manage
Public Class SettingsManagement
    Inherits DatabaseConnection

    Public Shared Sub GetDBSettings(ByRef Provider As String, ByRef Server As String, ByRef DataSource As String, ByRef Authentication As String, ByRef IsPasswordProtected As Boolean, ByRef User As String, ByRef password As String, ByRef Port As String, ByRef Service As String, ByRef objError As ErrorObj)
        Try
            ' Output values come straight from the base class, and any exception is turned into
            ' objError.Message rather than propagated.
            DatabaseConnection.GetDBSettings(Provider, Server, DataSource, Authentication, IsPasswordProtected, User, password, Port, Service)
        Catch ex As Exception
            objError.Message = ex.Message
        End Try
    End Sub

    Public Shared Sub SaveDBSettings(ByVal Provider As String, ByVal DataSource As String, ByVal IsPasswordProtected As String, ByVal password As String, ByRef objError As ErrorObj)
        Try
            ' A message already present on entry, such as one from the caller's own validation,
            ' stops the save before any stored setting is touched.
            If objError.Message <> "" Then
                Return
            End If
            ' CBool parses the flag text, so "True" or "False" works, while other text throws and
            ' ends up in objError.Message.
            DatabaseConnection.SaveDBSettings(Provider, DataSource, CBool(IsPasswordProtected), password)
            ' Reached only when the save call returned without throwing.
            Call UnloadDB(True)
        Catch ex As Exception
            objError.Message = ex.Message
        End Try
    End Sub
    Public Shared Sub SaveSqlDBSettings(ByVal Provider As String, ByVal Server As String, ByVal Database As String, ByVal Authentication As String, ByVal User As String, ByVal password As String, ByRef objError As ErrorObj)
        Try
            ' Only the first empty field is reported: with Server and Database both empty, the
            ' message is "Please enter server name". User and password are not checked here.
            If Server = "" Then
                objError.Message = "Please enter server name"
            ElseIf Database = "" Then
                objError.Message = "Please enter database name"
            ElseIf Authentication = "" Then
                objError.Message = "Please enter Authentication type"
            End If
            ' This check also catches a message the caller set before the call.
            If objError.Message <> "" Then
                Return
            End If
            DatabaseConnection.SaveSqlDBSettings(Provider, Server, Database, Authentication, User, password)
            Call UnloadDB(True)
        Catch ex As Exception
            objError.Message = ex.Message
        End Try
    End Sub

    Public Shared Sub SaveOracleDBSettings(ByVal Provider As String, ByVal Server As String, ByVal UserName As String, ByVal Password As String, ByVal Port As String, ByVal Service As String, ByRef objError As ErrorObj)
        Try
            ' All five fields are required and are checked in this order, so the first empty one
            ' decides the message.
            If Server = "" Then
                objError.Message = "Please enter server name"
            ElseIf UserName = "" Then
                objError.Message = "Please enter Database UserName"
            ElseIf Password = "" Then
                objError.Message = "Please enter  Database Password"
            ElseIf Port = "" Then
                objError.Message = "Please enter  Port Number"
            ElseIf Service = "" Then
                objError.Message = "Please enter Database Service"
            End If
            If objError.Message <> "" Then
                Return
            End If
            DatabaseConnection.SaveOracleDBSettings(Provider, Server, UserName, Password, Port, Service)
            Call UnloadDB(True)
        Catch ex As Exception
            objError.Message = ex.Message
        End Try

    End Sub
    Public Shared Sub SaveSchedularLoginSettings(ByVal IsAutoLogin As String, ByVal IsRememberPassword As String, ByVal UserName As String, ByVal Password As String)
        Dim fs As System.IO.FileStream
        Dim writer As System.IO.StreamWriter
        Dim objEncrypt As eBioServerLibrary.Utilities.Encryption64
        Dim strFileName As String
        strFileName = System.AppDomain.CurrentDomain.BaseDirectory & "\SchedularLoginSettings.txt"
        ' Truncate requires the file to exist and empties it. If the file is missing, the
        ' constructor throws, and because this line sits outside Try, the exception goes to the
        ' caller.
        fs = New System.IO.FileStream(strFileName, IO.FileMode.Truncate, IO.FileAccess.Write)
        writer = New System.IO.StreamWriter(fs)
        Try
            ' After truncation the stream is empty, so seeking to the end leaves the position at
            ' zero.
            writer.BaseStream.Seek(0, System.IO.SeekOrigin.End)
            writer.WriteLine(IsAutoLogin)
            writer.WriteLine(IsRememberPassword)
            writer.WriteLine(UserName)
            objEncrypt = New eBioServerLibrary.Utilities.Encryption64
            ' Only the password is encrypted; the flags and the user name are written as plain
            ' text lines.
            Password = eBioServerLibrary.Utilities.Encryption64.Encrypt(Password, "ENCRYPTION_KEY_PLACEHOLDER")
            objEncrypt = Nothing
            writer.WriteLine(Password)
        Finally
            ' Exceptions are not caught in this method; the Finally block only closes the writer
            ' and then the underlying stream.
            writer.Close()
            fs.Close()
        End Try
    End Sub

    Public Shared Sub getSchedularLoginSettings(ByRef IsAutoLogin As Boolean, ByRef IsRememberPassword As Boolean, ByRef UserName As String, ByRef Password As String)
        Dim reader As System.IO.StreamReader

        Dim strFileName As String
        strFileName = System.AppDomain.CurrentDomain.BaseDirectory & "\SchedularLoginSettings.txt"
        ' OpenText throws if the file is absent, and no exception in this method is caught.
        reader = System.IO.File.OpenText(strFileName)
        Try
            reader.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)
            ' Lines are read in the order the writer uses, and CBool needs each flag line to hold
            ' text such as True or False.
            IsAutoLogin = CBool(reader.ReadLine)
            IsRememberPassword = CBool(reader.ReadLine)
            ' The user name and password lines are read only when a flag is set. Otherwise both
            ' outputs are cleared, so False/False yields empty strings even if the file holds
            ' credentials.
            If IsAutoLogin Or IsRememberPassword Then
                UserName = reader.ReadLine
                Dim objEncrypt As eBioServerLibrary.Utilities.Encryption64
                objEncrypt = New eBioServerLibrary.Utilities.Encryption64
                Password = eBioServerLibrary.Utilities.Encryption64.Decrypt(reader.ReadLine, "ENCRYPTION_KEY_PLACEHOLDER")
                objEncrypt = Nothing
            Else
                UserName = ""
                Password = ""
            End If
        Finally
            reader.Close()
        End Try
    End Sub
End Class
End Namespace
