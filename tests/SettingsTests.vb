''' <summary>
''' Database settings in Settings.txt, written and read back through SettingsManagement.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub SqlServerSettingsAreSavedAndReadBack()
        Dim strFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Settings.txt")
        Dim strKept As String = If(File.Exists(strFile), File.ReadAllText(strFile), Nothing)
        Try
            File.WriteAllText(strFile, "")
            Dim objError As New ErrorObj
            SettingsManagement.SaveSqlDBSettings("MS SQL Server", "localhost", "Payroll", "SQL Server Authentication", "sa", "s3cret", objError)
            Assert.Equal("", objError.Message)
            Assert.DoesNotContain("s3cret", File.ReadAllText(strFile))

            Dim strProvider, strServer, strDatabase, strAuthentication, strUser, strPassword, strPort, strService As String
            Dim blnProtected As Boolean
            SettingsManagement.GetDBSettings(strProvider, strServer, strDatabase, strAuthentication, blnProtected, strUser, strPassword, strPort, strService, objError)
            Assert.Equal("", objError.Message)
            Assert.Equal({"MS SQL Server", "localhost", "Payroll", "SQL Server Authentication", "sa", "s3cret"},
                         {strProvider, strServer, strDatabase, strAuthentication, strUser, strPassword})
        Finally
            If strKept Is Nothing Then File.Delete(strFile) Else File.WriteAllText(strFile, strKept)
        End Try
    End Sub

End Class
