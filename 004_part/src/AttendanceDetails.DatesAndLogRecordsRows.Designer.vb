Option Strict Off
Option Explicit On

Partial Public Class AttendanceDetails
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DatesRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthName1Null() As Boolean
            Return Me.IsNull(Me.tableDates.MonthName1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthName1Null()
            Me(Me.tableDates.MonthName1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthName2Null() As Boolean
            Return Me.IsNull(Me.tableDates.MonthName2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthName2Null()
            Me(Me.tableDates.MonthName2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthName3Null() As Boolean
            Return Me.IsNull(Me.tableDates.MonthName3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthName3Null()
            Me(Me.tableDates.MonthName3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthName4Null() As Boolean
            Return Me.IsNull(Me.tableDates.MonthName4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthName4Null()
            Me(Me.tableDates.MonthName4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthName5Null() As Boolean
            Return Me.IsNull(Me.tableDates.MonthName5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthName5Null()
            Me(Me.tableDates.MonthName5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthName6Null() As Boolean
            Return Me.IsNull(Me.tableDates.MonthName6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthName6Null()
            Me(Me.tableDates.MonthName6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthName7Null() As Boolean
            Return Me.IsNull(Me.tableDates.MonthName7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthName7Null()
            Me(Me.tableDates.MonthName7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthName8Null() As Boolean
            Return Me.IsNull(Me.tableDates.MonthName8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthName8Null()
            Me(Me.tableDates.MonthName8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthName9Null() As Boolean
            Return Me.IsNull(Me.tableDates.MonthName9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthName9Null()
            Me(Me.tableDates.MonthName9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthName10Null() As Boolean
            Return Me.IsNull(Me.tableDates.MonthName10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthName10Null()
            Me(Me.tableDates.MonthName10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthName11Null() As Boolean
            Return Me.IsNull(Me.tableDates.MonthName11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthName11Null()
            Me(Me.tableDates.MonthName11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthName12Null() As Boolean
            Return Me.IsNull(Me.tableDates.MonthName12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthName12Null()
            Me(Me.tableDates.MonthName12Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class LogRecordsRow
        Inherits Global.System.Data.DataRow
        
        Private tableLogRecords As LogRecordsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLogRecords = CType(Me.Table,LogRecordsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployeeCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.EmployeeCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployeeCode' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.EmployeeCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployeeName() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.EmployeeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployeeName' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.EmployeeNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployementType() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.EmployementTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployementType' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.EmployementTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Department() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.DepartmentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Department' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.DepartmentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Category() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.CategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Category' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.CategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Company() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.CompanyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Company' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.CompanyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LogDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.LogDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LogDate' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.LogDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Direction() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.DirectionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Direction' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.DirectionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DeviceName() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.DeviceNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DeviceName' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.DeviceNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _Date() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.DateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Date' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WorkCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.WorkCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WorkCode' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.WorkCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WorkCodeName() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.WorkCodeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WorkCodeName' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.WorkCodeNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FirstPunch() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.FirstPunchColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirstPunch' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.FirstPunchColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastPunch() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.LastPunchColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastPunch' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.LastPunchColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Duration() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.DurationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Duration' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.DurationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Log1() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.Log1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Log1' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.Log1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Log2() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.Log2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Log2' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.Log2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Log3() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.Log3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Log3' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.Log3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Log4() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.Log4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Log4' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.Log4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Log5() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.Log5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Log5' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.Log5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Log6() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.Log6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Log6' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.Log6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Log7() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.Log7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Log7' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.Log7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Log8() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.Log8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Log8' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.Log8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Log9() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.Log9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Log9' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.Log9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Log10() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.Log10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Log10' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.Log10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Log11() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.Log11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Log11' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.Log11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Log12() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.Log12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Log12' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.Log12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Log13() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.Log13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Log13' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.Log13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Log14() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.Log14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Log14' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.Log14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Log15() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.Log15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Log15' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.Log15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Log16() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.Log16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Log16' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.Log16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DayStatus() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.DayStatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DayStatus' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.DayStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShiftName() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.ShiftNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShiftName' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.ShiftNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployeeCodeInDevice() As String
            Get
                Try 
                    Return CType(Me(Me.tableLogRecords.EmployeeCodeInDeviceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployeeCodeInDevice' in table 'LogRecords' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLogRecords.EmployeeCodeInDeviceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployeeCodeNull() As Boolean
            Return Me.IsNull(Me.tableLogRecords.EmployeeCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployeeCodeNull()
            Me(Me.tableLogRecords.EmployeeCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployeeNameNull() As Boolean
            Return Me.IsNull(Me.tableLogRecords.EmployeeNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployeeNameNull()
            Me(Me.tableLogRecords.EmployeeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployementTypeNull() As Boolean
            Return Me.IsNull(Me.tableLogRecords.EmployementTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployementTypeNull()
            Me(Me.tableLogRecords.EmployementTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDepartmentNull() As Boolean
            Return Me.IsNull(Me.tableLogRecords.DepartmentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDepartmentNull()
            Me(Me.tableLogRecords.DepartmentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCategoryNull() As Boolean
            Return Me.IsNull(Me.tableLogRecords.CategoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCategoryNull()
            Me(Me.tableLogRecords.CategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompanyNull() As Boolean
            Return Me.IsNull(Me.tableLogRecords.CompanyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompanyNull()
            Me(Me.tableLogRecords.CompanyColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
