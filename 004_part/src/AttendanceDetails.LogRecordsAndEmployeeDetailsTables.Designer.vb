Option Strict Off
Option Explicit On

Partial Public Class AttendanceDetails
    Inherits Global.System.Data.DataSet
    
    Partial Public Class LogRecordsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Public Event LogRecordsRowDeleted As LogRecordsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddLogRecordsRow(ByVal row As LogRecordsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddLogRecordsRow( _
                    ByVal EmployeeCode As String,  _
                    ByVal EmployeeName As String,  _
                    ByVal EmployementType As String,  _
                    ByVal Department As String,  _
                    ByVal Category As String,  _
                    ByVal Company As String,  _
                    ByVal LogDate As String,  _
                    ByVal Direction As String,  _
                    ByVal DeviceName As String,  _
                    ByVal _Date As String,  _
                    ByVal WorkCode As String,  _
                    ByVal WorkCodeName As String,  _
                    ByVal FirstPunch As String,  _
                    ByVal LastPunch As String,  _
                    ByVal Duration As String,  _
                    ByVal Log1 As String,  _
                    ByVal Log2 As String,  _
                    ByVal Log3 As String,  _
                    ByVal Log4 As String,  _
                    ByVal Log5 As String,  _
                    ByVal Log6 As String,  _
                    ByVal Log7 As String,  _
                    ByVal Log8 As String,  _
                    ByVal Log9 As String,  _
                    ByVal Log10 As String,  _
                    ByVal Log11 As String,  _
                    ByVal Log12 As String,  _
                    ByVal Log13 As String,  _
                    ByVal Log14 As String,  _
                    ByVal Log15 As String,  _
                    ByVal Log16 As String,  _
                    ByVal DayStatus As String,  _
                    ByVal ShiftName As String,  _
                    ByVal EmployeeCodeInDevice As String) As LogRecordsRow
            Dim rowLogRecordsRow As LogRecordsRow = CType(Me.NewRow,LogRecordsRow)
            Dim columnValuesArray() As Object = New Object() {EmployeeCode, EmployeeName, EmployementType, Department, Category, Company, LogDate, Direction, DeviceName, _Date, WorkCode, WorkCodeName, FirstPunch, LastPunch, Duration, Log1, Log2, Log3, Log4, Log5, Log6, Log7, Log8, Log9, Log10, Log11, Log12, Log13, Log14, Log15, Log16, DayStatus, ShiftName, EmployeeCodeInDevice}
            rowLogRecordsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowLogRecordsRow)
            Return rowLogRecordsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As LogRecordsDataTable = CType(MyBase.Clone,LogRecordsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New LogRecordsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnEmployeeCode = MyBase.Columns("EmployeeCode")
            Me.columnEmployeeName = MyBase.Columns("EmployeeName")
            Me.columnEmployementType = MyBase.Columns("EmployementType")
            Me.columnDepartment = MyBase.Columns("Department")
            Me.columnCategory = MyBase.Columns("Category")
            Me.columnCompany = MyBase.Columns("Company")
            Me.columnLogDate = MyBase.Columns("LogDate")
            Me.columnDirection = MyBase.Columns("Direction")
            Me.columnDeviceName = MyBase.Columns("DeviceName")
            Me.columnDate = MyBase.Columns("Date")
            Me.columnWorkCode = MyBase.Columns("WorkCode")
            Me.columnWorkCodeName = MyBase.Columns("WorkCodeName")
            Me.columnFirstPunch = MyBase.Columns("FirstPunch")
            Me.columnLastPunch = MyBase.Columns("LastPunch")
            Me.columnDuration = MyBase.Columns("Duration")
            Me.columnLog1 = MyBase.Columns("Log1")
            Me.columnLog2 = MyBase.Columns("Log2")
            Me.columnLog3 = MyBase.Columns("Log3")
            Me.columnLog4 = MyBase.Columns("Log4")
            Me.columnLog5 = MyBase.Columns("Log5")
            Me.columnLog6 = MyBase.Columns("Log6")
            Me.columnLog7 = MyBase.Columns("Log7")
            Me.columnLog8 = MyBase.Columns("Log8")
            Me.columnLog9 = MyBase.Columns("Log9")
            Me.columnLog10 = MyBase.Columns("Log10")
            Me.columnLog11 = MyBase.Columns("Log11")
            Me.columnLog12 = MyBase.Columns("Log12")
            Me.columnLog13 = MyBase.Columns("Log13")
            Me.columnLog14 = MyBase.Columns("Log14")
            Me.columnLog15 = MyBase.Columns("Log15")
            Me.columnLog16 = MyBase.Columns("Log16")
            Me.columnDayStatus = MyBase.Columns("DayStatus")
            Me.columnShiftName = MyBase.Columns("ShiftName")
            Me.columnEmployeeCodeInDevice = MyBase.Columns("EmployeeCodeInDevice")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnEmployeeCode = New Global.System.Data.DataColumn("EmployeeCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeCode)
            Me.columnEmployeeName = New Global.System.Data.DataColumn("EmployeeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeName)
            Me.columnEmployementType = New Global.System.Data.DataColumn("EmployementType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployementType)
            Me.columnDepartment = New Global.System.Data.DataColumn("Department", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepartment)
            Me.columnCategory = New Global.System.Data.DataColumn("Category", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory)
            Me.columnCompany = New Global.System.Data.DataColumn("Company", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompany)
            Me.columnLogDate = New Global.System.Data.DataColumn("LogDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogDate)
            Me.columnDirection = New Global.System.Data.DataColumn("Direction", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDirection)
            Me.columnDeviceName = New Global.System.Data.DataColumn("DeviceName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeviceName)
            Me.columnDate = New Global.System.Data.DataColumn("Date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnDate.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "DateColumn")
            Me.columnDate.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnDate")
            Me.columnDate.ExtendedProperties.Add("Generator_UserColumnName", "Date")
            MyBase.Columns.Add(Me.columnDate)
            Me.columnWorkCode = New Global.System.Data.DataColumn("WorkCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWorkCode)
            Me.columnWorkCodeName = New Global.System.Data.DataColumn("WorkCodeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWorkCodeName)
            Me.columnFirstPunch = New Global.System.Data.DataColumn("FirstPunch", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstPunch)
            Me.columnLastPunch = New Global.System.Data.DataColumn("LastPunch", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastPunch)
            Me.columnDuration = New Global.System.Data.DataColumn("Duration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDuration)
            Me.columnLog1 = New Global.System.Data.DataColumn("Log1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLog1)
            Me.columnLog2 = New Global.System.Data.DataColumn("Log2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLog2)
            Me.columnLog3 = New Global.System.Data.DataColumn("Log3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLog3)
            Me.columnLog4 = New Global.System.Data.DataColumn("Log4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLog4)
            Me.columnLog5 = New Global.System.Data.DataColumn("Log5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLog5)
            Me.columnLog6 = New Global.System.Data.DataColumn("Log6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLog6)
            Me.columnLog7 = New Global.System.Data.DataColumn("Log7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLog7)
            Me.columnLog8 = New Global.System.Data.DataColumn("Log8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLog8)
            Me.columnLog9 = New Global.System.Data.DataColumn("Log9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLog9)
            Me.columnLog10 = New Global.System.Data.DataColumn("Log10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLog10)
            Me.columnLog11 = New Global.System.Data.DataColumn("Log11", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLog11)
            Me.columnLog12 = New Global.System.Data.DataColumn("Log12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLog12)
            Me.columnLog13 = New Global.System.Data.DataColumn("Log13", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLog13)
            Me.columnLog14 = New Global.System.Data.DataColumn("Log14", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLog14)
            Me.columnLog15 = New Global.System.Data.DataColumn("Log15", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLog15)
            Me.columnLog16 = New Global.System.Data.DataColumn("Log16", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLog16)
            Me.columnDayStatus = New Global.System.Data.DataColumn("DayStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDayStatus)
            Me.columnShiftName = New Global.System.Data.DataColumn("ShiftName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShiftName)
            Me.columnEmployeeCodeInDevice = New Global.System.Data.DataColumn("EmployeeCodeInDevice", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeCodeInDevice)
            Me.columnLog2.Caption = "Column1"
            Me.columnLog3.Caption = "Column1"
            Me.columnLog4.Caption = "Column1"
            Me.columnLog5.Caption = "Column1"
            Me.columnLog6.Caption = "Column1"
            Me.columnLog7.Caption = "Column1"
            Me.columnLog8.Caption = "Column1"
            Me.columnLog9.Caption = "Column1"
            Me.columnLog10.Caption = "Column1"
            Me.columnLog11.Caption = "Column1"
            Me.columnLog12.Caption = "Column1"
            Me.columnLog13.Caption = "Column1"
            Me.columnLog14.Caption = "Column1"
            Me.columnLog15.Caption = "Column1"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewLogRecordsRow() As LogRecordsRow
            Return CType(Me.NewRow,LogRecordsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LogRecordsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LogRecordsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.LogRecordsRowChangedEvent) Is Nothing) Then
                RaiseEvent LogRecordsRowChanged(Me, New LogRecordsRowChangeEvent(CType(e.Row,LogRecordsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.LogRecordsRowChangingEvent) Is Nothing) Then
                RaiseEvent LogRecordsRowChanging(Me, New LogRecordsRowChangeEvent(CType(e.Row,LogRecordsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.LogRecordsRowDeletedEvent) Is Nothing) Then
                RaiseEvent LogRecordsRowDeleted(Me, New LogRecordsRowChangeEvent(CType(e.Row,LogRecordsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.LogRecordsRowDeletingEvent) Is Nothing) Then
                RaiseEvent LogRecordsRowDeleting(Me, New LogRecordsRowChangeEvent(CType(e.Row,LogRecordsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveLogRecordsRow(ByVal row As LogRecordsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As AttendanceDetails = New AttendanceDetails
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "LogRecordsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class EmployeeDetailsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnEmployeeId As Global.System.Data.DataColumn
        
        Private columnEmployeeCode As Global.System.Data.DataColumn
        
        Private columnEmployeeName As Global.System.Data.DataColumn
        
        Private columnDepartment As Global.System.Data.DataColumn
        
        Private columnCompany As Global.System.Data.DataColumn
        
        Private columnLogo As Global.System.Data.DataColumn
        
        Private columnEmployementType As Global.System.Data.DataColumn
        
        Private columnGender As Global.System.Data.DataColumn
        
        Private columnDOC As Global.System.Data.DataColumn
        
        Private columnDOJ As Global.System.Data.DataColumn
        
        Private columnDOB As Global.System.Data.DataColumn
        
        Private columnDOR As Global.System.Data.DataColumn
        
        Private columnDesignation As Global.System.Data.DataColumn
        
        Private columnCategory As Global.System.Data.DataColumn
        
        Private columnFatherName As Global.System.Data.DataColumn
        
        Private columnContactNumber As Global.System.Data.DataColumn
        
        Private columnResidentialAddress As Global.System.Data.DataColumn
        
        Private columnPermanentAddress As Global.System.Data.DataColumn
        
        Private columnMotherName As Global.System.Data.DataColumn
        
        Private columnBirthPlace As Global.System.Data.DataColumn
        
        Private columnEmail As Global.System.Data.DataColumn
        
        Private columnNomenee1 As Global.System.Data.DataColumn
        
        Private columnNomenee2 As Global.System.Data.DataColumn
        
        Private columnRemarks As Global.System.Data.DataColumn
        
        Private columnLocation As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "EmployeeDetails"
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
        Public ReadOnly Property EmployeeIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeeId
            End Get
        End Property
        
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
        Public ReadOnly Property DepartmentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDepartment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompany
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LogoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLogo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployementTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployementType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GenderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGender
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DOJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOJ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DOBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DesignationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDesignation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FatherNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFatherName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ResidentialAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResidentialAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PermanentAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPermanentAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MotherNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMotherName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BirthPlaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBirthPlace
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Nomenee1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNomenee1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Nomenee2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNomenee2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RemarksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemarks
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As EmployeeDetailsRow
            Get
                Return CType(Me.Rows(index),EmployeeDetailsRow)
            End Get
        End Property
        
        Public Event EmployeeDetailsRowChanging As EmployeeDetailsRowChangeEventHandler
        
        Public Event EmployeeDetailsRowChanged As EmployeeDetailsRowChangeEventHandler
        
        Public Event EmployeeDetailsRowDeleting As EmployeeDetailsRowChangeEventHandler
        
        Public Event EmployeeDetailsRowDeleted As EmployeeDetailsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddEmployeeDetailsRow(ByVal row As EmployeeDetailsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddEmployeeDetailsRow( _
                    ByVal EmployeeId As String,  _
                    ByVal EmployeeCode As String,  _
                    ByVal EmployeeName As String,  _
                    ByVal Department As String,  _
                    ByVal Company As String,  _
                    ByVal Logo As String,  _
                    ByVal EmployementType As String,  _
                    ByVal Gender As String,  _
                    ByVal DOC As String,  _
                    ByVal DOJ As String,  _
                    ByVal DOB As String,  _
                    ByVal DOR As String,  _
                    ByVal Designation As String,  _
                    ByVal Category As String,  _
                    ByVal FatherName As String,  _
                    ByVal ContactNumber As String,  _
                    ByVal ResidentialAddress As String,  _
                    ByVal PermanentAddress As String,  _
                    ByVal MotherName As String,  _
                    ByVal BirthPlace As String,  _
                    ByVal Email As String,  _
                    ByVal Nomenee1 As String,  _
                    ByVal Nomenee2 As String,  _
                    ByVal Remarks As String,  _
                    ByVal Location As String) As EmployeeDetailsRow
            Dim rowEmployeeDetailsRow As EmployeeDetailsRow = CType(Me.NewRow,EmployeeDetailsRow)
            Dim columnValuesArray() As Object = New Object() {EmployeeId, EmployeeCode, EmployeeName, Department, Company, Logo, EmployementType, Gender, DOC, DOJ, DOB, DOR, Designation, Category, FatherName, ContactNumber, ResidentialAddress, PermanentAddress, MotherName, BirthPlace, Email, Nomenee1, Nomenee2, Remarks, Location}
            rowEmployeeDetailsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowEmployeeDetailsRow)
            Return rowEmployeeDetailsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As EmployeeDetailsDataTable = CType(MyBase.Clone,EmployeeDetailsDataTable)
            cln.InitVars
            Return cln
        End Function
        
    End Class
    
End Class
