Imports System.Data.Odbc
Imports System.Threading
Imports eBioServerLibrary.Data.Master
Imports Mono.Data.Sqlite

''' <summary>
''' The parallel export: each punch the site's loop imports from a device upload is also written to the table
''' that the ParallelDatabaseDetails row names, in the test run's MariaDB ("My Sql") or in a second database of
''' the SQL Server stand-in ("MS SQL Server").
''' </summary>
<Collection("Site")>
Public Class ParallelExportTests
    Implements IDisposable

    Private ReadOnly Site As SiteFixture
    Private ReadOnly Device As Browser
    Private ReadOnly Shipped As New ParallelDatabaseDetails
    Private ReadOnly MySqlPort As String = If(Environment.GetEnvironmentVariable("EBIO_MYSQL_PORT"), "33061")
    Private ReadOnly MySqlDatabase As String = If(Environment.GetEnvironmentVariable("EBIO_MYSQL_DATABASE"), "ebiotest")
    Private ReadOnly MySqlUser As String = If(Environment.GetEnvironmentVariable("EBIO_MYSQL_USER"), "ebio")
    Private ReadOnly MySqlPassword As String = If(Environment.GetEnvironmentVariable("EBIO_MYSQL_PASSWORD"), "ebio-test")
    Private Const TargetColumns As String = "(EmpCode VARCHAR(20), PunchDate VARCHAR(20), PunchTime VARCHAR(20), PunchAt VARCHAR(20), PunchType VARCHAR(5), WorkCode INT, Terminal VARCHAR(20), Site VARCHAR(20))"

    Public Sub New(ByVal Fixture As SiteFixture)
        Site = Fixture
        Site.Db.Use()
        Device = New Browser(Site.Url)
        Dim objError As New ErrorObj
        DeviceManagement.GetParallelDatabaseDetails(Shipped, objError)
        Assert.Equal("", objError.Message)
    End Sub

    ''' <summary>The site's database is shared by the collection and its loop reads the row at each pass: the row goes back as it was (flag off).</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dim objError As New ErrorObj
        DeviceManagement.UpdateParallelDatabaseDetails(Shipped, objError)
        Assert.Equal("", objError.Message)
        Site.RemoveDevices()
    End Sub

    Private Function MySql(ByVal Sql As String) As Object
        Using objConnection As New OdbcConnection("DRIVER={MySQL ODBC 5.1 Driver};SERVER=127.0.0.1;Port=" & MySqlPort & ";DATABASE=" & MySqlDatabase & ";UID=" & MySqlUser & ";PASSWORD=" & MySqlPassword & ";")
            objConnection.Open()
            Using objCommand As New OdbcCommand(Sql, objConnection)
                Return objCommand.ExecuteScalar()
            End Using
        End Using
    End Function

    Private Function StandIn(ByVal Sql As String) As Object
        Using objConnection As New SqliteConnection("Data Source=" & Path.Combine(Site.Db.Folder, "ParallelTarget.db") & ";Journal Mode=WAL")
            objConnection.Open()
            Using objCommand As New SqliteCommand(Sql, objConnection)
                Return objCommand.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Saves the row the loop reads at the start of each pass, then has an empty upload taken: an upload sent after
    ''' that is imported by a later pass, which has read the saved row.
    ''' </summary>
    Private Sub UseRow(ByVal Details As ParallelDatabaseDetails)
        Dim objError As New ErrorObj
        DeviceManagement.UpdateParallelDatabaseDetails(Details, objError)
        Assert.Equal("", objError.Message)
        Upload("")
    End Sub

    ''' <summary>Sends an attendance upload and waits for the site's loop to import it.</summary>
    Private Sub Upload(ByVal Body As String)
        Static intStamp As Integer = 7000
        intStamp += 1
        Assert.Equal("OK" & vbCr, Device.Send("POST", "cData.ashx?SN=PAR-1&table=ATTLOG&Stamp=" & intStamp, Body, "text/plain"))
        Dim dtmUntil As Date = Now.AddSeconds(60)
        While Directory.GetFiles(Path.Combine(Site.Folder, "DeviceInfo"), "*_PAR-1_*").Any()
            Assert.True(Now < dtmUntil, "upload not imported")
            Thread.Sleep(250)
        End While
    End Sub

    Private Shared Function Punch(ByVal UserId As String, ByVal Time As String, ByVal Status As String) As String
        Return UserId & vbTab & Time & vbTab & Status & vbTab & "1" & vbTab & "7" & vbLf
    End Function

    <Fact>
    Public Sub ImportedPunchesAreCopiedOnceToTheTargetTableWithItsValuesAndFormats()
        Site.AddDevice("PAR-1")
        MySql("DROP TABLE IF EXISTS Punches")
        MySql("CREATE TABLE Punches" & TargetColumns)
        File.Delete(Path.Combine(Site.Db.Folder, "ParallelTarget.db"))
        StandIn("CREATE TABLE Punches" & TargetColumns)

        ' The row holds the target's password encrypted, as UploadLogsToParallelDatabase decrypts it.
        Dim objRow As New ParallelDatabaseDetails With {.IsParallelDatabaseDowload = True, .DatabaseType = "My Sql", .ServerName = "127.0.0.1", .Port = MySqlPort,
            .DatabaseName = MySqlDatabase, .DatabaseUserName = MySqlUser, .DatabasePassword = Utilities.Encryption64.Encrypt(MySqlPassword, "<encryption-key>"),
            .Service = "", .TableName = "Punches", .EmployeeCode = "EmpCode", .LogDate = "PunchDate", .LogDateFormat = "dd.MM.yyyy", .LogTime = "PunchTime",
            .LogTimeFormat = "HH.mm", .LogDateTime = "PunchAt", .LogDateTimeFormat = "MM-dd-yyyy HH:mm", .Direction = "PunchType", .InValue = "I", .OutValue = "O", .WorkCode = "WorkCode",
            .SerialNumb = "Terminal", .IsReservedField1 = 1, .ReservedField1 = "Site", .ReservedField1Value = "'HQ'", .ReservedField2 = "", .ReservedField2Value = ""}
        UseRow(objRow)
        Upload(Punch("3101", "2024-05-06 08:30:00", "0") & Punch("3101", "2024-05-06 17:45:10", "1"))
        Upload(Punch("3101", "2024-05-06 08:30:00", "0"))
        Assert.Equal(2L, CLng(MySql("select count(*) from Punches")))
        Assert.Equal("3101|06.05.2024|08.30|05-06-2024 08:30|I|7|PAR-1|HQ,3101|06.05.2024|17.45|05-06-2024 17:45|O|7|PAR-1|HQ",
                     MySql("select group_concat(concat_ws('|',EmpCode,PunchDate,PunchTime,PunchAt,PunchType,WorkCode,Terminal,Site) order by PunchTime) from Punches"))

        objRow.DatabaseType = "MS SQL Server"
        objRow.ServerName = "localhost"
        objRow.DatabaseName = "ParallelTarget"
        objRow.DatabaseUserName = ""
        UseRow(objRow)
        Upload(Punch("3102", "2024-05-07 09:00:00", "0") & Punch("3102", "2024-05-07 09:00:00", "0"))
        Assert.Equal("3102|07.05.2024|09.00|05-07-2024 09:00|I|7|PAR-1|HQ", StandIn("select group_concat(EmpCode||'|'||PunchDate||'|'||PunchTime||'|'||PunchAt||'|'||PunchType||'|'||WorkCode||'|'||Terminal||'|'||Site) from Punches"))

        objRow.IsParallelDatabaseDowload = False
        UseRow(objRow)
        Upload(Punch("3103", "2024-05-08 10:00:00", "0"))
        objRow.IsParallelDatabaseDowload = True
        objRow.DatabaseType = "My Sql"
        objRow.ServerName = "127.0.0.1"
        objRow.Port = "1"
        objRow.DatabaseName = MySqlDatabase
        objRow.DatabaseUserName = MySqlUser
        UseRow(objRow)
        Upload(Punch("3104", "2024-05-08 11:00:00", "1"))
        Assert.Equal(5L, Site.Db.Execute("select count(*) from DeviceLogs_5_2024 where UserId in ('3101','3102','3103','3104')"))
        Assert.Equal(2L, CLng(MySql("select count(*) from Punches")))
        Assert.Equal(1L, StandIn("select count(*) from Punches"))
    End Sub

End Class
