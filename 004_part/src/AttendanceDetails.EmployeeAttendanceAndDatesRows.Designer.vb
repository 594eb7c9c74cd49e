Option Strict Off
Option Explicit On

Partial Public Class AttendanceDetails
    Inherits Global.System.Data.DataSet
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DatesRow
        Inherits Global.System.Data.DataRow
        
        Private tableDates As DatesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDates = CType(Me.Table,DatesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _1() As String
            Get
                Try 
                    Return CType(Me(Me.tableDates._1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column '1' in table 'Dates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDates._1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _2() As String
            Get
                Try 
                    Return CType(Me(Me.tableDates._2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column '2' in table 'Dates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDates._2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _3() As String
            Get
                Try 
                    Return CType(Me(Me.tableDates._3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column '3' in table 'Dates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDates._3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _4() As String
            Get
                Try 
                    Return CType(Me(Me.tableDates._4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column '4' in table 'Dates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDates._4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _5() As String
            Get
                Try 
                    Return CType(Me(Me.tableDates._5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column '5' in table 'Dates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDates._5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _6() As String
            Get
                Try 
                    Return CType(Me(Me.tableDates._6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column '6' in table 'Dates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDates._6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _7() As String
            Get
                Try 
                    Return CType(Me(Me.tableDates._7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column '7' in table 'Dates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDates._7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _8() As String
            Get
                Try 
                    Return CType(Me(Me.tableDates._8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column '8' in table 'Dates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDates._8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _9() As String
            Get
                Try 
                    Return CType(Me(Me.tableDates._9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column '9' in table 'Dates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDates._9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _10() As String
            Get
                Try 
                    Return CType(Me(Me.tableDates._10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column '10' in table 'Dates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDates._10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _11() As String
            Get
                Try 
                    Return CType(Me(Me.tableDates._11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column '11' in table 'Dates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDates._11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _12() As String
            Get
                Try 
                    Return CType(Me(Me.tableDates._12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column '12' in table 'Dates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDates._12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _13() As String
            Get
                Try 
                    Return CType(Me(Me.tableDates._13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column '13' in table 'Dates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDates._13Column) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class EmployeeAttendanceRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_19d7Null()
            Me(Me.tableEmployeeAttendance._19d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_20d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._20d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_20d7Null()
            Me(Me.tableEmployeeAttendance._20d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_21d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._21d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_21d7Null()
            Me(Me.tableEmployeeAttendance._21d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_22d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._22d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_22d7Null()
            Me(Me.tableEmployeeAttendance._22d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_23d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._23d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_23d7Null()
            Me(Me.tableEmployeeAttendance._23d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_24d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._24d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_24d7Null()
            Me(Me.tableEmployeeAttendance._24d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_27d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._27d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_27d7Null()
            Me(Me.tableEmployeeAttendance._27d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_26d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._26d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_26d7Null()
            Me(Me.tableEmployeeAttendance._26d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_25d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._25d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_25d7Null()
            Me(Me.tableEmployeeAttendance._25d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_28d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._28d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_28d7Null()
            Me(Me.tableEmployeeAttendance._28d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_30d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._30d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_30d7Null()
            Me(Me.tableEmployeeAttendance._30d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_29d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._29d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_29d7Null()
            Me(Me.tableEmployeeAttendance._29d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_31d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._31d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_31d7Null()
            Me(Me.tableEmployeeAttendance._31d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_17d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._17d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_17d2Null()
            Me(Me.tableEmployeeAttendance._17d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresentDaysNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.PresentDaysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresentDaysNull()
            Me(Me.tableEmployeeAttendance.PresentDaysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAbsentDaysNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.AbsentDaysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAbsentDaysNull()
            Me(Me.tableEmployeeAttendance.AbsentDaysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHolidaysNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.HolidaysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHolidaysNull()
            Me(Me.tableEmployeeAttendance.HolidaysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWeeklyOffNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.WeeklyOffColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWeeklyOffNull()
            Me(Me.tableEmployeeAttendance.WeeklyOffColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeaveDaysNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.LeaveDaysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeaveDaysNull()
            Me(Me.tableEmployeeAttendance.LeaveDaysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWeeklyOffPresentNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.WeeklyOffPresentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWeeklyOffPresentNull()
            Me(Me.tableEmployeeAttendance.WeeklyOffPresentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHolidayPresentNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.HolidayPresentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHolidayPresentNull()
            Me(Me.tableEmployeeAttendance.HolidayPresentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLogRecordsNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.LogRecordsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLogRecordsNull()
            Me(Me.tableEmployeeAttendance.LogRecordsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCLNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.CLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCLNull()
            Me(Me.tableEmployeeAttendance.CLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSLNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.SLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSLNull()
            Me(Me.tableEmployeeAttendance.SLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPLNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.PLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPLNull()
            Me(Me.tableEmployeeAttendance.PLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOtherLeaveNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.OtherLeaveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOtherLeaveNull()
            Me(Me.tableEmployeeAttendance.OtherLeaveColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSexNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.SexColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSexNull()
            Me(Me.tableEmployeeAttendance.SexColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgeNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.AgeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgeNull()
            Me(Me.tableEmployeeAttendance.AgeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsShiftBeginTimeNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.ShiftBeginTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetShiftBeginTimeNull()
            Me(Me.tableEmployeeAttendance.ShiftBeginTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsShiftEndTimeNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.ShiftEndTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetShiftEndTimeNull()
            Me(Me.tableEmployeeAttendance.ShiftEndTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeaveBalanceNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.LeaveBalanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeaveBalanceNull()
            Me(Me.tableEmployeeAttendance.LeaveBalanceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeaveTakenNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.LeaveTakenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeaveTakenNull()
            Me(Me.tableEmployeeAttendance.LeaveTakenColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBreakBeginTimeNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.BreakBeginTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBreakBeginTimeNull()
            Me(Me.tableEmployeeAttendance.BreakBeginTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBreakEndTimeNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.BreakEndTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBreakEndTimeNull()
            Me(Me.tableEmployeeAttendance.BreakEndTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBreakDurationNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.BreakDurationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBreakDurationNull()
            Me(Me.tableEmployeeAttendance.BreakDurationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalWeekendHoursNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.TotalWeekendHoursColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalWeekendHoursNull()
            Me(Me.tableEmployeeAttendance.TotalWeekendHoursColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDaysOnWhichWeekEndWorkedNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.DaysOnWhichWeekEndWorkedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDaysOnWhichWeekEndWorkedNull()
            Me(Me.tableEmployeeAttendance.DaysOnWhichWeekEndWorkedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDesignationNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.DesignationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDesignationNull()
            Me(Me.tableEmployeeAttendance.DesignationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthNameNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.MonthNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthNameNull()
            Me(Me.tableEmployeeAttendance.MonthNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDOJNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.DOJColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDOJNull()
            Me(Me.tableEmployeeAttendance.DOJColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGradeNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.GradeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGradeNull()
            Me(Me.tableEmployeeAttendance.GradeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeamNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.TeamColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeamNull()
            Me(Me.tableEmployeeAttendance.TeamColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLocationNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.LocationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLocationNull()
            Me(Me.tableEmployeeAttendance.LocationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCategoryNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.CategoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCategoryNull()
            Me(Me.tableEmployeeAttendance.CategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployementTypeNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.EmployementTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployementTypeNull()
            Me(Me.tableEmployeeAttendance.EmployementTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPayDaysNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.PayDaysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPayDaysNull()
            Me(Me.tableEmployeeAttendance.PayDaysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLateByNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.LateByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLateByNull()
            Me(Me.tableEmployeeAttendance.LateByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEarlyByNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.EarlyByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEarlyByNull()
            Me(Me.tableEmployeeAttendance.EarlyByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalDaysNull() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance.TotalDaysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalDaysNull()
            Me(Me.tableEmployeeAttendance.TotalDaysColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
