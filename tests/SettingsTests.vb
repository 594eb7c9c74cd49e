''' <summary>
''' Database settings in Settings.txt, written and read back through SettingsManagement; the connection
''' tests of DatabaseConnection; the downloader and scheduler login settings files.
''' </summary>
Public Class SettingsTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a new database and its own Settings.txt.
    ''' </summary>
    Private ReadOnly Db As New FreshDatabase

    Public Sub Dispose() Implements IDisposable.Dispose
        Db.Dispose()
    End Sub

    ''' <summary>Provider, server, database, authentication, password protected, user, password, port, service.</summary>
    Private Shared Function ReadBack() As String()
        Dim objError As New ErrorObj
        Dim strProvider, strServer, strDatabase, strAuthentication, strUser, strPassword, strPort, strService As String
        Dim blnProtected As Boolean
        SettingsManagement.GetDBSettings(strProvider, strServer, strDatabase, strAuthentication, blnProtected, strUser, strPassword, strPort, strService, objError)
        Assert.Equal("", objError.Message)
        Return {strProvider, strServer, strDatabase, strAuthentication, CStr(blnProtected), strUser, strPassword, strPort, strService}
    End Function

    <Fact>
    Public Sub SqlServerSettingsAreSavedAndReadBack()
        Dim objError As New ErrorObj
        SettingsManagement.SaveSqlDBSettings("MS SQL Server", "localhost", "Payroll", "SQL Server Authentication", "sa", "s3cret", objError)
        Assert.Equal("", objError.Message)
        ' The password must not be written to the file in plain text, yet it must still read back
        ' as "s3cret".
        Assert.DoesNotContain("s3cret", File.ReadAllText(Db.SettingsFile))
        ' Port and service do not apply to SQL Server and read back as Nothing.
        Assert.Equal({"MS SQL Server", "localhost", "Payroll", "SQL Server Authentication", "False", "sa", "s3cret", Nothing, Nothing}, ReadBack())
    End Sub

    <Fact>
    Public Sub AccessSettingsAreSavedAndReadBack()
        Dim objError As New ErrorObj
        ' For Access, the file path takes the database slot, and "True" marks it as password
        ' protected.
        SettingsManagement.SaveDBSettings("MS Access", "D:\Attendance\eTime.mdb", "True", "s3cret", objError)
        Assert.Equal("", objError.Message)
        Assert.Equal({"MS Access", Nothing, "D:\Attendance\eTime.mdb", Nothing, "True", Nothing, "s3cret", Nothing, Nothing}, ReadBack())
    End Sub

    <Fact>
    Public Sub OracleSettingsAreSavedAndReadBack()
        Dim objError As New ErrorObj
        ' Oracle has no database name or authentication, but does keep a port and a service.
        SettingsManagement.SaveOracleDBSettings("Oracle", "dbhost", "scott", "tiger", "1521", "XE", objError)
        Assert.Equal("", objError.Message)
        Assert.Equal({"Oracle", "dbhost", Nothing, Nothing, "False", "scott", "tiger", "1521", "XE"}, ReadBack())
    End Sub

    <Fact>
    Public Sub TestSqlDBAnswersEmptyForTheStandInDatabase()
        ' An empty answer means the connection test passed.
        Assert.Equal("", DatabaseConnection.TestSqlDB("MS SQL Server", "localhost", "eBioServer", "SQL Server Authentication", "sa", ""))
    End Sub

    <Fact>
    Public Sub TestMySqlDBReachesTheTestRunsMariaDBThroughOdbc()
        ' The same environment variables and defaults as the MariaDB of the test run.
        Dim strPort As String = If(Environment.GetEnvironmentVariable("EBIO_MYSQL_PORT"), "33061")
        Dim strDatabase As String = If(Environment.GetEnvironmentVariable("EBIO_MYSQL_DATABASE"), "ebiotest")
        Dim strUser As String = If(Environment.GetEnvironmentVariable("EBIO_MYSQL_USER"), "ebio")
        Dim strPassword As String = If(Environment.GetEnvironmentVariable("EBIO_MYSQL_PASSWORD"), "ebio-test")
        Assert.Equal("", DatabaseConnection.TestMySqlDB("127.0.0.1", strPort, strDatabase, strUser, strPassword))
        ' A wrong password gives back the server's error text instead of an empty string.
        Assert.Contains("Access denied", DatabaseConnection.TestMySqlDB("127.0.0.1", strPort, strDatabase, strUser, "wrong"))
    End Sub

    <Fact>
    Public Sub DownloaderAndSchedulerLoginSettingsAreSavedAndReadBack()
        Dim strDownloader As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DownloaderSettings.txt")
        Dim strScheduler As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SchedularLoginSettings.txt")
        ' The shipped settings files are copied next to the test binaries, where these calls read
        ' and write them, and they are deleted in Finally.
        File.Copy(Path.Combine(Root, "001_eBioServerLibrary", "Database", "DownloaderSettings.txt"), strDownloader, True)
        File.Copy(Path.Combine(Root, "001_eBioServerLibrary", "Database", "SchedularLoginSettings.txt"), strScheduler, True)
        Try
            Dim intInterval As Integer, blnToFile, blnAutoLogin As Boolean, strPath, strUser, strPassword As String
            DatabaseConnection.GetDownloaderSettings(intInterval, blnToFile, strPath, blnAutoLogin, strUser, strPassword)
            ' The shipped downloader file starts with both flags off and no user.
            Assert.Equal({"False", "False", ""}, {CStr(blnToFile), CStr(blnAutoLogin), strUser})
            DatabaseConnection.SaveDownloaderSettings(15, True, "/var/logs", True, "admin", "s3cret")
            DatabaseConnection.GetDownloaderSettings(intInterval, blnToFile, strPath, blnAutoLogin, strUser, strPassword)
            Assert.Equal({"15", "True", "/var/logs", "True", "admin", "s3cret"}, {CStr(intInterval), CStr(blnToFile), strPath, CStr(blnAutoLogin), strUser, strPassword})

            SettingsManagement.SaveSchedularLoginSettings("False", "True", "admin", "s3cret")
            Dim blnRemember As Boolean
            SettingsManagement.getSchedularLoginSettings(blnAutoLogin, blnRemember, strUser, strPassword)
            Assert.Equal({"False", "True", "admin", "s3cret"}, {CStr(blnAutoLogin), CStr(blnRemember), strUser, strPassword})
            ' Both files must keep the password out of plain text.
            Assert.DoesNotContain("s3cret", File.ReadAllText(strDownloader) & File.ReadAllText(strScheduler))
        Finally
            File.Delete(strDownloader)
            File.Delete(strScheduler)
        End Try
    End Sub

End Class
