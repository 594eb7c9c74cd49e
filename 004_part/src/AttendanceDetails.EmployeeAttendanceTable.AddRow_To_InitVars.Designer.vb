Option Strict Off
Option Explicit On

Partial Public Class AttendanceDetails
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EmployeeAttendanceDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddEmployeeAttendanceRow( _
                    ByVal EmployeeId As String,  _
                    ByVal EmployeeCode As String,  _
                    ByVal EmployeeName As String,  _
                    ByVal Department As String,  _
                    ByVal Company As String,  _
                    ByVal _1 As String,  _
                    ByVal _2 As String,  _
                    ByVal _3 As String,  _
                    ByVal _4 As String,  _
                    ByVal _5 As String,  _
                    ByVal _6 As String,  _
                    ByVal _7 As String,  _
                    ByVal _8 As String,  _
                    ByVal _9 As String,  _
                    ByVal _10 As String,  _
                    ByVal _11 As String,  _
                    ByVal _12 As String,  _
                    ByVal _13 As String,  _
                    ByVal _14 As String,  _
                    ByVal _15 As String,  _
                    ByVal _16 As String,  _
                    ByVal _17 As String,  _
                    ByVal _18 As String,  _
                    ByVal _19 As String,  _
                    ByVal _20 As String,  _
                    ByVal _21 As String,  _
                    ByVal _22 As String,  _
                    ByVal _23 As String,  _
                    ByVal _24 As String,  _
                    ByVal _25 As String,  _
                    ByVal _26 As String,  _
                    ByVal _27 As String,  _
                    ByVal _28 As String,  _
                    ByVal _29 As String,  _
                    ByVal _30 As String,  _
                    ByVal _31 As String,  _
                    ByVal _1d1 As String,  _
                    ByVal _2d1 As String,  _
                    ByVal _3d1 As String,  _
                    ByVal _4d1 As String,  _
                    ByVal _5d1 As String,  _
                    ByVal _6d1 As String,  _
                    ByVal _7d1 As String,  _
                    ByVal _8d1 As String,  _
                    ByVal _9d1 As String,  _
                    ByVal _10d1 As String,  _
                    ByVal _11d1 As String,  _
                    ByVal _12d1 As String,  _
                    ByVal _13d1 As String,  _
                    ByVal _14d1 As String,  _
                    ByVal _15d1 As String,  _
                    ByVal _16d1 As String,  _
                    ByVal _17d1 As String,  _
                    ByVal _18d1 As String,  _
                    ByVal _19d1 As String,  _
                    ByVal _20d1 As String,  _
                    ByVal _21d1 As String,  _
                    ByVal _22d1 As String,  _
                    ByVal _23d1 As String,  _
                    ByVal _24d1 As String,  _
                    ByVal _25d1 As String,  _
                    ByVal _26d1 As String,  _
                    ByVal _27d1 As String,  _
                    ByVal _28d1 As String,  _
                    ByVal _29d1 As String,  _
                    ByVal _30d1 As String,  _
                    ByVal _31d1 As String,  _
                    ByVal _1d2 As String,  _
                    ByVal _2d2 As String,  _
                    ByVal _3d2 As String,  _
                    ByVal _4d2 As String,  _
                    ByVal _5d2 As String,  _
                    ByVal _6d2 As String,  _
                    ByVal _7d2 As String,  _
                    ByVal _8d2 As String,  _
                    ByVal _9d2 As String,  _
                    ByVal _10d2 As String,  _
                    ByVal _11d2 As String,  _
                    ByVal _12d2 As String,  _
                    ByVal _13d2 As String,  _
                    ByVal _14d2 As String,  _
                    ByVal _15d2 As String,  _
                    ByVal _16d2 As String,  _
                    ByVal _31d6 As String,  _
                    ByVal _30d6 As String,  _
                    ByVal _29d6 As String,  _
                    ByVal _28d6 As String,  _
                    ByVal _27d6 As String,  _
                    ByVal _26d6 As String,  _
                    ByVal _25d6 As String,  _
                    ByVal _23d6 As String,  _
                    ByVal _24d6 As String,  _
                    ByVal _22d6 As String,  _
                    ByVal _21d6 As String,  _
                    ByVal _20d6 As String,  _
                    ByVal _19d6 As String,  _
                    ByVal _18d6 As String,  _
                    ByVal _17d6 As String,  _
                    ByVal _16d6 As String,  _
                    ByVal _15d6 As String,  _
                    ByVal _14d6 As String,  _
                    ByVal _13d6 As String,  _
                    ByVal _12d6 As String,  _
                    ByVal _11d6 As String,  _
                    ByVal _10d6 As String,  _
                    ByVal _9d6 As String,  _
                    ByVal _8d6 As String,  _
                    ByVal _7d6 As String,  _
                    ByVal _6d6 As String,  _
                    ByVal _5d6 As String,  _
                    ByVal _4d6 As String,  _
                    ByVal _3d6 As String,  _
                    ByVal _2d6 As String,  _
                    ByVal _1d6 As String,  _
                    ByVal _31d5 As String,  _
                    ByVal _30d5 As String,  _
                    ByVal _29d5 As String,  _
                    ByVal _28d5 As String,  _
                    ByVal _27d5 As String,  _
                    ByVal _26d5 As String,  _
                    ByVal _25d5 As String,  _
                    ByVal _24d5 As String,  _
                    ByVal _23d5 As String,  _
                    ByVal _22d5 As String,  _
                    ByVal _21d5 As String,  _
                    ByVal _20d5 As String,  _
                    ByVal _19d5 As String,  _
                    ByVal _18d5 As String,  _
                    ByVal _17d5 As String,  _
                    ByVal _16d5 As String,  _
                    ByVal _15d5 As String,  _
                    ByVal _14d5 As String,  _
                    ByVal _13d5 As String,  _
                    ByVal _12d5 As String,  _
                    ByVal _11d5 As String,  _
                    ByVal _10d5 As String,  _
                    ByVal _9d5 As String,  _
                    ByVal _8d5 As String,  _
                    ByVal _7d5 As String,  _
                    ByVal _6d5 As String,  _
                    ByVal _5d5 As String,  _
                    ByVal _4d5 As String,  _
                    ByVal _3d5 As String,  _
                    ByVal _2d5 As String,  _
                    ByVal _1d5 As String,  _
                    ByVal _31d3 As String,  _
                    ByVal _30d3 As String,  _
                    ByVal _29d3 As String,  _
                    ByVal _28d3 As String,  _
                    ByVal _27d3 As String,  _
                    ByVal _26d3 As String,  _
                    ByVal _25d3 As String,  _
                    ByVal _24d3 As String,  _
                    ByVal _23d3 As String,  _
                    ByVal _22d3 As String,  _
                    ByVal _21d3 As String,  _
                    ByVal _20d3 As String,  _
                    ByVal _19d3 As String,  _
                    ByVal _18d3 As String,  _
                    ByVal _17d3 As String,  _
                    ByVal _16d3 As String,  _
                    ByVal _15d3 As String,  _
                    ByVal _14d3 As String,  _
                    ByVal _13d3 As String,  _
                    ByVal _12d3 As String,  _
                    ByVal _11d3 As String,  _
                    ByVal _10d3 As String,  _
                    ByVal _9d3 As String,  _
                    ByVal _8d3 As String,  _
                    ByVal _7d3 As String,  _
                    ByVal _6d3 As String,  _
                    ByVal _5d3 As String,  _
                    ByVal _4d3 As String,  _
                    ByVal _3d3 As String,  _
                    ByVal _2d3 As String,  _
                    ByVal _1d3 As String,  _
                    ByVal _28d4 As String,  _
                    ByVal _31d4 As String,  _
                    ByVal _30d4 As String,  _
                    ByVal _29d4 As String,  _
                    ByVal _27d4 As String,  _
                    ByVal _26d4 As String,  _
                    ByVal _25d4 As String,  _
                    ByVal _24d4 As String,  _
                    ByVal _23d4 As String,  _
                    ByVal _22d4 As String,  _
                    ByVal _21d4 As String,  _
                    ByVal _20d4 As String,  _
                    ByVal _19d4 As String,  _
                    ByVal _18d4 As String,  _
                    ByVal _17d4 As String,  _
                    ByVal _16d4 As String,  _
                    ByVal _15d4 As String,  _
                    ByVal _14d4 As String,  _
                    ByVal _13d4 As String,  _
                    ByVal _12d4 As String,  _
                    ByVal _11d4 As String,  _
                    ByVal _10d4 As String,  _
                    ByVal _9d4 As String,  _
                    ByVal _8d4 As String,  _
                    ByVal _7d4 As String,  _
                    ByVal _6d4 As String,  _
                    ByVal _5d4 As String,  _
                    ByVal _4d4 As String,  _
                    ByVal _3d4 As String,  _
                    ByVal _2d4 As String,  _
                    ByVal _1d4 As String,  _
                    ByVal _31d2 As String,  _
                    ByVal _30d2 As String,  _
                    ByVal _29d2 As String,  _
                    ByVal _28d2 As String,  _
                    ByVal _27d2 As String,  _
                    ByVal _26d2 As String,  _
                    ByVal _25d2 As String,  _
                    ByVal _24d2 As String,  _
                    ByVal _23d2 As String,  _
                    ByVal _22d2 As String,  _
                    ByVal _21d2 As String,  _
                    ByVal _20d2 As String,  _
                    ByVal _19d2 As String,  _
                    ByVal _18d2 As String,  _
                    ByVal _1d7 As String,  _
                    ByVal _2d7 As String,  _
                    ByVal _3d7 As String,  _
                    ByVal _4d7 As String,  _
                    ByVal _5d7 As String,  _
                    ByVal _6d7 As String,  _
                    ByVal _7d7 As String,  _
                    ByVal _8d7 As String,  _
                    ByVal _9d7 As String,  _
                    ByVal _10d7 As String,  _
                    ByVal _11d7 As String,  _
                    ByVal _12d7 As String,  _
                    ByVal _13d7 As String,  _
                    ByVal _14d7 As String,  _
                    ByVal _15d7 As String,  _
                    ByVal _16d7 As String,  _
                    ByVal _17d7 As String,  _
                    ByVal _18d7 As String,  _
                    ByVal _19d7 As String,  _
                    ByVal _20d7 As String,  _
                    ByVal _21d7 As String,  _
                    ByVal _22d7 As String,  _
                    ByVal _23d7 As String,  _
                    ByVal _24d7 As String,  _
                    ByVal _27d7 As String,  _
                    ByVal _26d7 As String,  _
                    ByVal _25d7 As String,  _
                    ByVal _28d7 As String,  _
                    ByVal _30d7 As String,  _
                    ByVal _29d7 As String,  _
                    ByVal _31d7 As String,  _
                    ByVal _17d2 As String,  _
                    ByVal PresentDays As String,  _
                    ByVal AbsentDays As String,  _
                    ByVal Holidays As String,  _
                    ByVal WeeklyOff As String,  _
                    ByVal LeaveDays As String,  _
                    ByVal WeeklyOffPresent As String,  _
                    ByVal HolidayPresent As String,  _
                    ByVal LogRecords As String,  _
                    ByVal CL As String,  _
                    ByVal SL As String,  _
                    ByVal PL As String,  _
                    ByVal OtherLeave As String,  _
                    ByVal Sex As String,  _
                    ByVal Age As String,  _
                    ByVal ShiftBeginTime As String,  _
                    ByVal ShiftEndTime As String,  _
                    ByVal LeaveBalance As String,  _
                    ByVal LeaveTaken As String,  _
                    ByVal BreakBeginTime As String,  _
                    ByVal BreakEndTime As String,  _
                    ByVal BreakDuration As String,  _
                    ByVal TotalWeekendHours As String,  _
                    ByVal DaysOnWhichWeekEndWorked As String,  _
                    ByVal Designation As String,  _
                    ByVal MonthName As String,  _
                    ByVal DOJ As String,  _
                    ByVal Grade As String,  _
                    ByVal Team As String,  _
                    ByVal Location As String,  _
                    ByVal Category As String,  _
                    ByVal EmployementType As String,  _
                    ByVal PayDays As String,  _
                    ByVal LateBy As String,  _
                    ByVal EarlyBy As String,  _
                    ByVal TotalDays As String) As EmployeeAttendanceRow
            Dim rowEmployeeAttendanceRow As EmployeeAttendanceRow = CType(Me.NewRow,EmployeeAttendanceRow)
            Dim columnValuesArray() As Object = New Object() {EmployeeId, EmployeeCode, EmployeeName, Department, Company, _1, _2, _3, _4, _5, _6, _7, _8, _9, _10, _11, _12, _13, _14, _15, _16, _17, _18, _19, _20, _21, _22, _23, _24, _25, _26, _27, _28, _29, _30, _31, _1d1, _2d1, _3d1, _4d1, _5d1, _6d1, _7d1, _8d1, _9d1, _10d1, _11d1, _12d1, _13d1, _14d1, _15d1, _16d1, _17d1, _18d1, _19d1, _20d1, _21d1, _22d1, _23d1, _24d1, _25d1, _26d1, _27d1, _28d1, _29d1, _30d1, _31d1, _1d2, _2d2, _3d2, _4d2, _5d2, _6d2, _7d2, _8d2, _9d2, _10d2, _11d2, _12d2, _13d2, _14d2, _15d2, _16d2, _31d6, _30d6, _29d6, _28d6, _27d6, _26d6, _25d6, _23d6, _24d6, _22d6, _21d6, _20d6, _19d6, _18d6, _17d6, _16d6, _15d6, _14d6, _13d6, _12d6, _11d6, _10d6, _9d6, _8d6, _7d6, _6d6, _5d6, _4d6, _3d6, _2d6, _1d6, _31d5, _30d5, _29d5, _28d5, _27d5, _26d5, _25d5, _24d5, _23d5, _22d5, _21d5, _20d5, _19d5, _18d5, _17d5, _16d5, _15d5, _14d5, _13d5, _12d5, _11d5, _10d5, _9d5, _8d5, _7d5, _6d5, _5d5, _4d5, _3d5, _2d5, _1d5, _31d3, _30d3, _29d3, _28d3, _27d3, _26d3, _25d3, _24d3, _23d3, _22d3, _21d3, _20d3, _19d3, _18d3, _17d3, _16d3, _15d3, _14d3, _13d3, _12d3, _11d3, _10d3, _9d3, _8d3, _7d3, _6d3, _5d3, _4d3, _3d3, _2d3, _1d3, _28d4, _31d4, _30d4, _29d4, _27d4, _26d4, _25d4, _24d4, _23d4, _22d4, _21d4, _20d4, _19d4, _18d4, _17d4, _16d4, _15d4, _14d4, _13d4, _12d4, _11d4, _10d4, _9d4, _8d4, _7d4, _6d4, _5d4, _4d4, _3d4, _2d4, _1d4, _31d2, _30d2, _29d2, _28d2, _27d2, _26d2, _25d2, _24d2, _23d2, _22d2, _21d2, _20d2, _19d2, _18d2, _1d7, _2d7, _3d7, _4d7, _5d7, _6d7, _7d7, _8d7, _9d7, _10d7, _11d7, _12d7, _13d7, _14d7, _15d7, _16d7, _17d7, _18d7, _19d7, _20d7, _21d7, _22d7, _23d7, _24d7, _27d7, _26d7, _25d7, _28d7, _30d7, _29d7, _31d7, _17d2, PresentDays, AbsentDays, Holidays, WeeklyOff, LeaveDays, WeeklyOffPresent, HolidayPresent, LogRecords, CL, SL, PL, OtherLeave, Sex, Age, ShiftBeginTime, ShiftEndTime, LeaveBalance, LeaveTaken, BreakBeginTime, BreakEndTime, BreakDuration, TotalWeekendHours, DaysOnWhichWeekEndWorked, Designation, MonthName, DOJ, Grade, Team, Location, Category, EmployementType, PayDays, LateBy, EarlyBy, TotalDays}
            rowEmployeeAttendanceRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowEmployeeAttendanceRow)
            Return rowEmployeeAttendanceRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As EmployeeAttendanceDataTable = CType(MyBase.Clone,EmployeeAttendanceDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New EmployeeAttendanceDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnEmployeeId = MyBase.Columns("EmployeeId")
            Me.columnEmployeeCode = MyBase.Columns("EmployeeCode")
            Me.columnEmployeeName = MyBase.Columns("EmployeeName")
            Me.columnDepartment = MyBase.Columns("Department")
            Me.columnCompany = MyBase.Columns("Company")
            Me.column1 = MyBase.Columns("1")
            Me.column2 = MyBase.Columns("2")
            Me.column3 = MyBase.Columns("3")
            Me.column4 = MyBase.Columns("4")
            Me.column5 = MyBase.Columns("5")
            Me.column6 = MyBase.Columns("6")
            Me.column7 = MyBase.Columns("7")
            Me.column8 = MyBase.Columns("8")
            Me.column9 = MyBase.Columns("9")
            Me.column10 = MyBase.Columns("10")
            Me.column11 = MyBase.Columns("11")
            Me.column12 = MyBase.Columns("12")
            Me.column13 = MyBase.Columns("13")
            Me.column14 = MyBase.Columns("14")
            Me.column15 = MyBase.Columns("15")
            Me.column16 = MyBase.Columns("16")
            Me.column17 = MyBase.Columns("17")
            Me.column18 = MyBase.Columns("18")
            Me.column19 = MyBase.Columns("19")
            Me.column20 = MyBase.Columns("20")
            Me.column21 = MyBase.Columns("21")
            Me.column22 = MyBase.Columns("22")
            Me.column23 = MyBase.Columns("23")
            Me.column24 = MyBase.Columns("24")
            Me.column25 = MyBase.Columns("25")
            Me.column26 = MyBase.Columns("26")
            Me.column27 = MyBase.Columns("27")
            Me.column28 = MyBase.Columns("28")
            Me.column29 = MyBase.Columns("29")
            Me.column30 = MyBase.Columns("30")
            Me.column31 = MyBase.Columns("31")
            Me.column1d1 = MyBase.Columns("1d1")
            Me.column2d1 = MyBase.Columns("2d1")
            Me.column3d1 = MyBase.Columns("3d1")
            Me.column4d1 = MyBase.Columns("4d1")
            Me.column5d1 = MyBase.Columns("5d1")
            Me.column6d1 = MyBase.Columns("6d1")
            Me.column7d1 = MyBase.Columns("7d1")
            Me.column8d1 = MyBase.Columns("8d1")
            Me.column9d1 = MyBase.Columns("9d1")
            Me.column10d1 = MyBase.Columns("10d1")
            Me.column11d1 = MyBase.Columns("11d1")
            Me.column12d1 = MyBase.Columns("12d1")
            Me.column13d1 = MyBase.Columns("13d1")
            Me.column14d1 = MyBase.Columns("14d1")
            Me.column15d1 = MyBase.Columns("15d1")
            Me.column16d1 = MyBase.Columns("16d1")
            Me.column17d1 = MyBase.Columns("17d1")
            Me.column18d1 = MyBase.Columns("18d1")
            Me.column19d1 = MyBase.Columns("19d1")
            Me.column20d1 = MyBase.Columns("20d1")
            Me.column21d1 = MyBase.Columns("21d1")
            Me.column22d1 = MyBase.Columns("22d1")
            Me.column23d1 = MyBase.Columns("23d1")
            Me.column24d1 = MyBase.Columns("24d1")
            Me.column25d1 = MyBase.Columns("25d1")
            Me.column26d1 = MyBase.Columns("26d1")
            Me.column27d1 = MyBase.Columns("27d1")
            Me.column28d1 = MyBase.Columns("28d1")
            Me.column29d1 = MyBase.Columns("29d1")
            Me.column30d1 = MyBase.Columns("30d1")
            Me.column31d1 = MyBase.Columns("31d1")
            Me.column1d2 = MyBase.Columns("1d2")
            Me.column2d2 = MyBase.Columns("2d2")
            Me.column3d2 = MyBase.Columns("3d2")
            Me.column4d2 = MyBase.Columns("4d2")
            Me.column5d2 = MyBase.Columns("5d2")
            Me.column6d2 = MyBase.Columns("6d2")
            Me.column7d2 = MyBase.Columns("7d2")
            Me.column8d2 = MyBase.Columns("8d2")
            Me.column9d2 = MyBase.Columns("9d2")
            Me.column10d2 = MyBase.Columns("10d2")
            Me.column11d2 = MyBase.Columns("11d2")
            Me.column12d2 = MyBase.Columns("12d2")
            Me.column13d2 = MyBase.Columns("13d2")
            Me.column14d2 = MyBase.Columns("14d2")
            Me.column15d2 = MyBase.Columns("15d2")
            Me.column16d2 = MyBase.Columns("16d2")
            Me.column31d6 = MyBase.Columns("31d6")
            Me.column30d6 = MyBase.Columns("30d6")
            Me.column29d6 = MyBase.Columns("29d6")
            Me.column28d6 = MyBase.Columns("28d6")
            Me.column27d6 = MyBase.Columns("27d6")
            Me.column26d6 = MyBase.Columns("26d6")
            Me.column25d6 = MyBase.Columns("25d6")
            Me.column23d6 = MyBase.Columns("23d6")
            Me.column24d6 = MyBase.Columns("24d6")
            Me.column22d6 = MyBase.Columns("22d6")
            Me.column21d6 = MyBase.Columns("21d6")
            Me.column20d6 = MyBase.Columns("20d6")
            Me.column19d6 = MyBase.Columns("19d6")
            Me.column18d6 = MyBase.Columns("18d6")
            Me.column17d6 = MyBase.Columns("17d6")
            Me.column16d6 = MyBase.Columns("16d6")
            Me.column15d6 = MyBase.Columns("15d6")
            Me.column14d6 = MyBase.Columns("14d6")
            Me.column13d6 = MyBase.Columns("13d6")
            Me.column12d6 = MyBase.Columns("12d6")
            Me.column11d6 = MyBase.Columns("11d6")
            Me.column10d6 = MyBase.Columns("10d6")
            Me.column9d6 = MyBase.Columns("9d6")
            Me.column8d6 = MyBase.Columns("8d6")
            Me.column7d6 = MyBase.Columns("7d6")
            Me.column6d6 = MyBase.Columns("6d6")
            Me.column5d6 = MyBase.Columns("5d6")
            Me.column4d6 = MyBase.Columns("4d6")
            Me.column3d6 = MyBase.Columns("3d6")
            Me.column2d6 = MyBase.Columns("2d6")
            Me.column1d6 = MyBase.Columns("1d6")
            Me.column31d5 = MyBase.Columns("31d5")
            Me.column30d5 = MyBase.Columns("30d5")
            Me.column29d5 = MyBase.Columns("29d5")
            Me.column28d5 = MyBase.Columns("28d5")
            Me.column27d5 = MyBase.Columns("27d5")
            Me.column26d5 = MyBase.Columns("26d5")
            Me.column25d5 = MyBase.Columns("25d5")
            Me.column24d5 = MyBase.Columns("24d5")
            Me.column23d5 = MyBase.Columns("23d5")
            Me.column22d5 = MyBase.Columns("22d5")
            Me.column21d5 = MyBase.Columns("21d5")
            Me.column20d5 = MyBase.Columns("20d5")
            Me.column19d5 = MyBase.Columns("19d5")
            Me.column18d5 = MyBase.Columns("18d5")
            Me.column17d5 = MyBase.Columns("17d5")
            Me.column16d5 = MyBase.Columns("16d5")
            Me.column15d5 = MyBase.Columns("15d5")
            Me.column14d5 = MyBase.Columns("14d5")
            Me.column13d5 = MyBase.Columns("13d5")
            Me.column12d5 = MyBase.Columns("12d5")
            Me.column11d5 = MyBase.Columns("11d5")
            Me.column10d5 = MyBase.Columns("10d5")
            Me.column9d5 = MyBase.Columns("9d5")
            Me.column8d5 = MyBase.Columns("8d5")
            Me.column7d5 = MyBase.Columns("7d5")
            Me.column6d5 = MyBase.Columns("6d5")
            Me.column5d5 = MyBase.Columns("5d5")
            Me.column4d5 = MyBase.Columns("4d5")
            Me.column3d5 = MyBase.Columns("3d5")
            Me.column2d5 = MyBase.Columns("2d5")
            Me.column1d5 = MyBase.Columns("1d5")
            Me.column31d3 = MyBase.Columns("31d3")
            Me.column30d3 = MyBase.Columns("30d3")
            Me.column29d3 = MyBase.Columns("29d3")
            Me.column28d3 = MyBase.Columns("28d3")
            Me.column27d3 = MyBase.Columns("27d3")
            Me.column26d3 = MyBase.Columns("26d3")
            Me.column25d3 = MyBase.Columns("25d3")
            Me.column24d3 = MyBase.Columns("24d3")
            Me.column23d3 = MyBase.Columns("23d3")
            Me.column22d3 = MyBase.Columns("22d3")
            Me.column21d3 = MyBase.Columns("21d3")
            Me.column20d3 = MyBase.Columns("20d3")
            Me.column19d3 = MyBase.Columns("19d3")
            Me.column18d3 = MyBase.Columns("18d3")
            Me.column17d3 = MyBase.Columns("17d3")
            Me.column16d3 = MyBase.Columns("16d3")
            Me.column15d3 = MyBase.Columns("15d3")
            Me.column14d3 = MyBase.Columns("14d3")
            Me.column13d3 = MyBase.Columns("13d3")
            Me.column12d3 = MyBase.Columns("12d3")
            Me.column11d3 = MyBase.Columns("11d3")
            Me.column10d3 = MyBase.Columns("10d3")
            Me.column9d3 = MyBase.Columns("9d3")
            Me.column8d3 = MyBase.Columns("8d3")
            Me.column7d3 = MyBase.Columns("7d3")
            Me.column6d3 = MyBase.Columns("6d3")
            Me.column5d3 = MyBase.Columns("5d3")
            Me.column4d3 = MyBase.Columns("4d3")
            Me.column3d3 = MyBase.Columns("3d3")
            Me.column2d3 = MyBase.Columns("2d3")
            Me.column1d3 = MyBase.Columns("1d3")
            Me.column28d4 = MyBase.Columns("28d4")
            Me.column31d4 = MyBase.Columns("31d4")
            Me.column30d4 = MyBase.Columns("30d4")
            Me.column29d4 = MyBase.Columns("29d4")
            Me.column27d4 = MyBase.Columns("27d4")
            Me.column26d4 = MyBase.Columns("26d4")
            Me.column25d4 = MyBase.Columns("25d4")
            Me.column24d4 = MyBase.Columns("24d4")
            Me.column23d4 = MyBase.Columns("23d4")
            Me.column22d4 = MyBase.Columns("22d4")
            Me.column21d4 = MyBase.Columns("21d4")
            Me.column20d4 = MyBase.Columns("20d4")
            Me.column19d4 = MyBase.Columns("19d4")
            Me.column18d4 = MyBase.Columns("18d4")
            Me.column17d4 = MyBase.Columns("17d4")
            Me.column16d4 = MyBase.Columns("16d4")
            Me.column15d4 = MyBase.Columns("15d4")
            Me.column14d4 = MyBase.Columns("14d4")
            Me.column13d4 = MyBase.Columns("13d4")
            Me.column12d4 = MyBase.Columns("12d4")
            Me.column11d4 = MyBase.Columns("11d4")
            Me.column10d4 = MyBase.Columns("10d4")
            Me.column9d4 = MyBase.Columns("9d4")
            Me.column8d4 = MyBase.Columns("8d4")
            Me.column7d4 = MyBase.Columns("7d4")
            Me.column6d4 = MyBase.Columns("6d4")
            Me.column5d4 = MyBase.Columns("5d4")
            Me.column4d4 = MyBase.Columns("4d4")
            Me.column3d4 = MyBase.Columns("3d4")
            Me.column2d4 = MyBase.Columns("2d4")
            Me.column1d4 = MyBase.Columns("1d4")
            Me.column31d2 = MyBase.Columns("31d2")
            Me.column30d2 = MyBase.Columns("30d2")
            Me.column29d2 = MyBase.Columns("29d2")
            Me.column28d2 = MyBase.Columns("28d2")
            Me.column27d2 = MyBase.Columns("27d2")
            Me.column26d2 = MyBase.Columns("26d2")
            Me.column25d2 = MyBase.Columns("25d2")
            Me.column24d2 = MyBase.Columns("24d2")
            Me.column23d2 = MyBase.Columns("23d2")
            Me.column22d2 = MyBase.Columns("22d2")
            Me.column21d2 = MyBase.Columns("21d2")
            Me.column20d2 = MyBase.Columns("20d2")
            Me.column19d2 = MyBase.Columns("19d2")
            Me.column18d2 = MyBase.Columns("18d2")
            Me.column1d7 = MyBase.Columns("1d7")
            Me.column2d7 = MyBase.Columns("2d7")
            Me.column3d7 = MyBase.Columns("3d7")
            Me.column4d7 = MyBase.Columns("4d7")
            Me.column5d7 = MyBase.Columns("5d7")
            Me.column6d7 = MyBase.Columns("6d7")
            Me.column7d7 = MyBase.Columns("7d7")
            Me.column8d7 = MyBase.Columns("8d7")
            Me.column9d7 = MyBase.Columns("9d7")
            Me.column10d7 = MyBase.Columns("10d7")
            Me.column11d7 = MyBase.Columns("11d7")
            Me.column12d7 = MyBase.Columns("12d7")
            Me.column13d7 = MyBase.Columns("13d7")
            Me.column14d7 = MyBase.Columns("14d7")
            Me.column15d7 = MyBase.Columns("15d7")
            Me.column16d7 = MyBase.Columns("16d7")
            Me.column17d7 = MyBase.Columns("17d7")
            Me.column18d7 = MyBase.Columns("18d7")
            Me.column19d7 = MyBase.Columns("19d7")
            Me.column20d7 = MyBase.Columns("20d7")
            Me.column21d7 = MyBase.Columns("21d7")
            Me.column22d7 = MyBase.Columns("22d7")
            Me.column23d7 = MyBase.Columns("23d7")
            Me.column24d7 = MyBase.Columns("24d7")
            Me.column27d7 = MyBase.Columns("27d7")
            Me.column26d7 = MyBase.Columns("26d7")
            Me.column25d7 = MyBase.Columns("25d7")
            Me.column28d7 = MyBase.Columns("28d7")
            Me.column30d7 = MyBase.Columns("30d7")
            Me.column29d7 = MyBase.Columns("29d7")
            Me.column31d7 = MyBase.Columns("31d7")
            Me.column17d2 = MyBase.Columns("17d2")
            Me.columnPresentDays = MyBase.Columns("PresentDays")
            Me.columnAbsentDays = MyBase.Columns("AbsentDays")
            Me.columnHolidays = MyBase.Columns("Holidays")
            Me.columnWeeklyOff = MyBase.Columns("WeeklyOff")
            Me.columnLeaveDays = MyBase.Columns("LeaveDays")
            Me.columnWeeklyOffPresent = MyBase.Columns("WeeklyOffPresent")
            Me.columnHolidayPresent = MyBase.Columns("HolidayPresent")
            Me.columnLogRecords = MyBase.Columns("LogRecords")
            Me.columnCL = MyBase.Columns("CL")
            Me.columnSL = MyBase.Columns("SL")
            Me.columnPL = MyBase.Columns("PL")
            Me.columnOtherLeave = MyBase.Columns("OtherLeave")
            Me.columnSex = MyBase.Columns("Sex")
            Me.columnAge = MyBase.Columns("Age")
            Me.columnShiftBeginTime = MyBase.Columns("ShiftBeginTime")
            Me.columnShiftEndTime = MyBase.Columns("ShiftEndTime")
            Me.columnLeaveBalance = MyBase.Columns("LeaveBalance")
            Me.columnLeaveTaken = MyBase.Columns("LeaveTaken")
            Me.columnBreakBeginTime = MyBase.Columns("BreakBeginTime")
            Me.columnBreakEndTime = MyBase.Columns("BreakEndTime")
            Me.columnBreakDuration = MyBase.Columns("BreakDuration")
            Me.columnTotalWeekendHours = MyBase.Columns("TotalWeekendHours")
            Me.columnDaysOnWhichWeekEndWorked = MyBase.Columns("DaysOnWhichWeekEndWorked")
            Me.columnDesignation = MyBase.Columns("Designation")
            Me.columnMonthName = MyBase.Columns("MonthName")
            Me.columnDOJ = MyBase.Columns("DOJ")
            Me.columnGrade = MyBase.Columns("Grade")
            Me.columnTeam = MyBase.Columns("Team")
            Me.columnLocation = MyBase.Columns("Location")
            Me.columnCategory = MyBase.Columns("Category")
            Me.columnEmployementType = MyBase.Columns("EmployementType")
            Me.columnPayDays = MyBase.Columns("PayDays")
            Me.columnLateBy = MyBase.Columns("LateBy")
            Me.columnEarlyBy = MyBase.Columns("EarlyBy")
            Me.columnTotalDays = MyBase.Columns("TotalDays")
        End Sub
        
    End Class
    
End Class
