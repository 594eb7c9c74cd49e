' Upgrades a database whose MasterSettings Version reads "eTimeTrackLite 4.4" to "eTimeTrackLite
' 4.5" by running schema statements through the class's command helpers. The one shared method
' reads the stored version and acts only on an exact match. On a match it picks one of three SQL
' dialect branches by DBTypeCode. Each branch creates ten payroll-related tables and widens the
' remark columns of five existing tables. A PayrollManagement permission row and the new version
' string are then written, and because the version write comes last, a database already reading
' 4.5 is left alone on later calls. One OleDbCommand object carries every statement in turn, with
' only its CommandText replaced between executions.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Net.NetworkInformation
Imports System.Drawing.Printing
Imports System.Web.Mail

Namespace Manage
Partial Public Class UserManagement
    Inherits DatabaseConnection

#Region "Manage Version"

    ''' <summary>
    ''' Shared and parameterless: the stored version string and DBTypeCode decide everything it
    ''' does. It returns no result, so a caller cannot tell from the call whether the upgrade ran or
    ''' was skipped; rereading MasterSettings.Version shows which. Statements are executed one by
    ''' one with no transaction opened here. An exception partway through leaves the tables already
    ''' created in place while the version still reads 4.4, and the next call then starts again from
    ''' the first statement.
    ''' </summary>
    Public Shared Sub UPdateVersion44to45()
        'Version 4.4 changes
        'Adding New Tables for Payroll Management
        '1 EmployeePayDetails(EmployeePayDetailid, EmployeeId, PaymentType, PanCardNumber, Bankname, Bankaccountnumber , ISCECode, PFNumber , ESICNumber, PFscheme)
        '2 LoanDetails (LoanId, EmployeeId, LoanDate, LoanAmount, LoanType, InterestRate, TotalAmount, Remarks) 
        '3 LoanRepayments(LoanRepaymentId, LoanId, RepaymentMonth, TotalAmount, RepaymentYear, IsAutoDeduct , Remarks)
        '4 PayslipDeductions(PayslipDeductionId , PayslipRecordId, DeductionType, Amount , Remarks )
        '5 PayslipEarnings(PayslipEarningId , PayslipRecordId, EarningType, Amount , Remarks )
        '6 PayslipRecords(PayslipRecordId , PayslipDate , EmployeeId, Basic, HRA, DA , Conveyance , TDS , ESIC , PF , PT , OTHours , OTPerHour , TotalOT , LOPPerDay , AbsentDays , LWOPDays , TotalLOP , IsFreezed, ESICEmployerContribution, PFEmployerContribution)
        '7 SalaryStructureDeductions(SalaryStructureDeductionId , SalaryStructureid, DeductionType, Amount , Remarks)
        '8 SalaryStructureEarnings(SalaryStructureEarningId , SalaryStructureid, EarningType, Amount , Remarks)
        '9 SalaryStructures(SalaryStructureid ,EffectiveDate , EmployeeId, Basic, HRA, DA , Conveyance , TDSApplicable , TDS , ESICApplicable , ESIC , ESICEmployerContribution , PFApplicable , PF , PFEmployerContribution  , PTApplicable , PT , OTApplicable, OTPerhour , LOPApplicable , LOP)
        '10 Reimbursements(ReimbursementId , EmployeeId , ReimbursementDate , ReimbursementReason , IsApproved, ReimbursementAmount , Remarks)

        'Datatype change in tables which stores existing datas 'Remark' column as following
        'AttendanceLogs(Remarks ,LeaveRemarks, SpecialoffRemark) from TEXT(255) to MEMO , 
        'Employees(Remarks) from TEXT(255) to MEMO , 
        'ExtraHourShift(Remarks) from TEXT(255) to MEMO , 
        'Leaveentries(Remarks) from TEXT(255) to MEMO , 
        'SpecialEntries(Remarks) from TEXT(255) to MEMO 

        setupDB()

        ' setupDB is called before any command exists, and every statement below goes through
        ' MyExecuteReader or MyExecuteNonQuery; this method never opens a connection of its own.
        Dim cmd1 As OleDbCommand
        Dim reader As OleDbDataReader
        ' Starts empty so that, when MasterSettings returns no row, the exact version comparison
        ' below fails and no upgrade step runs at all.
        Dim MasterVersion As String = ""

        ' This single command object is reused for the version query and for every DDL, insert and
        ' update statement that follows; only CommandText is reassigned each time.
        cmd1 = New OleDbCommand
        cmd1.CommandText = "select Version from MasterSettings"
        ' Only the first row returned is read. If MasterSettings holds several rows, the Version
        ' values of the others are never checked.
        reader = MyExecuteReader(cmd1)
        If reader.Read = True Then
            MasterVersion = reader.Item("Version")
        End If
        ' The reader is closed as soon as the single value has been copied out, before cmd1 is
        ' given new text and executed again for the schema changes.
        reader.Close()

        ' The whole upgrade is gated on an exact string match. A database already at
        ' "eTimeTrackLite 4.5", or one whose value differs even by a trailing space such as
        ' "eTimeTrackLite 4.4 ", skips every statement. This is what stops a second call from
        ' trying to recreate the tables.
        If MasterVersion = "eTimeTrackLite 4.4" Then

            ' DBTypeCode selects the SQL dialect, and there is no Case Else. An unrecognised code
            ' therefore runs no table or column statements, yet still reaches the permission
            ' insert and version update after End Select.
            Select Case DBTypeCode
                Case "123"
                    'Oracle

                    'Add Table and Trigger for 'EmployeePayDetails' Table
                    cmd1.CommandText = "CREATE TABLE EMPLOYEEPAYDETAILS(EMPLOYEEPAYDETAILID NUMBER(10,0) NOT NULL ENABLE, EMPLOYEEID NUMBER(10,0), PAYMENTTYPE VARCHAR2(255), PANCARDNUMBER VARCHAR2(255), BANKNAME VARCHAR2(255), BANKACCOUNTNUMBER VARCHAR2(255) , ISCECODE VARCHAR2(255), PFNUMBER VARCHAR2(255) , ESICNUMBER VARCHAR2(255), PFSCHEME VARCHAR2(255) , CONSTRAINT EMPLOYEEPAYDETAILS_PK PRIMARY KEY (EMPLOYEEPAYDETAILID))"
                    ' Each Oracle table is created before its trigger, because a trigger defined
                    ' ON a table requires that table to exist. Every primary key constraint
                    ' follows the pattern <TABLE>_PK.
                    MyExecuteNonQuery(cmd1)
                    ' Oracle gets no identity column here, so this BEFORE INSERT trigger fills the
                    ' key whenever an insert leaves it null. NVL turns the MAX of an empty table
                    ' into 0, giving 1 for the first row, and a table whose highest id is 7 gives
                    ' the next row 8. An insert that supplies its own id fails the WHEN condition
                    ' and keeps the id it supplied.
                    cmd1.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_EMPLOYEEPAYDETAILS"" BEFORE insert on ""EMPLOYEEPAYDETAILS"" for each row  WHEN (new.EMPLOYEEPAYDETAILID IS NULL) begin SELECT (SELECT NVL(MAX(EMPLOYEEPAYDETAILID),0)+1  FROM EMPLOYEEPAYDETAILS) INTO :new.EMPLOYEEPAYDETAILID FROM   dual; end;"
                    MyExecuteNonQuery(cmd1)
                    ' The trigger is set to ENABLE explicitly right after it is created. The same
                    ' create-table, create-trigger, enable sequence repeats for each of the ten
                    ' Oracle tables below.
                    cmd1.CommandText = "ALTER TRIGGER  ""TGR_EMPLOYEEPAYDETAILS"" ENABLE"
                    MyExecuteNonQuery(cmd1)

                    'Add Table and Trigger for 'LoanDetails' Table
                    cmd1.CommandText = "CREATE TABLE LOANDETAILS (LOANID NUMBER(10,0) NOT NULL ENABLE, EMPLOYEEID NUMBER(10,0), LOANDATE DATE, LOANAMOUNT VARCHAR2(255), LOANTYPE VARCHAR2(255), INTERESTRATE VARCHAR2(255) , TOTALAMOUNT VARCHAR2(255), REMARKS VARCHAR2(4000) , CONSTRAINT LOANDETAILS_PK PRIMARY KEY (LOANID))"
                    ' Money and rate columns such as LOANAMOUNT, INTERESTRATE and TOTALAMOUNT are
                    ' declared as VARCHAR2 text, as they are in the other two dialects. Code
                    ' reading them must therefore parse the strings before doing any arithmetic.
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_LOANDETAILS"" BEFORE insert on ""LOANDETAILS"" for each row  WHEN (new.LOANID IS NULL) begin SELECT (SELECT NVL(MAX(LOANID),0)+1  FROM LOANDETAILS) INTO :new.LOANID FROM   dual; end;"
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "ALTER TRIGGER  ""TGR_LOANDETAILS"" ENABLE"
                    MyExecuteNonQuery(cmd1)

                    'Add Table and Trigger for 'LoanRepayments' Table
                    cmd1.CommandText = "CREATE TABLE LOANREPAYMENTS(LOANREPAYMENTID NUMBER(10,0) NOT NULL ENABLE, LOANID NUMBER(10,0), REPAYMENTMONTH VARCHAR2(255), TOTALAMOUNT VARCHAR2(255), REPAYMENTYEAR VARCHAR2(255), ISAUTODEDUCT NUMBER(10,0) , REMARKS VARCHAR2(4000) , CONSTRAINT LOANREPAYMENTS_PK PRIMARY KEY (LOANREPAYMENTID))"
                    ' ISAUTODEDUCT is a NUMBER(10,0) flag here, while SQL Server declares it Int
                    ' and Access declares it BIT. Code reading it across databases should treat it
                    ' as a number rather than rely on a boolean column type.
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_LOANREPAYMENTS"" BEFORE insert on ""LOANREPAYMENTS"" for each row  WHEN (new.LOANREPAYMENTID IS NULL) begin SELECT (SELECT NVL(MAX(LOANREPAYMENTID),0)+1  FROM LOANREPAYMENTS) INTO :new.LOANREPAYMENTID FROM   dual; end;"
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "ALTER TRIGGER  ""TGR_LOANREPAYMENTS"" ENABLE"
                    MyExecuteNonQuery(cmd1)

                    'Add Table and Trigger for 'PayslipDeductions' Table
                    cmd1.CommandText = "CREATE TABLE PAYSLIPDEDUCTIONS(PAYSLIPDEDUCTIONID NUMBER(10,0) NOT NULL ENABLE, PAYSLIPRECORDID NUMBER(10,0), DEDUCTIONTYPE VARCHAR2(255), AMOUNT VARCHAR2(255) , REMARKS VARCHAR2(4000) , CONSTRAINT PAYSLIPDEDUCTIONS_PK PRIMARY KEY (PAYSLIPDEDUCTIONID))"
                    ' PAYSLIPRECORDID links each deduction to a PAYSLIPRECORDS row only by value.
                    ' No statement in this method declares a foreign key in any dialect, which is
                    ' also why these tables can be created before the table they refer to.
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_PAYSLIPDEDUCTIONS"" BEFORE insert on ""PAYSLIPDEDUCTIONS"" for each row  WHEN (new.PAYSLIPDEDUCTIONID IS NULL) begin SELECT (SELECT NVL(MAX(PAYSLIPDEDUCTIONID),0)+1  FROM PAYSLIPDEDUCTIONS) INTO :new.PAYSLIPDEDUCTIONID FROM   dual; end;"
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "ALTER TRIGGER  ""TGR_PAYSLIPDEDUCTIONS"" ENABLE"
                    MyExecuteNonQuery(cmd1)

                    'Add Table and Trigger for 'PayslipEarnings' Table
                    cmd1.CommandText = "CREATE TABLE PAYSLIPEARNINGS(PAYSLIPEARNINGID NUMBER(10,0) NOT NULL ENABLE, PAYSLIPRECORDID NUMBER(10,0), EARNINGTYPE VARCHAR2(255), AMOUNT VARCHAR2(255) , REMARKS VARCHAR2(4000) , CONSTRAINT PAYSLIPEARNINGS_PK PRIMARY KEY (PAYSLIPEARNINGID))"
                    ' Earnings mirror the deductions table above column for column, with
                    ' EARNINGTYPE in place of DEDUCTIONTYPE, and use the same trigger scheme.
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_PAYSLIPEARNINGS"" BEFORE insert on ""PAYSLIPEARNINGS"" for each row  WHEN (new.PAYSLIPEARNINGID IS NULL) begin SELECT (SELECT NVL(MAX(PAYSLIPEARNINGID),0)+1  FROM PAYSLIPEARNINGS) INTO :new.PAYSLIPEARNINGID FROM   dual; end;"
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "ALTER TRIGGER  ""TGR_PAYSLIPEARNINGS"" ENABLE"
                    MyExecuteNonQuery(cmd1)

                    'Add Table and Trigger for 'PayslipRecords' Table
                    cmd1.CommandText = "CREATE TABLE PAYSLIPRECORDS(PAYSLIPRECORDID  NUMBER(10,0) NOT NULL ENABLE, PAYSLIPDATE DATE , EMPLOYEEID  NUMBER(10,0), BASIC VARCHAR2(255) ,HRA VARCHAR2(255), DA VARCHAR2(255) , CONVEYANCE VARCHAR2(255) , TDS VARCHAR2(255) , ESIC VARCHAR2(255) , PF VARCHAR2(4000) , PT VARCHAR2(255) , OTHOURS VARCHAR2(255) , OTPERHOUR VARCHAR2(255) , TOTALOT VARCHAR2(255) , LOPPERDAY VARCHAR2(255) , ABSENTDAYS VARCHAR2(255) , LWOPDAYS VARCHAR2(255) , TOTALLOP VARCHAR2(255) , ISFREEZED NUMBER(10,0),ESICEMPLOYERCONTRIBUTION VARCHAR2(255),PFEMPLOYERCONTRIBUTION VARCHAR2(255),  CONSTRAINT PAYSLIPRECORDS_PK PRIMARY KEY (PAYSLIPRECORDID))"
                    ' Its key is the PAYSLIPRECORDID value that the two payslip detail tables
                    ' above carry. ISFREEZED is a NUMBER flag, and the two employer contribution
                    ' columns come last in the column list in every dialect.
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_PAYSLIPRECORDS"" BEFORE insert on ""PAYSLIPRECORDS"" for each row  WHEN (new.PAYSLIPRECORDID IS NULL) begin SELECT (SELECT NVL(MAX(PAYSLIPRECORDID),0)+1  FROM PAYSLIPRECORDS) INTO :new.PAYSLIPRECORDID FROM   dual; end;"
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "ALTER TRIGGER  ""TGR_PAYSLIPRECORDS"" ENABLE"
                    MyExecuteNonQuery(cmd1)

                    'Add Table and Trigger for 'SalaryStructureDeductions' Table
                    cmd1.CommandText = "CREATE TABLE SALARYSTRUCTUREDEDUCTIONS(SALARYSTRUCTUREDEDUCTIONID NUMBER(10,0) NOT NULL ENABLE, SALARYSTRUCTUREID NUMBER(10,0), DEDUCTIONTYPE VARCHAR2(255), AMOUNT VARCHAR2(255) , REMARKS VARCHAR2(4000) , CONSTRAINT SALARYSTRUCTUREDEDUCTIONS_PK PRIMARY KEY (SALARYSTRUCTUREDEDUCTIONID))"
                    ' SALARYSTRUCTUREID refers to SALARYSTRUCTURES, which is created further down.
                    ' Because no foreign key is declared, this order still succeeds.
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_SALARYSTRUCTUREDEDUCTIONS"" BEFORE insert on ""SALARYSTRUCTUREDEDUCTIONS"" for each row  WHEN (new.SALARYSTRUCTUREDEDUCTIONID IS NULL) begin SELECT (SELECT NVL(MAX(SALARYSTRUCTUREDEDUCTIONID),0)+1  FROM SALARYSTRUCTUREDEDUCTIONS) INTO :new.SALARYSTRUCTUREDEDUCTIONID FROM   dual; end;"
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "ALTER TRIGGER  ""TGR_SALARYSTRUCTUREDEDUCTIONS"" ENABLE"
                    MyExecuteNonQuery(cmd1)

                    'Add Table and Trigger for 'SalaryStructureEarnings' Table
                    cmd1.CommandText = "CREATE TABLE SALARYSTRUCTUREEARNINGS(SALARYSTRUCTUREEARNINGID NUMBER(10,0) NOT NULL ENABLE, SALARYSTRUCTUREID NUMBER(10,0), EARNINGTYPE VARCHAR2(255), AMOUNT VARCHAR2(255) , REMARKS VARCHAR2(4000) , CONSTRAINT SALARYSTRUCTUREEARNINGS_PK PRIMARY KEY (SALARYSTRUCTUREEARNINGID))"
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_SALARYSTRUCTUREEARNINGS"" BEFORE insert on ""SALARYSTRUCTUREEARNINGS"" for each row  WHEN (new.SALARYSTRUCTUREEARNINGID IS NULL) begin SELECT (SELECT NVL(MAX(SALARYSTRUCTUREEARNINGID),0)+1  FROM SALARYSTRUCTUREEARNINGS) INTO :new.SALARYSTRUCTUREEARNINGID FROM   dual; end;"
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "ALTER TRIGGER  ""TGR_SALARYSTRUCTUREEARNINGS"" ENABLE"
                    MyExecuteNonQuery(cmd1)

                    'Add Table and Trigger for 'SalaryStructures' Table
                    cmd1.CommandText = "CREATE TABLE SALARYSTRUCTURES(SALARYSTRUCTUREID  NUMBER(10,0) NOT NULL ENABLE, EFFECTIVEDATE DATE , EMPLOYEEID  NUMBER(10,0), BASIC VARCHAR2(255) ,HRA VARCHAR2(255) , DA VARCHAR2(255) , CONVEYANCE VARCHAR2(255) , TDSAPPLICABLE NUMBER(10,0), TDS VARCHAR2(255) , ESICAPPLICABLE NUMBER(10,0),ESIC VARCHAR2(255) , ESICEMPLOYERCONTRIBUTION VARCHAR2(255) , PFAPPLICABLE NUMBER(10,0) , PF VARCHAR2(255) , PFEMPLOYERCONTRIBUTION  VARCHAR2(255) , PTAPPLICABLE NUMBER(10,0) , PT VARCHAR2(255) , OTAPPLICABLE NUMBER(10,0), OTPERHOUR VARCHAR2(255) , LOPAPPLICABLE NUMBER(10,0) , LOP VARCHAR2(255) , CONSTRAINT SALARYSTRUCTURES_PK PRIMARY KEY (SALARYSTRUCTUREID))"
                    ' Six components, TDS, ESIC, PF, PT, OT and LOP, each sit beside a NUMBER
                    ' ...APPLICABLE flag, whereas BASIC, HRA, DA and CONVEYANCE have none.
                    ' EFFECTIVEDATE is the only DATE column in this table.
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_SALARYSTRUCTURES"" BEFORE insert on ""SALARYSTRUCTURES"" for each row  WHEN (new.SALARYSTRUCTUREID IS NULL) begin SELECT (SELECT NVL(MAX(SALARYSTRUCTUREID),0)+1  FROM SALARYSTRUCTURES) INTO :new.SALARYSTRUCTUREID FROM   dual; end;"
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "ALTER TRIGGER  ""TGR_SALARYSTRUCTURES"" ENABLE"
                    MyExecuteNonQuery(cmd1)

                    'Add Table and Trigger for 'Reimbursements' Table
                    cmd1.CommandText = "CREATE TABLE REIMBURSEMENTS (REIMBURSEMENTID NUMBER(10,0) NOT NULL ENABLE, EMPLOYEEID   NUMBER(10,0), REIMBURSEMENTDATE DATE , REIMBURSEMENTREASON VARCHAR2(255) , ISAPPROVED NUMBER(10,0), REIMBURSEMENTAMOUNT VARCHAR2(255) , REMARKS VARCHAR2(4000) , CONSTRAINT REIMBURSEMENTS_PK PRIMARY KEY (REIMBURSEMENTID))"
                    ' REIMBURSEMENTS is the tenth and last new Oracle table; its key is filled by
                    ' the same NVL(MAX)+1 trigger pattern, and ISAPPROVED is a NUMBER flag.
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "CREATE OR REPLACE TRIGGER  ""TGR_REIMBURSEMENTS"" BEFORE insert on ""REIMBURSEMENTS"" for each row  WHEN (new.REIMBURSEMENTID IS NULL) begin SELECT (SELECT NVL(MAX(REIMBURSEMENTID),0)+1  FROM REIMBURSEMENTS) INTO :new.REIMBURSEMENTID FROM   dual; end;"
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "ALTER TRIGGER  ""TGR_REIMBURSEMENTS"" ENABLE"
                    MyExecuteNonQuery(cmd1)

                    '---Changing Datatypes
                    'AttendanceLogs(Remarks ,LeaveRemarks, SpecialoffRemark) from TEXT(255) to MEMO , 
                    cmd1.CommandText = "ALTER TABLE ATTENDANCELOGS MODIFY LEAVEREMARKS VARCHAR2(4000)"
                    ' MODIFY widens each existing remark column in place to VARCHAR2(4000), the
                    ' same width as the REMARKS columns of the new tables. Oracle allows the
                    ' length of a populated VARCHAR2 column to be increased, so stored text is
                    ' kept.
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "ALTER TABLE ATTENDANCELOGS MODIFY REMARKS VARCHAR2(4000)"
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "ALTER TABLE ATTENDANCELOGS MODIFY SPECIALOFFREMARK VARCHAR2(4000)"
                    MyExecuteNonQuery(cmd1)

                    'Employees(Remarks) from TEXT(255) to MEMO
                    cmd1.CommandText = "ALTER TABLE EMPLOYEES MODIFY REMARKS VARCHAR2(4000)"
                    ' Each column is altered in its own statement, so if one ALTER fails, the
                    ' columns listed before it have already been widened while the later ones have
                    ' not.
                    MyExecuteNonQuery(cmd1)

                    'ExtraHourShift(Remarks) from TEXT(255) to MEMO , 
                    cmd1.CommandText = "ALTER TABLE EXTRAHOURSHIFT MODIFY REMARKS VARCHAR2(4000)"
                    MyExecuteNonQuery(cmd1)

                    'Leaveentries(Remarks) from TEXT(255) to MEMO , 
                    cmd1.CommandText = "ALTER TABLE LEAVEENTRIES MODIFY REMARKS VARCHAR2(4000)"
                    MyExecuteNonQuery(cmd1)

                    'SpecialEntries(Remarks) from TEXT(255) to MEMO 
                    cmd1.CommandText = "ALTER TABLE SPECIALENTRIES MODIFY REMARKS VARCHAR2(4000)"
                    MyExecuteNonQuery(cmd1)

                ' This branch builds the same ten tables with the same column names as the Oracle
                ' branch, using Nvarchar for text, Datetime for dates and Int for keys and flags.
                Case "789"
                    'SQLSERVER

                    'Add Table EmployeePayDetails
                    cmd1.CommandText = "Create Table EmployeePayDetails(EmployeePayDetailid Int identity(1,1), EmployeeId Int, PaymentType Nvarchar(255), PanCardNumber Nvarchar(255), Bankname Nvarchar(255), Bankaccountnumber Nvarchar(255) , ISCECode Nvarchar(255), PFNumber Nvarchar(255) , ESICNumber Nvarchar(255), PFscheme Nvarchar(255) , Constraint EmployeePayDetails_Pk Primary Key (EmployeePayDetailid))"
                    ' No triggers are needed here, because identity(1,1) numbers each key from 1
                    ' upward in steps of 1. Each table therefore takes a single CREATE TABLE
                    ' statement.
                    MyExecuteNonQuery(cmd1)

                    'Add Table LoanDetails
                    cmd1.CommandText = "Create Table LoanDetails (LoanId Int identity(1,1), EmployeeId Int, LoanDate Datetime, LoanAmount Nvarchar(255), LoanType Nvarchar(255), InterestRate Nvarchar(255) , TotalAmount Nvarchar(255), Remarks Nvarchar(4000) , Constraint LoanDetails_Pk Primary Key (LoanId))"
                    MyExecuteNonQuery(cmd1)

                    'Add Table LoanRepayments
                    cmd1.CommandText = "Create Table LoanRepayments(LoanRepaymentId Int identity(1,1), LoanId Int, RepaymentMonth Nvarchar(255), TotalAmount Nvarchar(255), RepaymentYear Nvarchar(255), IsAutoDeduct Int , Remarks Nvarchar(4000) , Constraint LoanRepayments_Pk Primary Key (LoanRepaymentId))"
                    MyExecuteNonQuery(cmd1)

                    'Add Table PayslipDeductions
                    cmd1.CommandText = "Create Table PayslipDeductions(PayslipDeductionId Int identity(1,1) , PayslipRecordId Int, DeductionType Nvarchar(255), Amount Nvarchar(255) , Remarks Nvarchar(4000) , Constraint PayslipDeductions_Pk Primary Key (PayslipDeductionId))"
                    MyExecuteNonQuery(cmd1)

                    'Add Table PayslipEarnings
                    cmd1.CommandText = "Create Table PayslipEarnings(PayslipEarningId Int identity(1,1) , PayslipRecordId Int, EarningType Nvarchar (255), Amount Nvarchar (255) , Remarks Nvarchar (4000) , Constraint PayslipEarnings_Pk Primary Key (PayslipEarningId))"
                    MyExecuteNonQuery(cmd1)

                    'Add Table PayslipRecords
                    cmd1.CommandText = "Create Table PayslipRecords(PayslipRecordId  Int identity(1,1), PayslipDate Datetime , EmployeeId  Int , Basic Nvarchar (255) , HRA Nvarchar (255) , DA Nvarchar (255) , Conveyance Nvarchar (255) , TDS Nvarchar (255) , ESIC Nvarchar (255) , PF Nvarchar (255) , PT Nvarchar (255) , OTHours Nvarchar (255) , OTPerHour Nvarchar (255) , TotalOT Nvarchar (255) , LOPPerDay Nvarchar (255) , AbsentDays Nvarchar (255) , LWOPDays Nvarchar (255) , TotalLOP Nvarchar (255) , IsFreezed int,ESICEmployerContribution Nvarchar (255) ,PFEmployerContribution Nvarchar (255), Constraint PayslipRecords_Pk Primary Key (PayslipRecordId))"
                    ' IsFreezed is an Int flag here, and the employer contribution columns again
                    ' follow it at the end of the list, matching the Oracle and Access layouts.
                    MyExecuteNonQuery(cmd1)

                    'Add Table SalaryStructureDeductions
                    cmd1.CommandText = "Create Table SalaryStructureDeductions(SalaryStructureDeductionId Int identity(1,1), SalaryStructureId Int, DeductionType Nvarchar(255), Amount Nvarchar(255) , Remarks Nvarchar(4000) , Constraint SalaryStructureDeductions_Pk Primary Key (SalaryStructureDeductionId))"
                    MyExecuteNonQuery(cmd1)

                    'Add Table SalaryStructureEarnings
                    cmd1.CommandText = "Create Table SalaryStructureEarnings(SalaryStructureEarningId Int identity(1,1), SalaryStructureId Int, EarningType Nvarchar(255), Amount Nvarchar(255) , Remarks Nvarchar(4000) , Constraint SalaryStructureEarnings_Pk Primary Key (SalaryStructureEarningId))"
                    MyExecuteNonQuery(cmd1)

                    'Add Table SalaryStructures
                    cmd1.CommandText = "Create Table SalaryStructures(SalaryStructureid  Int identity(1,1), EffectiveDate Datetime , EmployeeId  Int, Basic Nvarchar(255) , HRA Nvarchar(255) ,DA Nvarchar(255) , Conveyance Nvarchar(255) , TDSApplicable Int, TDS Nvarchar(255) , ESICApplicable Int, ESIC Nvarchar(255) , ESICEmployerContribution Nvarchar(255) , PFApplicable Int , PF Nvarchar(255) , PFEmployerContribution  Nvarchar(255) , PTApplicable Int , PT Nvarchar(255) , OTApplicable Int, OTPerhour Nvarchar(255) , LOPApplicable Int , LOP Nvarchar(255) , Constraint SalaryStructures_Pk Primary Key (SalaryStructureId))"
                    ' The six ...Applicable flags are Int here; the matching Access table declares
                    ' them as BIT.
                    MyExecuteNonQuery(cmd1)

                    'Add Table Reimbursements
                    cmd1.CommandText = "Create Table Reimbursements (ReimbursementId Int identity(1,1), EmployeeId   Int, ReimbursementDate Datetime , ReimbursementReason Nvarchar(255) , IsApproved Int, ReimbursementAmount Nvarchar(255) , Remarks Nvarchar(4000) , Constraint Reimbursements_Pk Primary Key (ReimbursementId))"
                    MyExecuteNonQuery(cmd1)

                    '----Changing Datatypes
                    'AttendanceLogs(Remarks ,LeaveRemarks, SpecialoffRemark) from TEXT(255) to MEMO , 
                    cmd1.CommandText = "ALTER TABLE AttendanceLogs ALTER COLUMN LeaveRemarks nVARCHAR(4000)"
                    ' ALTER COLUMN widens each remark column to nVARCHAR(4000), the same width as
                    ' Remarks in the new tables. 4000 is the largest explicit length SQL Server
                    ' accepts for nvarchar.
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "ALTER TABLE AttendanceLogs ALTER COLUMN Remarks nVARCHAR(4000)"
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "ALTER TABLE AttendanceLogs ALTER COLUMN SpecialoffRemark nVARCHAR(4000)"
                    MyExecuteNonQuery(cmd1)

                    'Employees(Remarks) from TEXT(255) to MEMO
                    cmd1.CommandText = "ALTER TABLE Employees ALTER COLUMN Remarks nVARCHAR(4000)"
                    MyExecuteNonQuery(cmd1)

                    'ExtraHourShift(Remarks) from TEXT(255) to MEMO , 
                    cmd1.CommandText = "ALTER TABLE ExtraHourShift ALTER COLUMN Remarks nVARCHAR(4000)"
                    MyExecuteNonQuery(cmd1)

                    'Leaveentries(Remarks) from TEXT(255) to MEMO , 
                    cmd1.CommandText = "ALTER TABLE Leaveentries ALTER COLUMN Remarks nVARCHAR(4000)"
                    MyExecuteNonQuery(cmd1)

                    'SpecialEntries(Remarks) from TEXT(255) to MEMO 
                    cmd1.CommandText = "ALTER TABLE SpecialEntries ALTER COLUMN Remarks nVARCHAR(4000)"
                    MyExecuteNonQuery(cmd1)

                ' Access creates the tables in a different order, with PayslipRecords and its two
                ' detail tables last. No foreign keys are declared, so the order implies no
                ' dependency.
                Case "319"
                    'Access

                    'Add Table EmployeePayDetails
                    cmd1.CommandText = "Create Table EmployeePayDetails(EmployeePayDetailId  AUTOINCREMENT Not Null Primary key, EmployeeId Number, PaymentType Text(255), PanCardNumber Text(255), Bankname Text(255), Bankaccountnumber Text(255) , ISCECode Text(255), PFNumber Text(255) , ESICNumber Text(255), PFscheme Text(255) )"
                    ' AUTOINCREMENT together with Primary key takes the place of both the identity
                    ' column and the named constraint used by the other dialects. No constraint
                    ' name is supplied here.
                    MyExecuteNonQuery(cmd1)

                    'Add Table LoanDetails
                    cmd1.CommandText = "Create Table LoanDetails (LoanId  AUTOINCREMENT Not Null Primary key, EmployeeId Number, LoanDate Datetime, LoanAmount Text(255), LoanType Text(255), InterestRate Text(255) , TotalAmount Text(255), Remarks Memo)"
                    ' Remarks is declared as Memo, the Access long-text type, rather than a fixed
                    ' 4000-character column.
                    MyExecuteNonQuery(cmd1)

                    'Add Table LoanRepayments
                    cmd1.CommandText = "Create Table LoanRepayments(LoanRepaymentId  AUTOINCREMENT Not Null Primary key, LoanId Number, RepaymentMonth Text(255), TotalAmount Text(255), RepaymentYear Text(255), IsAutoDeduct BIT, Remarks memo)"
                    ' In Access DDL, BIT creates a Yes/No field, so IsAutoDeduct and the other
                    ' flag columns in this branch hold boolean values rather than the integers
                    ' used by Oracle and SQL Server.
                    MyExecuteNonQuery(cmd1)

                    'Add Table SalaryStructureDeductions
                    cmd1.CommandText = "Create Table SalaryStructureDeductions(SalaryStructureDeductionId  AUTOINCREMENT Not Null Primary key, SalaryStructureid Number, DeductionType Text(255), Amount Text(255) , Remarks memo )"
                    MyExecuteNonQuery(cmd1)

                    'Add Table SalaryStructureEarnings
                    cmd1.CommandText = "Create Table SalaryStructureEarnings(SalaryStructureEarningId  AUTOINCREMENT Not Null Primary key, SalaryStructureid Number, EarningType Text(255), Amount Text(255) , Remarks memo)"
                    MyExecuteNonQuery(cmd1)

                    'Add Table SalaryStructures
                    cmd1.CommandText = "Create Table SalaryStructures(SalaryStructureid   AUTOINCREMENT Not Null Primary key, EffectiveDate Datetime , EmployeeId  Number, Basic Text(255) , HRA Text(255) ,DA Text(255) , Conveyance Text(255) , TDSApplicable BIT, TDS Text(255) , ESICApplicable Bit , ESIC Text(255) , ESICEmployerContribution Text(255) ,PFApplicable Bit, PF Text(255) , PFEmployerContribution  Text(255) , PTApplicable BIT, PT Text(255) , OTApplicable BIT, OTPerhour Text(255) , LOPApplicable BIT, LOP Text(255))"
                    ' The six ...Applicable columns are BIT (written as both BIT and Bit, which
                    ' Access treats alike), while every amount stays Text(255).
                    MyExecuteNonQuery(cmd1)

                    'Add Table Reimbursements
                    cmd1.CommandText = "Create Table Reimbursements (ReimbursementId  AUTOINCREMENT Not Null Primary key, EmployeeId   Number, ReimbursementDate Datetime , ReimbursementReason Text(255) , IsApproved BIT, ReimbursementAmount Text(255) , Remarks memo)"
                    MyExecuteNonQuery(cmd1)

                    'Add Table PayslipRecords
                    cmd1.CommandText = "Create Table PayslipRecords(PayslipRecordId   AUTOINCREMENT Not Null Primary key, PayslipDate Datetime , EmployeeId  Number , Basic Text (255) , HRA Text (255) , DA Text (255) , Conveyance Text (255) , TDS Text (255) , ESIC Text (255) , PF Text (255) , PT Text (255) , OTHours Text (255) , OTPerHour Text (255) , TotalOT Text (255) , LOPPerDay Text (255) , AbsentDays Text (255) , LWOPDays Text (255) , TotalLOP Text (255) , IsFreezed Bit, ESICEmployerContribution Text(255) , PFEmployerContribution  Text(255))"
                    ' PayslipRecords is created only after the tables whose rows point at it in
                    ' the other branches. With no foreign keys, creating it before its detail
                    ' tables is not required.
                    MyExecuteNonQuery(cmd1)

                    'Add Table PayslipDeductions
                    cmd1.CommandText = "Create Table PayslipDeductions(PayslipDeductionId  AUTOINCREMENT Not Null Primary key, PayslipRecordId Number, DeductionType Text(255), Amount Text (255) , Remarks memo)"
                    MyExecuteNonQuery(cmd1)

                    'Add Table PayslipEarnings
                    cmd1.CommandText = "Create Table PayslipEarnings(PayslipEarningId  AUTOINCREMENT Not Null Primary key, PayslipRecordId Number,EarningType Text (255), Amount Text (255) , Remarks memo)"
                    MyExecuteNonQuery(cmd1)

                    '----Changing Datatypes
                    'AttendanceLogs(Remarks ,LeaveRemarks, SpecialoffRemark) from TEXT(255) to MEMO , 
                    cmd1.CommandText = "ALTER TABLE AttendanceLogs ALTER COLUMN LeaveRemarks memo"
                    ' Converting a Text(255) column to Memo keeps its existing values, because
                    ' Memo accepts longer text than the original column.
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "ALTER TABLE AttendanceLogs ALTER COLUMN Remarks memo"
                    MyExecuteNonQuery(cmd1)
                    cmd1.CommandText = "ALTER TABLE AttendanceLogs ALTER COLUMN SpecialoffRemark memo"
                    MyExecuteNonQuery(cmd1)

                    'Employees(Remarks) from TEXT(255) to MEMO , 
                    cmd1.CommandText = "ALTER TABLE Employees ALTER COLUMN Remarks memo"
                    MyExecuteNonQuery(cmd1)

                    'ExtraHourShift(Remarks) from TEXT(255) to MEMO , 
                    cmd1.CommandText = "ALTER TABLE ExtraHourShift ALTER COLUMN Remarks memo"
                    MyExecuteNonQuery(cmd1)

                    'Leaveentries(Remarks) from TEXT(255) to MEMO , 
                    cmd1.CommandText = "ALTER TABLE Leaveentries ALTER COLUMN Remarks memo"
                    MyExecuteNonQuery(cmd1)

                    'SpecialEntries(Remarks) from TEXT(255) to MEMO 
                    cmd1.CommandText = "ALTER TABLE SpecialEntries ALTER COLUMN Remarks memo"
                    ' After this last column change, control leaves the Select and runs the two
                    ' statements that are shared by all dialects.
                    MyExecuteNonQuery(cmd1)

            End Select

            ' The permission insert runs once the version check has matched, whichever dialect
            ' branch ran. The id is supplied explicitly as 87 alongside the name
            ' 'PayrollManagement', so the insert does not depend on Permissions generating its own
            ' keys.
            cmd1.CommandText = "insert into Permissions(PermissionId,Permission) values(87,'PayrollManagement')"
            MyExecuteNonQuery(cmd1)

            ' The version is written last, so the exact 4.4 check above stops any later call from
            ' repeating the upgrade. The UPDATE has no WHERE clause, so every MasterSettings row
            ' is set to 4.5, including any row the single-row read above did not look at.
            cmd1.CommandText = "Update  MasterSettings set Version='eTimeTrackLite 4.5'"
            MyExecuteNonQuery(cmd1)

        End If

    End Sub
#End Region

End Class
End Namespace
