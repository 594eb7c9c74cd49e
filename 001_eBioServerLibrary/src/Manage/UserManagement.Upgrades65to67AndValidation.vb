' Upgrades the attendance database schema and validates and updates user login records, with one
' SQL dialect per database type. UPdateVersion65to66 reads the version string from MasterSettings.
' Only when that string is the 6.5 value does it create and fill two lookup tables, and then it
' stamps version 6.6. UPdateVersion66to67 runs per-dialect ALTER statements whose errors are
' ignored one by one. ValidateUser checks the login fields in a fixed order and then looks for
' another active user with the same login name, while ChangePassword overwrites one user's stored
' password. Every method calls setupDB before any command runs, and the two user methods call
' UnloadDB(False) in a Finally block.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Data.Admin
Imports eBioServerLibrary.Utilities
Namespace Manage
    Partial Public Class UserManagement
        Inherits DatabaseConnection

        ''' <summary>
        ''' Does nothing unless the stored version equals exactly "eTimeTrackLite 6.5". There is no
        ''' Try block, so an exception from any statement propagates and leaves the version at 6.5.
        ''' A later call then repeats the whole sequence, starting again from the first CREATE
        ''' TABLE.
        ''' </summary>
        Public Shared Sub UPdateVersion65to66()
            ' Must run before MyExecuteReader and MyExecuteNonQuery are used, since every command
            ' in this method goes through those helpers.
            setupDB()
            Dim ObjReader As OleDbDataReader
            Dim ObjCommand As OleDbCommand
            Dim DBVersion As String = ""

            ObjCommand = New OleDbCommand
            ObjCommand.CommandText = "select Version from MasterSettings"

            ' Only the first row is read. If MasterSettings has no rows, DBVersion stays "" and
            ' the upgrade is skipped.
            ObjReader = MyExecuteReader(ObjCommand)

            If ObjReader.Read Then
                DBVersion = ObjReader.Item("Version")
            End If
            ' The reader is closed before the same command object is reused for the schema writes
            ' below.
            ObjReader.Close()

            ' Any other value, such as a database already at 6.6, skips both the table creation
            ' and the version update.
            If DBVersion = "eTimeTrackLite 6.5" Then
                Dim Str As String = ""

                ' DBTypeCode selects the SQL dialect, and only "123", "789" and "319" are handled.
                ' Any other code creates no tables, but execution still reaches the version update
                ' below, so the database is stamped 6.6 anyway.
                Select Case DBTypeCode
                    ' This dialect uses INT and varchar2 columns, and each INSERT is sent in its
                    ' own execution.
                    Case "123"
                        Str = "CREATE TABLE AttendanceStates(AttStateCode INT, AttStateName varchar2(4000))"
                        ObjCommand.CommandText = Str

                        MyExecuteNonQuery(ObjCommand)

                        ' Attendance state codes 0 to 5 are inserted here. The same code-to-name
                        ' pairs appear in all three dialect branches, so any change must be made
                        ' in each branch.
                        ObjCommand.CommandText = "Insert into AttendanceStates(AttStateCode,AttStateName)values(0,'Check-In')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into AttendanceStates(AttStateCode,AttStateName)values(1,'Check-Out')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into AttendanceStates(AttStateCode,AttStateName)values(2,'Break-Out')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into AttendanceStates(AttStateCode,AttStateName)values(3,'Break-In')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into AttendanceStates(AttStateCode,AttStateName)values(4,'OT-In')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into AttendanceStates(AttStateCode,AttStateName)values(5,'OT-Out')"
                        MyExecuteNonQuery(ObjCommand)

                        Str = "CREATE TABLE VerificationMode(VerifyMethodCode INT, VerifyMethodName varchar2(4000))"
                        ObjCommand.CommandText = Str

                        MyExecuteNonQuery(ObjCommand)

                        ' Verification modes fill codes 0 through 22, 23 rows in all, with the
                        ' same names in every branch. A code added or renumbered in one branch
                        ' must match the other two.
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(0,'VS_FP_OR_PW_OR_RF_OR_FACE')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(1,'VS_FP')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(2,'VS_PIN')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(3,'VS_PW')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(4,'VS_RF')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(5,'VS_FP_OR_PW')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(6,'VS_FP_OR_RF')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(7,'VS_PW_OR_RF')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(8,'VS_PIN_AND_FP')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(9,'VS_FP_AND_PW')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(10,'VS_FP_AND_RF')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(11,'VS_PW_AND_RF')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(12,'VS_FP_AND_PW_AND_RF')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(13,'VS_PIN_AND_FP_AND_PW')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(14,'VS_FP_AND_RF_OR_PIN')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(15,'VS_FACE')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(16,'VS_FACE_AND_FP')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(17,'VS_FACE_AND_PW')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(18,'VS_FACE_AND_RF')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(19,'VS_FACE_AND_FP_AND_RF')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(20,'VS_FACE_AND_FP_AND_PW')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(21,'VS_OTHER')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(22,'VS_NUM')"
                        MyExecuteNonQuery(ObjCommand)

                    ' This dialect uses int NULL and nvarchar(max) columns. It builds each table's
                    ' inserts into a single CommandText separated by semicolons, so the provider
                    ' must accept a multi-statement batch in one execution.
                    Case "789"

                        Str = "CREATE TABLE AttendanceStates(AttStateCode int NULL, AttStateName nvarchar(max))"
                        ObjCommand.CommandText = Str

                        MyExecuteNonQuery(ObjCommand)

                        ' The first assignment uses = to discard the CREATE TABLE text left in the
                        ' command. The following lines use += to append, giving six INSERTs sent
                        ' by one MyExecuteNonQuery call.
                        ObjCommand.CommandText = "Insert into AttendanceStates(AttStateCode,AttStateName)values(0,'Check-In');"
                        ObjCommand.CommandText += "Insert into AttendanceStates(AttStateCode,AttStateName)values(1,'Check-Out');"
                        ObjCommand.CommandText += "Insert into AttendanceStates(AttStateCode,AttStateName)values(2,'Break-Out');"
                        ObjCommand.CommandText += "Insert into AttendanceStates(AttStateCode,AttStateName)values(3,'Break-In');"
                        ObjCommand.CommandText += "Insert into AttendanceStates(AttStateCode,AttStateName)values(4,'OT-In');"
                        ObjCommand.CommandText += "Insert into AttendanceStates(AttStateCode,AttStateName)values(5,'OT-Out');"
                        MyExecuteNonQuery(ObjCommand)

                        Str = "CREATE TABLE VerificationMode(VerifyMethodCode int NULL, VerifyMethodName nvarchar(max))"
                        ObjCommand.CommandText = Str

                        MyExecuteNonQuery(ObjCommand)

                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(0,'VS_FP_OR_PW_OR_RF_OR_FACE');"
                        ObjCommand.CommandText += "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(1,'VS_FP');"
                        ObjCommand.CommandText += "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(2,'VS_PIN');"
                        ObjCommand.CommandText += "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(3,'VS_PW');"
                        ObjCommand.CommandText += "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(4,'VS_RF');"
                        ObjCommand.CommandText += "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(5,'VS_FP_OR_PW');"
                        ObjCommand.CommandText += "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(6,'VS_FP_OR_RF');"
                        ObjCommand.CommandText += "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(7,'VS_PW_OR_RF');"
                        ObjCommand.CommandText += "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(8,'VS_PIN_AND_FP');"
                        ObjCommand.CommandText += "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(9,'VS_FP_AND_PW');"
                        ObjCommand.CommandText += "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(10,'VS_FP_AND_RF');"
                        ObjCommand.CommandText += "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(11,'VS_PW_AND_RF');"
                        ObjCommand.CommandText += "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(12,'VS_FP_AND_PW_AND_RF');"
                        ObjCommand.CommandText += "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(13,'VS_PIN_AND_FP_AND_PW');"
                        ObjCommand.CommandText += "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(14,'VS_FP_AND_RF_OR_PIN');"
                        ObjCommand.CommandText += "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(15,'VS_FACE');"
                        ObjCommand.CommandText += "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(16,'VS_FACE_AND_FP');"
                        ObjCommand.CommandText += "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(17,'VS_FACE_AND_PW');"
                        ObjCommand.CommandText += "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(18,'VS_FACE_AND_RF');"
                        ObjCommand.CommandText += "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(19,'VS_FACE_AND_FP_AND_RF');"
                        ObjCommand.CommandText += "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(20,'VS_FACE_AND_FP_AND_PW');"
                        ObjCommand.CommandText += "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(21,'VS_OTHER');"
                        ObjCommand.CommandText += "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(22,'VS_NUM');"

                        MyExecuteNonQuery(ObjCommand)

                    ' This dialect uses Number and memo column types and, like "123", runs one
                    ' INSERT per execution.
                    Case "319"
                        Str = "CREATE TABLE AttendanceStates(AttStateCode Number, AttStateName memo)"
                        ObjCommand.CommandText = Str

                        MyExecuteNonQuery(ObjCommand)

                        ObjCommand.CommandText = "Insert into AttendanceStates(AttStateCode,AttStateName)values(0,'Check-In')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into AttendanceStates(AttStateCode,AttStateName)values(1,'Check-Out')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into AttendanceStates(AttStateCode,AttStateName)values(2,'Break-Out')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into AttendanceStates(AttStateCode,AttStateName)values(3,'Break-In')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into AttendanceStates(AttStateCode,AttStateName)values(4,'OT-In')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into AttendanceStates(AttStateCode,AttStateName)values(5,'OT-Out')"
                        MyExecuteNonQuery(ObjCommand)


                        Str = "CREATE TABLE VerificationMode(VerifyMethodCode Number, VerifyMethodName memo)"
                        ObjCommand.CommandText = Str

                        MyExecuteNonQuery(ObjCommand)

                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(0,'VS_FP_OR_PW_OR_RF_OR_FACE')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(1,'VS_FP')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(2,'VS_PIN')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(3,'VS_PW')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(4,'VS_RF')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(5,'VS_FP_OR_PW')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(6,'VS_FP_OR_RF')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(7,'VS_PW_OR_RF')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(8,'VS_PIN_AND_FP')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(9,'VS_FP_AND_PW')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(10,'VS_FP_AND_RF')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(11,'VS_PW_AND_RF')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(12,'VS_FP_AND_PW_AND_RF')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(13,'VS_PIN_AND_FP_AND_PW')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(14,'VS_FP_AND_RF_OR_PIN')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(15,'VS_FACE')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(16,'VS_FACE_AND_FP')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(17,'VS_FACE_AND_PW')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(18,'VS_FACE_AND_RF')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(19,'VS_FACE_AND_FP_AND_RF')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(20,'VS_FACE_AND_FP_AND_PW')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(21,'VS_OTHER')"
                        MyExecuteNonQuery(ObjCommand)
                        ObjCommand.CommandText = "Insert into VerificationMode(VerifyMethodCode,VerifyMethodName)values(22,'VS_NUM')"
                        MyExecuteNonQuery(ObjCommand)

                End Select

                ' This statement has no WHERE clause, so every MasterSettings row is set to 6.6.
                ' Because it runs after the Select, it is reached for any DBTypeCode once the 6.5
                ' check has passed.
                ObjCommand.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 6.6'"
                MyExecuteNonQuery(ObjCommand)
            End If


        End Sub
        ''' <summary>
        ''' Unlike the 6.5 step, this method never reads MasterSettings and never writes a new
        ''' version. Each statement sits in its own Try with an empty Catch, so a failing statement
        ''' is skipped silently and the next one still runs. Calling it more than once therefore
        ''' raises no errors even when the column or key already exists.
        ''' </summary>
        Public Shared Sub UPdateVersion66to67()
            setupDB()
            Dim ObjCommand As OleDbCommand
            Dim DBVersion As String = ""

            ObjCommand = New OleDbCommand
            ' DBVersion is assigned "" just above and never changed, so this condition always
            ' holds.
            If DBVersion = "" Then
                Dim Str As String = ""

                Select Case DBTypeCode
                    Case "123"
                        Try
                            ' This adds the SerialNumber column. If the column already exists, the
                            ' resulting error is swallowed.
                            ObjCommand.CommandText = "ALTER TABLE ParallelDatabaseDetails ADD ( SerialNumber  VARCHAR2(255))"
                            MyExecuteNonQuery(ObjCommand)
                        Catch ex1 As Exception
                        End Try
                        Try
                            ' The old primary key is dropped before the new one is added, because
                            ' adding a primary key while one already exists fails. If the drop
                            ' fails, for example because the constraint has a different name, the
                            ' add below still runs and its failure is also ignored.
                            ObjCommand.CommandText = "ALTER TABLE Employees DROP CONSTRAINT Employees_pk"
                            MyExecuteNonQuery(ObjCommand)
                        Catch ex2 As Exception
                        End Try
                        Try
                            ' Making EMPLOYEECODE the primary key fails, silently, if existing
                            ' rows hold duplicate or null employee codes.
                            ObjCommand.CommandText = "ALTER TABLE Employees ADD PRIMARY KEY (EMPLOYEECODE)"
                            MyExecuteNonQuery(ObjCommand)
                        Catch ex2 As Exception
                        End Try

                    Case "789"
                        Try
                            ObjCommand.CommandText = "ALTER TABLE ParallelDatabaseDetails ADD   SerialNumber nvarchar(255) "
                            MyExecuteNonQuery(ObjCommand)
                        Catch ex1 As Exception
                        End Try
                        Try
                            ' In this dialect the constraint is addressed as [PK_employees] on
                            ' dbo.employees. A key with any other name stays in place, and the add
                            ' that follows then fails quietly.
                            ObjCommand.CommandText = "ALTER TABLE dbo.employees DROP CONSTRAINT [PK_employees]"
                            MyExecuteNonQuery(ObjCommand)
                        Catch ex2 As Exception
                        End Try
                        Try
                            ObjCommand.CommandText = "alter table Employees add primary key (EmployeeCode)"
                            MyExecuteNonQuery(ObjCommand)
                        Catch ex3 As Exception
                        End Try


                    ' For "319" only the SerialNumber column is added, and the Employees key is
                    ' left unchanged.
                    Case "319"
                        Try
                            ObjCommand.CommandText = "ALTER TABLE ParallelDatabaseDetails ADD SerialNumber text(255) "
                            MyExecuteNonQuery(ObjCommand)
                        Catch ex1 As Exception
                        End Try
                End Select
            End If


        End Sub
        ''' <summary>
        ''' Returns "" when the user passes, otherwise the message for the first failing check. The
        ''' checks run in order: blank login, blank password, login longer than 50, password longer
        ''' than 50, special characters in the login, and finally a duplicate active login.
        ''' </summary>
        Public Shared Function ValidateUser(ByVal ObjUser As User) As String
            ' Blankness is judged on the trimmed login, but the length test below uses the raw
            ' value. So "  bob  " passes here and counts 7 characters below.
            If Trim(ObjUser.Login) = "" Then
                ValidateUser = "Please enter Login Name."
                Exit Function

            ElseIf ObjUser.Password = "" Then
                ' The password is not trimmed, so a password made only of spaces is accepted.
                ValidateUser = "Please enter Password."
                Exit Function
            End If

            ' Len counts leading and trailing spaces, so a 49-character name with two surrounding
            ' spaces is 51 long and rejected, while exactly 50 characters passes.
            If Len(ObjUser.Login) > 50 Then
                ValidateUser = "Please enter Login Name with less than 50 characters."
                Exit Function

            ElseIf Len(ObjUser.Password) > 50 Then
                ValidateUser = "Please enter Password with less than 50 characters."
                Exit Function
            End If
            ' Only the login is passed to CheckSpecialCharacters; the password is never checked
            ' for these characters.
            If CommonFunctions.CheckSpecialCharacters(ObjUser.Login) = True Then
                ValidateUser = "Special characters are not allowed. [  ] ' ! @ % #"
                Exit Function
            End If
            Dim ObjReader As OleDbDataReader
            Dim ObjCommand As OleDbCommand

            Try
                setupDB()
                ' The lookup matches the trimmed login with each quote doubled, so O'Neil becomes
                ' 'O''Neil'. It excludes the user's own UserId, so re-saving a user under an
                ' unchanged name is not treated as a duplicate. Only rows with RecordStatus = 1
                ' count.
                ObjCommand = New OleDbCommand("Select UserId From Users Where LoginName=  '" & Replace(Trim(ObjUser.Login), "'", "''") & "' and UserId <> " & ObjUser.UserId & " and RecordStatus = 1")
                ObjReader = MyExecuteReader(ObjCommand)

                ' A single matching row is enough to reject the name, so the remaining rows are
                ' never read.
                If ObjReader.Read Then
                    ValidateUser = "Login Name already exists"
                    ' Exit Function inside the Try still runs the Finally block, so UnloadDB is
                    ' called on this path too.
                    Exit Function
                End If
            Catch ex As Exception
                ' A database error is returned as the validation message. Callers that treat any
                ' non-empty result as a failure will therefore also reject the user when the
                ' lookup itself fails.
                ValidateUser = ex.Message()
                Exit Function
            Finally
                ' Runs on every path out of the Try, including the early exits, so the connection
                ' is unloaded whether validation passed or failed.
                UnloadDB(False)
            End Try
            ' This is reached only when no check returned earlier, and "" is the value that
            ' signals success.
            ValidateUser = ""
        End Function
        ''' <summary>
        ''' Overwrites the password of the row whose UserId matches. Nothing here validates the new
        ''' password, and an unknown UserId updates no rows without raising an error. A database
        ''' exception is reported through objError.Message instead of being thrown, so objError must
        ''' not be Nothing.
        ''' </summary>
        Public Shared Sub ChangePassword(ByVal UserId As Integer, ByVal Password As String, ByRef objError As ErrorObj)
            Try

                Dim ObjCommand As OleDbCommand
                Try
                    ' setupDB runs inside the inner Try, so a failure to set up the connection is
                    ' also reported through objError. The outer Finally still calls UnloadDB
                    ' afterwards.
                    setupDB()
                    ' The password is written as given, with single quotes doubled so that a value
                    ' like it's becomes 'it''s'. UserId is an Integer, so its concatenated text is
                    ' always numeric.
                    ObjCommand = New OleDbCommand("Update Users set LoginPassword='" & Replace(Password, "'", "''") & "' where UserId=  " & UserId & "")
                    MyExecuteNonQuery(ObjCommand)

                Catch ex As Exception
                    objError.Message = ex.Message()
                End Try
            Finally
                ' The outer Try/Finally makes UnloadDB(False) run even if the inner Catch block
                ' itself throws.
                UnloadDB(False)
            End Try
        End Sub
    End Class
End Namespace
