' Upgrades the database schema one version at a time, from 4.5 up to 5.0, with one shared method
' per step. Each method reads the Version value from MasterSettings and compares it with its own
' starting version. Only on a match does it run that step's DDL, choosing the SQL dialect by
' DBTypeCode, then backfill data and write the next version string. Calling the methods in
' ascending order therefore moves a database forward step by step. A method whose starting version
' does not match does nothing, so running one again after it has succeeded is harmless.
Imports System.Data.OleDb
Namespace Manage
Partial Public Class UserManagement
    Inherits DatabaseConnection


#Region "Methods"
    ''' <summary>
    ''' Adds the salary-advance flag to LoanDetails and login columns to Employees, creates
    ''' EmployeeDepartments, backfills the new columns and moves the version to 4.6.
    ''' </summary>
    Public Shared Sub UPdateVersion45to46()
        setupDB()
        Dim oReader As OleDbDataReader
        Dim oCmd As OleDbCommand
        Dim vsVersionString As String = ""
        oCmd = New OleDbCommand
        oCmd.CommandText = "select Version from MasterSettings"
        oReader = MyExecuteReader(oCmd)
        ' Only the first MasterSettings row is read; if the table is empty the string stays "" and
        ' the version check below skips the whole upgrade.
        If oReader.Read Then
            vsVersionString = oReader.Item("Version")
        End If
        oReader.Close()
        ' The exact string match is the gate that keeps the step from running twice; any error
        ' thrown before the final version update leaves the version unchanged.
        If vsVersionString = "eTimeTrackLite 4.5" Then

            ' If DBTypeCode matches none of the cases, no DDL runs, but the updates after End
            ' Select still execute.
            Select Case DBTypeCode

                Case "123"
                    oCmd.CommandText = "ALTER TABLE LoanDetails ADD  ISSALARYADVANCE  NUMBER(10,0) "

                    MyExecuteNonQuery(oCmd)
                    oCmd.CommandText = "ALTER TABLE Employees ADD (  LOGINNAME VARCHAR2(255), LOGINPASSWORD VARCHAR2(255) )"
                    MyExecuteNonQuery(oCmd)
                    ' This branch's SQL has no identity column type, so the trigger created next
                    ' supplies keys for this table.
                    oCmd.CommandText = "CREATE TABLE EMPLOYEEDEPARTMENTS (EMPLOYEEDEPARTMENTID NUMBER(10,0) NOT NULL ENABLE, EMPLOYEEID NUMBER(10,0), DEPARTMENTID NUMBER(10,0), CONSTRAINT EMPLOYEEDEPARTMENT_PK PRIMARY KEY (EMPLOYEEDEPARTMENTID))"
                    MyExecuteNonQuery(oCmd)
                    ' When an insert leaves the key null, the trigger uses MAX+1, or 1 for an
                    ' empty table; with existing ids 1, 2 and 5 the next row gets 6.
                    oCmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_EMPLOYEEDEPARTMENTS"" BEFORE insert on ""EMPLOYEEDEPARTMENTS"" for each row  WHEN (new.EMPLOYEEDEPARTMENTID IS NULL) begin SELECT (SELECT NVL(MAX(EMPLOYEEDEPARTMENTID),0)+1  FROM EMPLOYEEDEPARTMENTS) INTO :new.EMPLOYEEDEPARTMENTID FROM   dual; end;"
                    MyExecuteNonQuery(oCmd)
                    oCmd.CommandText = "ALTER TRIGGER  ""TGR_EMPLOYEEDEPARTMENTS"" ENABLE"
                    MyExecuteNonQuery(oCmd)
                Case "789"
                    oCmd.CommandText = "ALTER TABLE LoanDetails ADD  IsSalaryAdvance  int "
                    MyExecuteNonQuery(oCmd)
                    oCmd.CommandText = "ALTER TABLE Employees ADD  LoginName  nVarchar(255), LoginPassword nVarchar(255) "
                    MyExecuteNonQuery(oCmd)
                    ' identity(1,1) numbers keys from 1 in steps of 1, so no trigger is needed in
                    ' this branch.
                    oCmd.CommandText = "CREATE TABLE EmployeeDepartments ( EmployeeDepartmentId  Int identity(1,1), EmployeeId int, DepartmentId int, CONSTRAINT EmployeeDepartment_PK PRIMARY KEY (EmployeeDepartmentId))"
                    MyExecuteNonQuery(oCmd)
                Case "319"
                    oCmd.CommandText = "ALTER TABLE LoanDetails ADD Column IsSalaryAdvance Bit "
                    MyExecuteNonQuery(oCmd)
                    oCmd.CommandText = "ALTER TABLE Employees ADD Column LoginName Text(255) ,LoginPassword Text(255)"
                    MyExecuteNonQuery(oCmd)
                    oCmd.CommandText = "CREATE TABLE EmployeeDepartments ( EmployeeDepartmentId   AUTOINCREMENT Not Null Primary key, EmployeeId NUMBER, DepartmentId NUMBER )"
                    MyExecuteNonQuery(oCmd)
            End Select
            ' Every existing employee gets empty-string login values rather than leaving the new
            ' columns unset.
            oCmd.CommandText = "Update  Employees set LoginName='', LoginPassword=''"
            MyExecuteNonQuery(oCmd)

            ' Every existing loan row is set to -1 in the new flag column.
            oCmd.CommandText = "Update  LoanDetails set IsSalaryAdvance=-1"
            MyExecuteNonQuery(oCmd)

            oCmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 4.6'"
            MyExecuteNonQuery(oCmd)
        End If

    End Sub
    ''' <summary>
    ''' Adds MarkWOandHAsPreDayAbsent to Categories, sets it to 0 on every row and moves the version
    ''' to 4.7.
    ''' </summary>
    Public Shared Sub UPdateVersion46to47()
        setupDB()
        Dim oReader As OleDbDataReader
        Dim oCmd As OleDbCommand
        Dim vsVersionString As String = ""
        oCmd = New OleDbCommand
        oCmd.CommandText = "select Version from MasterSettings"
        oReader = MyExecuteReader(oCmd)
        If oReader.Read Then
            vsVersionString = oReader.Item("Version")
        End If
        oReader.Close()
        If vsVersionString = "eTimeTrackLite 4.6" Then

            Select Case DBTypeCode

                Case "123"
                    oCmd.CommandText = "ALTER TABLE Categories ADD  MARKWOANDHASPREDAYABSENT  NUMBER(10,0) "
                    MyExecuteNonQuery(oCmd)

                Case "789"
                    oCmd.CommandText = "ALTER TABLE Categories ADD  MarkWOandHAsPreDayAbsent  int "
                    MyExecuteNonQuery(oCmd)

                Case "319"
                    oCmd.CommandText = "ALTER TABLE Categories ADD Column MarkWOandHAsPreDayAbsent bit "
                    MyExecuteNonQuery(oCmd)
                    ' Any failure of this column-type change is swallowed, so the step still
                    ' completes and the version still advances.
                    Try
                        oCmd.CommandText = "ALTER TABLE LoanDetails ALTER COLUMN IsSalaryAdvance bit"
                        MyExecuteNonQuery(oCmd)
                    Catch ex As Exception
                    End Try

            End Select
            ' The backfill runs after End Select, so it applies whichever branch ran.
            oCmd.CommandText = "Update Categories set MarkWOandHAsPreDayAbsent=0"
            MyExecuteNonQuery(oCmd)
            oCmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 4.7'"
            MyExecuteNonQuery(oCmd)
        End If

    End Sub
    ''' <summary>
    ''' Removes duplicate attendance logs, keeping one row per employee and date, then moves the
    ''' version to 4.8.
    ''' </summary>
    Public Shared Sub UPdateVersion47to48()
        setupDB()
        Dim oReader As OleDbDataReader
        Dim oCmd As OleDbCommand
        Dim vsVersionString As String = ""
        oCmd = New OleDbCommand
        oCmd.CommandText = "select Version from MasterSettings"
        oReader = MyExecuteReader(oCmd)
        If oReader.Read Then
            vsVersionString = oReader.Item("Version")
        End If
        oReader.Close()
        If vsVersionString = "eTimeTrackLite 4.7" Then
            Try
                ' Keeps only the highest AttendanceLogId in each (AttendanceDate, EmployeeId)
                ' group. For example, rows 10 and 12 for employee 7 on one date, plus row 11 for
                ' employee 8 on the same date, leave 11 and 12 and delete 10.
                oCmd.CommandText = "delete from AttendanceLogs where AttendanceLogId not in  ( select max(AttendanceLogId) from AttendanceLogs group by AttendanceDate,EmployeeId) "
                MyExecuteNonQuery(oCmd)
            Catch ex As Exception

            End Try

            ' Because the delete's errors are swallowed above, the version is written even if no
            ' duplicates were removed.
            oCmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 4.8'"
            MyExecuteNonQuery(oCmd)

        End If

    End Sub
    ''' <summary>
    ''' Creates ParallelDatabaseDetails, seeds it with one default row and moves the version to 4.9.
    ''' </summary>
    Public Shared Sub UPdateVersion48to49()
        setupDB()
        Dim oReader As OleDbDataReader
        Dim oCmd As OleDbCommand
        Dim vsVersionString As String = ""
        oCmd = New OleDbCommand
        oCmd.CommandText = "select Version from MasterSettings"
        oReader = MyExecuteReader(oCmd)
        If oReader.Read Then
            vsVersionString = oReader.Item("Version")
        End If
        oReader.Close()
        If vsVersionString = "eTimeTrackLite 4.8" Then

            Select Case DBTypeCode

                Case "123"
                    oCmd.CommandText = "CREATE TABLE PARALLELDATABASEDETAILS(ISPARALLELDATABASEDOWLOAD  NUMBER(10,0) , DATABASETYPE VARCHAR2(255) , SERVICE VARCHAR2(255) , PORT VARCHAR2(255) , SERVERNAME VARCHAR2(255) ,DATABASENAME VARCHAR2(255) , DATABASEUSERNAME VARCHAR2(255) , DATABASEPASSWORD VARCHAR2(255) , TABLENAME VARCHAR2(255) , EMPLOYEECODE VARCHAR2(255) , LOGDATE VARCHAR2(255) , DIRECTION VARCHAR2(255) , WORKCODE VARCHAR2(255) ,ISRESERVEDFIELD1 NUMBER(10,0) ,ISRESERVEDFIELD2 NUMBER(10,0) , RESERVEDFIELD1 VARCHAR2(255) , RESERVEDFIELD1VALUE VARCHAR2(255) , RESERVEDFIELD2 VARCHAR2(255), RESERVEDFIELD2VALUE VARCHAR2(255)) "
                    MyExecuteNonQuery(oCmd)

                Case "789"
                    oCmd.CommandText = "Create Table ParallelDatabaseDetails(IsParallelDatabaseDowload  INT , DatabaseType NVARCHAR(255) , Service NVARCHAR(255) , Port NVARCHAR(255) , ServerName NVARCHAR(255) ,DatabaseName NVARCHAR(255) , DatabaseUserName NVARCHAR(255) , DatabasePassword NVARCHAR(255) , TableName NVARCHAR(255) , EmployeeCode NVARCHAR(255) , LogDate NVARCHAR(255) , Direction NVARCHAR(255) , WorkCode NVARCHAR(255) ,IsReservedField1 INT ,IsReservedField2 INT , ReservedField1 NVARCHAR(255) , ReservedField1Value NVARCHAR(255) , ReservedField2 NVARCHAR(255), ReservedField2Value NVARCHAR(255))"
                    MyExecuteNonQuery(oCmd)

                Case "319"
                    oCmd.CommandText = "Create Table ParallelDatabaseDetails(IsParallelDatabaseDowload  Number , DatabaseType Text (255) , Service Text (255) , Port Text (255) , ServerName Text (255) ,DatabaseName Text (255) , DatabaseUserName Text (255) , DatabasePassword Text (255) , TableName Text (255) , EmployeeCode Text (255) , LogDate Text (255) , Direction Text (255) , WorkCode Text (255) ,IsReservedField1 Number ,IsReservedField2 Number , ReservedField1 Text (255) , ReservedField1Value Text(255) , ReservedField2 Text(255), ReservedField2Value Text(255))  "
                    MyExecuteNonQuery(oCmd)

            End Select
            ' The seed insert runs after End Select for every type. Its text fields hold literal
            ' names such as 'AttendanceLogs', 'EmployeeCode' and 'LogDate', and its three flag
            ' columns are set to 0.
            oCmd.CommandText = "Insert Into ParallelDatabaseDetails(DatabaseName,DatabasePassword,DatabaseType,DatabaseUserName,Direction,EmployeeCode,IsReservedField1,IsReservedField2,LogDate,Port,ReservedField1,ReservedField1Value,ReservedField2,ReservedField2Value,Service,ServerName,TableName,WorkCode,IsParallelDatabaseDowload) values('TimeTrack','','MS SQL Server','','Direction','EmployeeCode',0,0,'LogDate','','','','','','','localhost','AttendanceLogs','WorkCode',0)"
            MyExecuteNonQuery(oCmd)
            oCmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 4.9'"
            MyExecuteNonQuery(oCmd)

        End If

    End Sub
    ''' <summary>
    ''' Creates PayrollFormulas and moves the version to 5.0. No existing rows are backfilled in
    ''' this step.
    ''' </summary>
    Public Shared Sub UPdateVersion49to50()
        setupDB()
        Dim oReader As OleDbDataReader
        Dim oCmd As OleDbCommand
        Dim vsVersionString As String = ""
        oCmd = New OleDbCommand
        oCmd.CommandText = "select Version from MasterSettings"
        oReader = MyExecuteReader(oCmd)
        If oReader.Read Then
            vsVersionString = oReader.Item("Version")
        End If
        oReader.Close()
        If vsVersionString = "eTimeTrackLite 4.9" Then

            Select Case DBTypeCode

                Case "123"
                    ' Formula name and value are limited to 255 characters here, against 2000 in
                    ' the next branch and an unbounded memo value in the branch after that.
                    oCmd.CommandText = "CREATE TABLE PAYROLLFORMULAS (PAYROLLFORMULAID NUMBER(10,0) NOT NULL ENABLE, FORMULANAME Varchar(255), FORMULAVALUE Varchar(255), CONSTRAINT PAYROLLFORMULA_PK PRIMARY KEY (PAYROLLFORMULAID))"
                    MyExecuteNonQuery(oCmd)

                    ' Same MAX+1 key trigger pattern as EmployeeDepartments; on an empty table the
                    ' first formula gets id 1.
                    oCmd.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_PAYROLLFORMULAS"" BEFORE insert on ""PAYROLLFORMULAS"" for each row  WHEN (new.PAYROLLFORMULAID IS NULL) begin SELECT (SELECT NVL(MAX(PAYROLLFORMULAID),0)+1  FROM PAYROLLFORMULAS) INTO :new.PAYROLLFORMULAID FROM   dual; end;"
                    MyExecuteNonQuery(oCmd)
                    oCmd.CommandText = "ALTER TRIGGER  ""TGR_PAYROLLFORMULAS"" ENABLE"
                    MyExecuteNonQuery(oCmd)
                Case "789"
                    oCmd.CommandText = "CREATE TABLE PayrollFormulas ( PayrollFormulaId  Int identity(1,1), FormulaName NVarchar(2000), FormulaValue NVarchar(2000), CONSTRAINT PayrollFormula_PK PRIMARY KEY (PayrollFormulaId))"
                    MyExecuteNonQuery(oCmd)

                Case "319"
                    ' The Access key column is named PayrollFormulaId, as on the other databases.
                    ' Code that reads the key by name must match this.
                    oCmd.CommandText = "CREATE TABLE PayrollFormulas ( PayrollFormulaId   AUTOINCREMENT Not Null Primary key, FormulaName Text(255), FormulaValue memo )"
                    MyExecuteNonQuery(oCmd)


            End Select

            ' 5.0 is the last version written by this group of methods; none of them starts from
            ' it.
            oCmd.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 5.0'"
            MyExecuteNonQuery(oCmd)

        End If

    End Sub

#End Region
End Class
End Namespace
