Option Strict Off
Option Explicit On

<System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.ComponentModel.ToolboxItem(true),  _
 System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 System.Xml.Serialization.XmlRootAttribute("AttendanceDetails"),  _
 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class AttendanceDetails
    Inherits Global.System.Data.DataSet
    
    Private tableAttendanceLog As AttendanceLogDataTable
    
    Private tableReportDetails As ReportDetailsDataTable
    
    Private tableEmployeeAttendance As EmployeeAttendanceDataTable
    
    Private tableDates As DatesDataTable
    
    Private tableLogRecords As LogRecordsDataTable
    
    Private tableEmployeeDetails As EmployeeDetailsDataTable
    
    Private tableLeaveSummary As LeaveSummaryDataTable
    
    Private tableMemoDetails As MemoDetailsDataTable
    
    Private tableCanteenRecords As CanteenRecordsDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("AttendanceLog")) Is Nothing) Then
                MyBase.Tables.Add(New AttendanceLogDataTable(ds.Tables("AttendanceLog")))
            End If
            If (Not (ds.Tables("ReportDetails")) Is Nothing) Then
                MyBase.Tables.Add(New ReportDetailsDataTable(ds.Tables("ReportDetails")))
            End If
            If (Not (ds.Tables("EmployeeAttendance")) Is Nothing) Then
                MyBase.Tables.Add(New EmployeeAttendanceDataTable(ds.Tables("EmployeeAttendance")))
            End If
            If (Not (ds.Tables("Dates")) Is Nothing) Then
                MyBase.Tables.Add(New DatesDataTable(ds.Tables("Dates")))
            End If
            If (Not (ds.Tables("LogRecords")) Is Nothing) Then
                MyBase.Tables.Add(New LogRecordsDataTable(ds.Tables("LogRecords")))
            End If
            If (Not (ds.Tables("EmployeeDetails")) Is Nothing) Then
                MyBase.Tables.Add(New EmployeeDetailsDataTable(ds.Tables("EmployeeDetails")))
            End If
            If (Not (ds.Tables("LeaveSummary")) Is Nothing) Then
                MyBase.Tables.Add(New LeaveSummaryDataTable(ds.Tables("LeaveSummary")))
            End If
            If (Not (ds.Tables("MemoDetails")) Is Nothing) Then
                MyBase.Tables.Add(New MemoDetailsDataTable(ds.Tables("MemoDetails")))
            End If
            If (Not (ds.Tables("CanteenRecords")) Is Nothing) Then
                MyBase.Tables.Add(New CanteenRecordsDataTable(ds.Tables("CanteenRecords")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AttendanceLog() As AttendanceLogDataTable
        Get
            Return Me.tableAttendanceLog
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ReportDetails() As ReportDetailsDataTable
        Get
            Return Me.tableReportDetails
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property EmployeeAttendance() As EmployeeAttendanceDataTable
        Get
            Return Me.tableEmployeeAttendance
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Dates() As DatesDataTable
        Get
            Return Me.tableDates
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LogRecords() As LogRecordsDataTable
        Get
            Return Me.tableLogRecords
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property EmployeeDetails() As EmployeeDetailsDataTable
        Get
            Return Me.tableEmployeeDetails
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LeaveSummary() As LeaveSummaryDataTable
        Get
            Return Me.tableLeaveSummary
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MemoDetails() As MemoDetailsDataTable
        Get
            Return Me.tableMemoDetails
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CanteenRecords() As CanteenRecordsDataTable
        Get
            Return Me.tableCanteenRecords
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As AttendanceDetails = CType(MyBase.Clone,AttendanceDetails)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("AttendanceLog")) Is Nothing) Then
                MyBase.Tables.Add(New AttendanceLogDataTable(ds.Tables("AttendanceLog")))
            End If
            If (Not (ds.Tables("ReportDetails")) Is Nothing) Then
                MyBase.Tables.Add(New ReportDetailsDataTable(ds.Tables("ReportDetails")))
            End If
            If (Not (ds.Tables("EmployeeAttendance")) Is Nothing) Then
                MyBase.Tables.Add(New EmployeeAttendanceDataTable(ds.Tables("EmployeeAttendance")))
            End If
            If (Not (ds.Tables("Dates")) Is Nothing) Then
                MyBase.Tables.Add(New DatesDataTable(ds.Tables("Dates")))
            End If
            If (Not (ds.Tables("LogRecords")) Is Nothing) Then
                MyBase.Tables.Add(New LogRecordsDataTable(ds.Tables("LogRecords")))
            End If
            If (Not (ds.Tables("EmployeeDetails")) Is Nothing) Then
                MyBase.Tables.Add(New EmployeeDetailsDataTable(ds.Tables("EmployeeDetails")))
            End If
            If (Not (ds.Tables("LeaveSummary")) Is Nothing) Then
                MyBase.Tables.Add(New LeaveSummaryDataTable(ds.Tables("LeaveSummary")))
            End If
            If (Not (ds.Tables("MemoDetails")) Is Nothing) Then
                MyBase.Tables.Add(New MemoDetailsDataTable(ds.Tables("MemoDetails")))
            End If
            If (Not (ds.Tables("CanteenRecords")) Is Nothing) Then
                MyBase.Tables.Add(New CanteenRecordsDataTable(ds.Tables("CanteenRecords")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Sub InitVars(ByVal initTable As Boolean)
        Me.tableAttendanceLog = CType(MyBase.Tables("AttendanceLog"),AttendanceLogDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAttendanceLog) Is Nothing) Then
                Me.tableAttendanceLog.InitVars
            End If
        End If
        Me.tableReportDetails = CType(MyBase.Tables("ReportDetails"),ReportDetailsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableReportDetails) Is Nothing) Then
                Me.tableReportDetails.InitVars
            End If
        End If
        Me.tableEmployeeAttendance = CType(MyBase.Tables("EmployeeAttendance"),EmployeeAttendanceDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEmployeeAttendance) Is Nothing) Then
                Me.tableEmployeeAttendance.InitVars
            End If
        End If
        Me.tableDates = CType(MyBase.Tables("Dates"),DatesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDates) Is Nothing) Then
                Me.tableDates.InitVars
            End If
        End If
        Me.tableLogRecords = CType(MyBase.Tables("LogRecords"),LogRecordsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLogRecords) Is Nothing) Then
                Me.tableLogRecords.InitVars
            End If
        End If
        Me.tableEmployeeDetails = CType(MyBase.Tables("EmployeeDetails"),EmployeeDetailsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEmployeeDetails) Is Nothing) Then
                Me.tableEmployeeDetails.InitVars
            End If
        End If
        Me.tableLeaveSummary = CType(MyBase.Tables("LeaveSummary"),LeaveSummaryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLeaveSummary) Is Nothing) Then
                Me.tableLeaveSummary.InitVars
            End If
        End If
        Me.tableMemoDetails = CType(MyBase.Tables("MemoDetails"),MemoDetailsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMemoDetails) Is Nothing) Then
                Me.tableMemoDetails.InitVars
            End If
        End If
        Me.tableCanteenRecords = CType(MyBase.Tables("CanteenRecords"),CanteenRecordsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCanteenRecords) Is Nothing) Then
                Me.tableCanteenRecords.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "AttendanceDetails"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/AttendanceDetails.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableAttendanceLog = New AttendanceLogDataTable()
        MyBase.Tables.Add(Me.tableAttendanceLog)
        Me.tableReportDetails = New ReportDetailsDataTable()
        MyBase.Tables.Add(Me.tableReportDetails)
        Me.tableEmployeeAttendance = New EmployeeAttendanceDataTable()
        MyBase.Tables.Add(Me.tableEmployeeAttendance)
        Me.tableDates = New DatesDataTable()
        MyBase.Tables.Add(Me.tableDates)
        Me.tableLogRecords = New LogRecordsDataTable()
        MyBase.Tables.Add(Me.tableLogRecords)
        Me.tableEmployeeDetails = New EmployeeDetailsDataTable()
        MyBase.Tables.Add(Me.tableEmployeeDetails)
        Me.tableLeaveSummary = New LeaveSummaryDataTable()
        MyBase.Tables.Add(Me.tableLeaveSummary)
        Me.tableMemoDetails = New MemoDetailsDataTable()
        MyBase.Tables.Add(Me.tableMemoDetails)
        Me.tableCanteenRecords = New CanteenRecordsDataTable()
        MyBase.Tables.Add(Me.tableCanteenRecords)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAttendanceLog() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeReportDetails() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeEmployeeAttendance() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDates() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLogRecords() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeEmployeeDetails() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLeaveSummary() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeMemoDetails() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCanteenRecords() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As AttendanceDetails = New AttendanceDetails()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class AttendanceLogDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnEmployeeCode As Global.System.Data.DataColumn
        
        Private columnEmployeeName As Global.System.Data.DataColumn
        
        Private columnEmployementType As Global.System.Data.DataColumn
        
        Private columnDepartment As Global.System.Data.DataColumn
        
        Private columnCategory As Global.System.Data.DataColumn
        
        Private columnCompany As Global.System.Data.DataColumn
        
        Private columnAttendanceDate As Global.System.Data.DataColumn
        
        Private columnShiftDuration As Global.System.Data.DataColumn
        
        Private columnShiftName As Global.System.Data.DataColumn
        
        Private columnShiftBeginTime As Global.System.Data.DataColumn
        
        Private columnShiftEndTime As Global.System.Data.DataColumn
        
        Private columnInTime As Global.System.Data.DataColumn
        
        Private columnOutTime As Global.System.Data.DataColumn
        
        Private columnDuration As Global.System.Data.DataColumn
        
        Private columnLateBy As Global.System.Data.DataColumn
        
        Private columnEarlyBy As Global.System.Data.DataColumn
        
        Private columnPunchRecords As Global.System.Data.DataColumn
        
        Private columnOverTime As Global.System.Data.DataColumn
        
        Private columnDesignation As Global.System.Data.DataColumn
        
        Private columnStatusCode As Global.System.Data.DataColumn
        
        Private columnStatus As Global.System.Data.DataColumn
        
        Private columnPresent As Global.System.Data.DataColumn
        
        Private columnAbsent As Global.System.Data.DataColumn
        
        Private columnWeeklyOff As Global.System.Data.DataColumn
        
        Private columnHoliday As Global.System.Data.DataColumn
        
        Private columnIsOnLeave As Global.System.Data.DataColumn
        
        Private columnLeaveType As Global.System.Data.DataColumn
        
        Private columnLeaveRemarks As Global.System.Data.DataColumn
        
        Private columnLeaveDuration As Global.System.Data.DataColumn
        
        Private columnOutdoorDuration As Global.System.Data.DataColumn
        
        Private columnOutDoorRemarks As Global.System.Data.DataColumn
        
        Private columnDuration1 As Global.System.Data.DataColumn
        
        Private columnIsMissedOutPunch As Global.System.Data.DataColumn
        
        Private columnTotal As Global.System.Data.DataColumn
        
        Private columnDayStatus As Global.System.Data.DataColumn
        
        Private columnIsApproved As Global.System.Data.DataColumn
        
        Private columnApprovedBy As Global.System.Data.DataColumn
        
        Private columnRemarks As Global.System.Data.DataColumn
        
        Private columnInDuration As Global.System.Data.DataColumn
        
        Private columnOutDuration As Global.System.Data.DataColumn
        
        Private columnWeeklyOffPresent As Global.System.Data.DataColumn
        
        Private columnHolidayPresent As Global.System.Data.DataColumn
        
        Private columnIsonOD As Global.System.Data.DataColumn
        
        Private columnInDevice As Global.System.Data.DataColumn
        
        Private columnOutDevice As Global.System.Data.DataColumn
        
        Private columnGrade As Global.System.Data.DataColumn
        
        Private columnTeam As Global.System.Data.DataColumn
        
        Private columnLocation As Global.System.Data.DataColumn
        
        Private columnLastPunch As Global.System.Data.DataColumn
        
        Private columnDirection As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "AttendanceLog"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployeeCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeeCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployeeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeeName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployementTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployementType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DepartmentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDepartment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompany
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AttendanceDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAttendanceDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShiftDurationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShiftDuration
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShiftNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShiftName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShiftBeginTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShiftBeginTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShiftEndTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShiftEndTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OutTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOutTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DurationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDuration
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LateByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLateBy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EarlyByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEarlyBy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PunchRecordsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPunchRecords
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OverTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOverTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DesignationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDesignation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StatusCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatusCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PresentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPresent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AbsentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAbsent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WeeklyOffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWeeklyOff
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HolidayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHoliday
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsOnLeaveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsOnLeave
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LeaveTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeaveType
            End Get
        End Property
        
        Public Event AttendanceLogRowChanging As AttendanceLogRowChangeEventHandler
        
        Public Event AttendanceLogRowChanged As AttendanceLogRowChangeEventHandler
        
        Public Event AttendanceLogRowDeleting As AttendanceLogRowChangeEventHandler
        
        Public Event AttendanceLogRowDeleted As AttendanceLogRowChangeEventHandler
        
    End Class
    
End Class
