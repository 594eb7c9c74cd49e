' Manages user accounts in an OLE DB database: adding, updating, soft-deleting and reading users
' with their permissions and companies, and stepping the schema version stored in MasterSettings
' forward. Every method is Shared and runs its work between setupDB and UnloadDB. The user methods
' catch exceptions and copy the message into the ErrorObj passed by reference instead of
' rethrowing. GetLoginDetails builds the logged-in user's comma-separated PermissionIdList, and
' UpdateUser later uses that list to limit which of the edited user's permission rows it removes.
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.Data.Admin
Imports eBioServerLibrary.Data.Common
Imports System.Data.OleDb
Namespace Manage
  Partial Public Class UserManagement
    Inherits DatabaseConnection

    ''' <summary>
    ''' Inserts the Users row, reads back the new UserId into objUser, then inserts one
    ''' UserPermissions row per entry in PermissionList.
    ''' </summary>
    Public Shared Sub AddUser(ByRef objUser As User, ByRef objError As ErrorObj)
      ' Validation runs before setupDB, so a user rejected with a non-empty message never reaches
      ' the database.
      objError.Message = ValidateUser(objUser)
      If objError.Message <> "" Then
        Exit Sub
      End If
      Try
        setupDB()

        ' CInt on a Boolean gives -1 for True and 0 for False, so IsAdmin and AccessI are stored
        ' as '-1' or '0'.
        Dim objcm As New OleDbCommand("Insert into Users(LoginName,LoginPassword,RoleName,IsAdmin,AccessI) values(?,?,?,'" & CInt(objUser.IsAdmin) & "','" & CInt(objUser.AccessInvisible) & "')")
        objcm.Parameters.AddWithValue("@LoginName", Trim(objUser.Login))
        objcm.Parameters.AddWithValue("@LoginPassword", If(objUser.Password, ""))
        objcm.Parameters.AddWithValue("@RoleName", Trim(objUser.RoleName))
        MyExecuteNonQuery(objcm)

        ' The new id is read back by login name. If several rows share the trimmed login, the
        ' highest UserId is taken. If no row is read, objUser.UserId keeps its earlier value, and
        ' the permission inserts below use that value.
        Dim objcm1 As New OleDbCommand("Select max(UserId) From Users where LoginName=?")
        objcm1.Parameters.AddWithValue("@LoginName", Trim(objUser.Login))
        Dim objNewIdReader As OleDbDataReader
        objNewIdReader = MyExecuteReader(objcm1)
        If objNewIdReader.Read() Then
          objUser.UserId = objNewIdReader.Item(0)
        End If

        Dim I As Integer
        ' This loop runs after the id read-back so each permission row points at the new user. An
        ' empty PermissionList inserts nothing.
        For I = 0 To objUser.PermissionList.Count - 1
          Dim objcm2 As New OleDbCommand("Insert into UserPermissions(UserId,PermissionId) values('" & objUser.UserId & "','" & objUser.PermissionList(I) & "')")
          MyExecuteNonQuery(objcm2)
        Next
      Catch ex As Exception
        ' Statements that succeeded before the failure are not undone. For example, a failed
        ' permission insert leaves the Users row in place while the error message is returned.
        objError.Message = ex.Message
      Finally
        UnloadDB()
      End Try
    End Sub

    ''' <summary>
    ''' Rewrites the user's Users row, then replaces only those permission rows that the editing
    ''' user (objLoginUser) also holds.
    ''' </summary>
    Public Shared Sub UpdateUser(ByRef objUser As User, ByVal objLoginUser As User, ByRef objError As ErrorObj)
      objError.Message = ValidateUser(objUser)
      If objError.Message <> "" Then
        Exit Sub
      End If
      Try
        setupDB()

        Dim objcm As New OleDbCommand("Update Users set LoginName=?,LoginPassword=?,RoleName=?,IsAdmin='" & CInt(objUser.IsAdmin) & "',AccessI='" & CInt(objUser.AccessInvisible) & "' where UserId=  " & objUser.UserId & "")
        objcm.Parameters.AddWithValue("@LoginName", Trim(objUser.Login))
        objcm.Parameters.AddWithValue("@LoginPassword", If(objUser.Password, ""))
        objcm.Parameters.AddWithValue("@RoleName", Trim(objUser.RoleName))
        MyExecuteNonQuery(objcm)

        ' The delete is limited to permission ids in the editor's PermissionIdList, and then every
        ' id in objUser.PermissionList is inserted. Example: the editor holds 1,2,3 and the target
        ' has 2 and 5; with a new list of {1}, row 2 is deleted, row 5 is kept, and 1 is inserted,
        ' so the target ends with 1 and 5.
        Dim objcm1 As New OleDbCommand("Delete From UserPermissions where UserId=  " & objUser.UserId & " and PermissionId In(" & objLoginUser.PermissionIdList & ")")
        MyExecuteNonQuery(objcm1)
        Dim I As Integer
        For I = 0 To objUser.PermissionList.Count - 1
          Dim objcm2 As New OleDbCommand("Insert into UserPermissions(UserId,PermissionId) values('" & objUser.UserId & "','" & objUser.PermissionList(I) & "')")
          MyExecuteNonQuery(objcm2)
        Next
      Catch ex As Exception
        objError.Message = ex.Message
      Finally
        UnloadDB()
      End Try
    End Sub

    ''' <summary>
    ''' Soft-deletes a user. Permission rows are removed first, and then the Users row is kept but
    ''' marked inactive.
    ''' </summary>
    Public Shared Sub DeleteUser(ByRef UserId As Integer, ByRef objError As ErrorObj)
      Try
        setupDB()

        Dim objcm1 As New OleDbCommand("Delete From UserPermissions where UserId= " & UserId & "")
        MyExecuteNonQuery(objcm1)

        ' RecordStatus=0 hides the row from every list and login query below, because they all
        ' filter on RecordStatus=1. The prefix renames a login such as clerk to del_clerk, so
        ' AddUser's max(UserId) lookup for a new user named clerk won't match the old row.
        Dim objcm As New OleDbCommand("Update Users set RecordStatus=0 , LoginName= 'del_'+ LoginName where UserId= " & UserId & "")
        MyExecuteNonQuery(objcm)
      Catch ex As Exception
        objError.Message = ex.Message
      Finally
        UnloadDB()
      End Try
    End Sub

    ''' <summary>
    ''' Returns active users ordered by LoginName as a DataView.
    ''' </summary>
    Public Shared Sub GetUsersList(ByRef ObjDataview As DataView, ByVal AccessI As Boolean, ByRef objError As ErrorObj)
      Try
        setupDB()

        Dim mycommand As New OleDbCommand
        ' When AccessI is False, only users whose AccessI column is 0 are returned. When it is
        ' True, every active user is returned.
        If AccessI = False Then
          mycommand.CommandText = "select * from Users where RecordStatus=1 and AccessI=0 order by LoginName "
        Else
          mycommand.CommandText = "select * from Users where RecordStatus=1 order by LoginName"
        End If

        Dim Ds As New DataSet
        MyFill(mycommand, Ds)

        ' The view of the first filled table is handed back through the ByRef argument. On an
        ' exception, ObjDataview is left as the caller passed it.
        ObjDataview = Ds.Tables(0).DefaultView

      Catch ex As Exception
        objError.Message = ex.Message

      Finally
        UnloadDB()
      End Try
    End Sub

    ''' <summary>
    ''' Like GetUsersList, but it adds each user's company and permission ids by joining two tables.
    ''' </summary>
    Public Shared Sub GetUsersListForWeb(ByRef ObjDataview As DataView, ByVal AccessI As Boolean, ByRef objError As ErrorObj)
      Try
        setupDB()

        Dim mycommand As New OleDbCommand
        Dim myadapter As New OleDbDataAdapter

        mycommand.Connection = objOLEConnection
        mycommand.CommandType = CommandType.Text
        If AccessI = False Then
          ' The two left joins give one row per company-permission pair for each user. Example: a
          ' user with 2 companies and 3 permissions appears in 6 rows. A user with neither appears
          ' once, with null CompanyId and PermissionId.
          mycommand.CommandText = "SELECT Users.UserId, LoginName, LoginPassword, RoleName, IsAdmin, AccessI, RecordStatus, UserCompanies.CompanyId, UserPermissions.PermissionId FROM (Users left outer JOIN UserCompanies ON Users.UserId = UserCompanies.UserId) left outer JOIN UserPermissions ON Users.UserId = UserPermissions.UserId where RecordStatus=1 and AccessI=0 order by LoginName"
        Else
          mycommand.CommandText = "SELECT Users.UserId, LoginName, LoginPassword, RoleName, IsAdmin, AccessI, RecordStatus, UserCompanies.CompanyId, UserPermissions.PermissionId FROM (Users left outer JOIN UserCompanies ON Users.UserId = UserCompanies.UserId) left outer JOIN UserPermissions ON Users.UserId = UserPermissions.UserId where RecordStatus=1 order by LoginName"
        End If
        myadapter.SelectCommand = mycommand

        Dim Ds As New DataSet
        myadapter.Fill(Ds)

        ObjDataview = Ds.Tables(0).DefaultView

      Catch ex As Exception
        objError.Message = ex.Message

      Finally
        UnloadDB()
      End Try
    End Sub

    Public Shared Sub GetUsersListForWeb1(ByRef ObjDataview As DataView, ByVal AccessI As Boolean, ByRef objError As ErrorObj)
      Try
        setupDB()

        Dim mycommand As New OleDbCommand
        Dim myadapter As New OleDbDataAdapter

        mycommand.Connection = objOLEConnection
        mycommand.CommandType = CommandType.Text
        ' This method treats the flag the opposite way from the others. False returns every active
        ' user without company data. True returns every active user joined to UserCompanies, one
        ' row per company.
        If AccessI = False Then
          mycommand.CommandText = "SELECT Users.UserId, LoginName, LoginPassword, RoleName, IsAdmin, AccessI, RecordStatus FROM Users where RecordStatus=1 order by LoginName"
        Else
          mycommand.CommandText = "SELECT Users.UserId, LoginName, LoginPassword, RoleName, IsAdmin, AccessI, RecordStatus, UserCompanies.CompanyId FROM (Users left outer JOIN UserCompanies ON Users.UserId = UserCompanies.UserId) where RecordStatus=1 order by LoginName"
        End If
        myadapter.SelectCommand = mycommand

        Dim Ds As New DataSet
        myadapter.Fill(Ds)

        ObjDataview = Ds.Tables(0).DefaultView

      Catch ex As Exception
        objError.Message = ex.Message

      Finally
        UnloadDB()
      End Try
    End Sub

    ''' <summary>
    ''' Returns the rows of one active user joined to that user's permissions, ordered by
    ''' PermissionId.
    ''' </summary>
    Public Shared Sub GetUsersPermissionsForWeb(ByRef ObjDataview As DataView, ByRef objError As ErrorObj, ByVal UserId As String)
      Try
        setupDB()

        Dim mycommand As New OleDbCommand
        Dim myadapter As New OleDbDataAdapter

        mycommand.Connection = objOLEConnection
        mycommand.CommandType = CommandType.Text
        ' The left join still returns one row, with a null PermissionId, for a user with no
        ' permissions. An unknown or inactive id gives an empty view.
        mycommand.CommandText = "SELECT Users.UserId, LoginName, LoginPassword, RoleName, IsAdmin, AccessI, RecordStatus,UserPermissions.PermissionId FROM Users left outer JOIN UserPermissions ON Users.UserId = UserPermissions.UserId where Users.UserId= ? and RecordStatus=1 order by UserPermissions.PermissionId"
        mycommand.Parameters.AddWithValue("@UserId", If(UserId, ""))
        myadapter.SelectCommand = mycommand

        Dim Ds As New DataSet
        myadapter.Fill(Ds)

        ObjDataview = Ds.Tables(0).DefaultView

      Catch ex As Exception
        objError.Message = ex.Message

      Finally
        UnloadDB()
      End Try
    End Sub

    ''' <summary>
    ''' Loads the account fields, the permission ids and the company ids into the passed User,
    ''' looked up by its UserId.
    ''' </summary>
    Public Shared Sub GetUserDetails(ByRef ObjUser As User, ByRef objError As ErrorObj)
      Try
        setupDB()

        Dim objcommand As New OleDbCommand
        Dim objdataread As OleDbDataReader
        objcommand.CommandText = "select * from Users where UserId= " & ObjUser.UserId & " "
        objdataread = MyExecuteReader(objcommand)
        ' The fields are assigned only when a row is found. Otherwise they keep the caller's
        ' values, but the two lists below are still replaced.
        If objdataread.Read() Then
          ObjUser.Login = objdataread("LoginName")
          ObjUser.Password = objdataread("LoginPassword")
          ObjUser.RoleName = objdataread("RoleName")
          ObjUser.IsAdmin = objdataread("IsAdmin")
          ObjUser.AccessInvisible = objdataread("AccessI")
        End If

        Dim objcommand1 As New OleDbCommand
        Dim objdataread1 As OleDbDataReader
        objcommand1.CommandText = "select PermissionId from UserPermissions where UserId= " & ObjUser.UserId & " "
        objdataread1 = MyExecuteReader(objcommand1)
        ' PermissionList and CompanyList are replaced by new ArrayLists of Integer ids, which are
        ' empty when the user has no rows.
        Dim List As New ArrayList
        While objdataread1.Read()
          List.Add(CInt(objdataread1("PermissionId")))
        End While
        ObjUser.PermissionList = List


        Dim objcommand2 As New OleDbCommand
        Dim objdataread2 As OleDbDataReader
        objcommand2.CommandText = "select CompanyId from UserCompanies where UserId= " & ObjUser.UserId & " "
        objdataread2 = MyExecuteReader(objcommand2)
        Dim CList As New ArrayList
        While objdataread2.Read()
          CList.Add(CInt(objdataread2("CompanyId")))
        End While
        ObjUser.CompanyList = CList

      Catch ex As Exception
        objError.Message = ex.Message

      Finally
        UnloadDB()
      End Try
    End Sub

    ''' <summary>
    ''' Looks up an active user by login name and fills the id, role, flags and password, then loads
    ''' the permissions that user may use.
    ''' </summary>
    Public Shared Sub GetLoginDetails(ByRef ObjLoginUser As User, ByRef objError As ErrorObj)
      Try
        ' The caller's ErrorObj is replaced by a fresh one because it is passed ByRef, so a
        ' message from an earlier call doesn't carry over.
        objError = New ErrorObj
        setupDB()

        '''''Version Control'''''''
        UPdateVersion66to67()

        Dim objcommand As New OleDbCommand
        Dim objdataread As OleDbDataReader
        objcommand.CommandText = "select * from Users where LoginName= ?  and RecordStatus = 1 "
        objcommand.Parameters.AddWithValue("@LoginName", If(ObjLoginUser.Login, ""))
        objdataread = MyExecuteReader(objcommand)
        ' If no active row matches, the User keeps the values the caller set, and the permission
        ' query below runs with those IsAdmin and UserId values.
        If objdataread.Read() Then
          ObjLoginUser.UserId = objdataread("UserId")
          ObjLoginUser.RoleName = objdataread("RoleName")
          ObjLoginUser.IsAdmin = objdataread("IsAdmin")
          ObjLoginUser.AccessInvisible = objdataread("AccessI")
          ObjLoginUser.Password = objdataread("LoginPassword")
        End If
        ' The reader is closed and the parameters are cleared before the same command object is
        ' reused. The next query text has no placeholder.
        objdataread.Close()
        objcommand.Parameters.Clear()
        ' Admins get every row in Permissions. Other users get only the permissions joined through
        ' their own UserPermissions rows.
        If ObjLoginUser.IsAdmin = True Then
          objcommand.CommandText = "SELECT  Permissions.Permission, Permissions.PermissionId FROM Permissions "
        Else
          objcommand.CommandText = "SELECT  Permissions.Permission, Permissions.PermissionId FROM Permissions INNER JOIN UserPermissions ON Permissions.PermissionId = UserPermissions.PermissionId where UserId = " & ObjLoginUser.UserId
        End If
        Dim objdataread2 As OleDbDataReader
        objdataread2 = MyExecuteReader(objcommand)
        While objdataread2.Read()
          ' Each id is appended with a trailing comma. For example, ids 3 and 7 give "3,7,". The
          ' step after the loop trims the last comma so the list can be placed inside an SQL
          ' In(...) clause.
          ObjLoginUser.PermissionIdList = ObjLoginUser.PermissionIdList & objdataread2("PermissionId") & ","

          Dim Obj As New RecordList
          Obj.Id = objdataread2("PermissionId")
          Obj.Name = objdataread2("Permission")
          ObjLoginUser.PermissionList.Add(Obj)
          ObjLoginUser.PermissionNameList.Add(Trim(objdataread2("Permission")))
          Obj = Nothing
        End While
        ' The last comma is found with LastIndexOf and removed. For example, in "3,7," it is at
        ' index 3, so Remove(3) leaves "3,7". The check skips this step when no permission rows
        ' were read.
        If ObjLoginUser.PermissionIdList <> Nothing Then
          ObjLoginUser.PermissionIdList = ObjLoginUser.PermissionIdList.Remove(ObjLoginUser.PermissionIdList.LastIndexOf(","))
        End If
        objdataread2.Close()
      Catch ex As Exception
        objError.Message = ex.Message
      Finally
        UnloadDB()
      End Try
    End Sub

#Region "DataBase Version Control"

    ''' <summary>
    ''' Each version step reads the Version text from MasterSettings and acts only when it exactly
    ''' matches its source version. It writes the target version last, so calling the step again
    ''' does nothing. The steps must run in order, because each one needs the version written by the
    ''' step before it.
    ''' </summary>
    Public Shared Sub UPdateVersion10to11()
      setupDB()
      Dim objDbRead As OleDbDataReader
      Dim objCmd As OleDbCommand
      Dim MSSETING_VERSION As String = ""

      objCmd = New OleDbCommand
      objCmd.CommandText = "select Version from MasterSettings"
      objDbRead = MyExecuteReader(objCmd)
      If objDbRead.Read Then
        MSSETING_VERSION = objDbRead.Item("Version")
      End If
      objDbRead.Close()
      ' An empty MasterSettings table leaves the version as "", so no step matches and nothing
      ' changes.
      If MSSETING_VERSION = "eTimeTrackLite 1.0" Then
        objCmd.CommandText = "insert into Permissions(Permission) values('Edit Leave Summary')"
        MyExecuteNonQuery(objCmd)
        objCmd.CommandText = "insert into Permissions(Permission) values('Online Downloader')"
        MyExecuteNonQuery(objCmd)
        ' These version methods have no Try block, so an exception here passes to the caller
        ' before the Version row is updated.
        objCmd.CommandText = "ALTER TABLE Devices ADD Column C1 Text(255),C2 Text(255),C3 Text(255),C4 Text(255),C5 Text(255),C6 Text(255),C7 Text(255)"
        MyExecuteNonQuery(objCmd)
        objCmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 1.1'"
        MyExecuteNonQuery(objCmd)
      End If
      UnloadDB()
    End Sub

    ''' <summary>
    ''' A version-only step. It changes nothing but the Version text when the source version
    ''' matches.
    ''' </summary>
    Public Shared Sub UPdateVersion11to12()
      setupDB()
      Dim objDbRead As OleDbDataReader
      Dim objCmd As OleDbCommand
      Dim MSSETING_VERSION As String = ""
      objCmd = New OleDbCommand
      objCmd.CommandText = "select Version from MasterSettings"
      objDbRead = MyExecuteReader(objCmd)
      If objDbRead.Read Then
        MSSETING_VERSION = objDbRead.Item("Version")
      End If
      objDbRead.Close()
      If MSSETING_VERSION = "eTimeTrackLite 1.1" Then
        objCmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 1.2'"
        MyExecuteNonQuery(objCmd)
      End If
      UnloadDB()
    End Sub

    Public Shared Sub UPdateVersion12to13()
      setupDB()
      Dim objDbRead As OleDbDataReader
      Dim objCmd As OleDbCommand
      Dim MSSETING_VERSION As String = ""
      objCmd = New OleDbCommand
      objCmd.CommandText = "select Version from MasterSettings"
      objDbRead = MyExecuteReader(objCmd)
      If objDbRead.Read Then
        MSSETING_VERSION = objDbRead.Item("Version")
      End If
      objDbRead.Close()
      If MSSETING_VERSION = "eTimeTrackLite 1.2" Then
        objCmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 1.3'"
        MyExecuteNonQuery(objCmd)
      End If
      UnloadDB()
    End Sub

    ''' <summary>
    ''' The largest step. It adds and removes permission rows, adds columns to several tables,
    ''' creates VisitorLogs and then sets the version.
    ''' </summary>
    Public Shared Sub UPdateVersion13to20()
      setupDB()
      Dim objDbRead As OleDbDataReader
      Dim objCmd As OleDbCommand
      Dim MSSETING_VERSION As String = ""
      objCmd = New OleDbCommand
      objCmd.CommandText = "select Version from MasterSettings"
      objDbRead = MyExecuteReader(objCmd)
      If objDbRead.Read Then
        MSSETING_VERSION = objDbRead.Item("Version")
      End If
      objDbRead.Close()
      If MSSETING_VERSION = "eTimeTrackLite 1.3" Then
        objCmd.CommandText = "insert into Permissions(Permission) values('Visitor Management')"
        MyExecuteNonQuery(objCmd)
        objCmd.CommandText = "insert into Permissions(Permission) values('Backup/Restore Old Logs')"
        MyExecuteNonQuery(objCmd)
        objCmd.CommandText = "insert into Permissions(Permission) values('Edit Attendance Remarks')"
        MyExecuteNonQuery(objCmd)

        objCmd.CommandText = "delete from Permissions where Permission='Edit Extra Hour Shifts'"
        MyExecuteNonQuery(objCmd)

        ' Each ALTER that adds a column is followed by an UPDATE that fills the new column for
        ' rows that already exist.
        objCmd.CommandText = "ALTER TABLE Devices ADD Column CommKey Text(255)"
        MyExecuteNonQuery(objCmd)
        objCmd.CommandText = "update Devices set CommKey='0'"
        MyExecuteNonQuery(objCmd)

        objCmd.CommandText = "ALTER TABLE Companies ADD Column CompanyeMail Text(255),CompanyWebsite Text(255)"
        MyExecuteNonQuery(objCmd)
        objCmd.CommandText = "update Companies set CompanyeMail='', CompanyWebsite=''"
        MyExecuteNonQuery(objCmd)

        objCmd.CommandText = "ALTER TABLE Categories ADD Column WeeklyOff1 Text(255),WeeklyOff2 Text(255)"
        MyExecuteNonQuery(objCmd)
        objCmd.CommandText = "update Categories set WeeklyOff1='0', WeeklyOff2='6'"
        MyExecuteNonQuery(objCmd)

        objCmd.CommandText = "ALTER TABLE MasterSettings ADD Column IsAutoShift BIT"
        MyExecuteNonQuery(objCmd)
        objCmd.CommandText = "update MasterSettings set IsAutoShift=0"
        MyExecuteNonQuery(objCmd)

        objCmd.CommandText = "ALTER TABLE AttendanceLogs ADD Column Remarks Text(255)"
        MyExecuteNonQuery(objCmd)
        objCmd.CommandText = "update AttendanceLogs set Remarks=''"
        MyExecuteNonQuery(objCmd)

        objCmd.CommandText = "CREATE TABLE VisitorLogs ( VisitorLogId   AUTOINCREMENT Not Null Primary key, VisitorName Text (255), VisitorCompany Text (255), VisitorAddress  Text (255), VisitorPhoneNo Text (255), VisitorEmail Text (255) ,Purpose Text  (255),ToMeetName Text (255) ,ToMeetCompany Text (255),ToMeetDepartment Text (255) ,VisitorIntime datetime,VisitorOutTime datetime,VisitorRemarks Memo,EmployeeCode Text  (255) )"
        MyExecuteNonQuery(objCmd)

        objCmd.CommandText = "ALTER TABLE MasterSettings Add COLUMN IsDeviceCodeSame BIT"
        MyExecuteNonQuery(objCmd)
        ' The new IsDeviceCodeSame column is filled by copying the value of an existing
        ' MasterSettings column in the same row.
        objCmd.CommandText = "update  MasterSettings set IsDeviceCodeSame = IsEmpCodeAndEmpCodeInDeviceIsSame"
        MyExecuteNonQuery(objCmd)


        objCmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 2.0'"
        MyExecuteNonQuery(objCmd)
      End If
      UnloadDB()
    End Sub

    ''' <summary>
    ''' A version-only step, like the one above.
    ''' </summary>
    Public Shared Sub UPdateVersion20to21()
      setupDB()
      Dim objDbRead As OleDbDataReader
      Dim objCmd As OleDbCommand
      Dim MSSETING_VERSION As String = ""
      objCmd = New OleDbCommand
      objCmd.CommandText = "select Version from MasterSettings"
      objDbRead = MyExecuteReader(objCmd)
      If objDbRead.Read Then
        MSSETING_VERSION = objDbRead.Item("Version")
      End If
      objDbRead.Close()
      If MSSETING_VERSION = "eTimeTrackLite 2.0" Then
        objCmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 2.1'"
        MyExecuteNonQuery(objCmd)
      End If
      UnloadDB()
    End Sub

    Public Shared Sub UPdateVersion21to22()
      setupDB()
      Dim objDbRead As OleDbDataReader
      Dim objCmd As OleDbCommand
      Dim MSSETING_VERSION As String = ""
      objCmd = New OleDbCommand
      objCmd.CommandText = "select Version from MasterSettings"
      objDbRead = MyExecuteReader(objCmd)
      If objDbRead.Read Then
        MSSETING_VERSION = objDbRead.Item("Version")
      End If
      objDbRead.Close()
      If MSSETING_VERSION = "eTimeTrackLite 2.1" Then
        objCmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 2.2'"
        MyExecuteNonQuery(objCmd)
      End If
      UnloadDB()
    End Sub

    ''' <summary>
    ''' A version-only step that moves the stored version from 2.2 to 3.0.
    ''' </summary>
    Public Shared Sub UPdateVersion22to30()
      setupDB()
      Dim objDbRead As OleDbDataReader
      Dim objCmd As OleDbCommand
      Dim MSSETING_VERSION As String = ""
      objCmd = New OleDbCommand
      objCmd.CommandText = "select Version from MasterSettings"
      objDbRead = MyExecuteReader(objCmd)
      If objDbRead.Read Then
        MSSETING_VERSION = objDbRead.Item("Version")
      End If
      objDbRead.Close()
      If MSSETING_VERSION = "eTimeTrackLite 2.2" Then
        objCmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 3.0'"
        MyExecuteNonQuery(objCmd)
      End If
      UnloadDB()
    End Sub


#End Region

  End Class
End Namespace
