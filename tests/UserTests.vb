' Exercises UserManagement directly against a FreshDatabase, without the web site. xUnit creates a
' new instance for each test and disposes it afterwards, so every test starts from its own new
' database. Passwords are always passed and compared as getEncryptedPassword output. The tests
' cover adding a user and reading it back at login with its permissions, changing a password,
' listing users for the web with or without invisible ones, and the upgrade steps that add columns
' and tables and move the stored version on.
Imports eBioServerLibrary.Data.Admin
Imports eBioServerLibrary.Utilities

''' <summary>
''' Users who log in: added, read back with their permissions at login, and their password changed.
''' </summary>
Public Class UserTests
    Implements IDisposable

    Private ReadOnly Db As New FreshDatabase

    Public Sub Dispose() Implements IDisposable.Dispose
        Db.Dispose()
    End Sub

    <Fact>
    Public Sub AUserLogsInWithItsPermissionsAndChangesItsPassword()
        Dim objError As New ErrorObj
        Dim objUser As New User With {.Login = "clerk", .Password = EncryptPassword.getEncryptedPassword("first"), .RoleName = "Clerk"}
        ' The permission is looked up by name in the Permissions table. The login read-back must
        ' then return that same name.
        objUser.PermissionList.Add(Db.Execute("select PermissionId from Permissions where Permission='DeviceManagement'"))
        UserManagement.AddUser(objUser, objError)
        Assert.Equal("", objError.Message)

        ' Only Login is set. GetLoginDetails fills in the id, the stored hash and the permission
        ' names.
        Dim objLogin As New User With {.Login = "clerk"}
        UserManagement.GetLoginDetails(objLogin, objError)
        Assert.Equal("", objError.Message)
        Assert.Equal(objUser.UserId, objLogin.UserId)
        Assert.Equal(EncryptPassword.getEncryptedPassword("first"), objLogin.Password)
        Assert.Equal({"DeviceManagement"}, objLogin.PermissionNameList.Cast(Of String))

        ' ChangePassword takes the already-hashed value. A new User is then read, so nothing from
        ' the earlier read can make the check pass.
        UserManagement.ChangePassword(objLogin.UserId, EncryptPassword.getEncryptedPassword("second"), objError)
        objLogin = New User With {.Login = "clerk"}
        UserManagement.GetLoginDetails(objLogin, objError)
        Assert.Equal(EncryptPassword.getEncryptedPassword("second"), objLogin.Password)
    End Sub

    <Fact>
    Public Sub InvisibleUsersAreListedForTheWebOnlyWhenAsked()
        Dim objError As New ErrorObj
        UserManagement.AddUser(New User With {.Login = "support", .Password = "x", .RoleName = "", .AccessInvisible = True}, objError)
        Dim dvUsers As DataView = Nothing
        UserManagement.GetUsersListForWeb(dvUsers, False, objError)
        ' Distinct collapses repeated rows for the same login, so the check is on which logins
        ' appear and in what order.
        Assert.Equal({"admin"}, (From objRow As DataRowView In dvUsers Select CStr(objRow("LoginName"))).Distinct())
        UserManagement.GetUsersListForWeb(dvUsers, True, objError)
        Assert.Equal({"admin", "support"}, (From objRow As DataRowView In dvUsers Select CStr(objRow("LoginName"))).Distinct())
        Assert.Equal("", objError.Message)
    End Sub

    <Fact>
    Public Sub TheUpgradesFromVersion63AddTheHalfDayColumnsWithTheirDefaults()
        ' Removes the columns that the upgrades add and sets the stored version back to 6.3. The
        ' upgrade steps then run as they would on an older database.
        Db.Execute("alter table Categories drop column MarkHalfDayForLate; alter table Categories drop column MarkHalfdayForEarlyGoing; " &
                   "alter table Categories drop column HalfDayLateByMins; alter table Categories drop column HalfDayEarlyGoingMins; " &
                   "alter table MasterSettings drop column MemoHalfDayForLateEarlySubject; alter table MasterSettings drop column MemoHalfDayForLateEarlyText; " &
                   "update MasterSettings set Version='eTimeTrackLite 6.3'")
        ' The steps run in order, 6.3 to 6.4 and then 6.4 to 6.5. The assertions check the final
        ' version and the defaults of the re-added columns.
        UserManagement.UPdateVersion63to64()
        UserManagement.UPdateVersion64to65()
        Assert.Equal("eTimeTrackLite 6.5", Db.Execute("select Version from MasterSettings"))
        Assert.Equal("0 0 0 0 HALF DAY FOR LATE-COMING/EARLY-GOING NOTICE/MEMO.",
                     Db.Execute("select c.MarkHalfDayForLate || ' ' || c.MarkHalfdayForEarlyGoing || ' ' || c.HalfDayLateByMins || ' ' || c.HalfDayEarlyGoingMins || ' ' || m.MemoHalfDayForLateEarlySubject from Categories c, MasterSettings m"))
    End Sub

    <Fact>
    Public Sub TheUpgradeFromVersion65MakesTheStateAndVerificationTablesAndMovesTheVersionOn()
        Db.Execute("drop table AttendanceStates; drop table VerificationMode; update MasterSettings set Version='eTimeTrackLite 6.5'")
        UserManagement.UPdateVersion65to66()
        Assert.Equal("eTimeTrackLite 6.6", Db.Execute("select Version from MasterSettings"))
        ' One query checks both tables: state code 1 must be named Check-Out, and VerificationMode
        ' must hold 23 rows.
        Assert.Equal("Check-Out 23", Db.Execute("select (select AttStateName from AttendanceStates where AttStateCode=1) || ' ' || count(*) from VerificationMode"))
    End Sub

End Class
