Partial Public Class AttendanceDetails
    Inherits Global.System.Data.DataSet
    
    Partial Public Class AttendanceLogRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAttendanceLog = CType(Me.Table,AttendanceLogDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployeeCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.EmployeeCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployeeCode' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.EmployeeCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployeeName() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.EmployeeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployeeName' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.EmployeeNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployementType() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.EmployementTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployementType' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.EmployementTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Department() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.DepartmentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Department' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.DepartmentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Category() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.CategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Category' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.CategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Company() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.CompanyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Company' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.CompanyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AttendanceDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.AttendanceDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AttendanceDate' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.AttendanceDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShiftDuration() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.ShiftDurationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShiftDuration' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.ShiftDurationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShiftName() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.ShiftNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShiftName' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.ShiftNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShiftBeginTime() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.ShiftBeginTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShiftBeginTime' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.ShiftBeginTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShiftEndTime() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.ShiftEndTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShiftEndTime' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.ShiftEndTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InTime() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.InTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InTime' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.InTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OutTime() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.OutTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OutTime' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.OutTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Duration() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.DurationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Duration' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.DurationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LateBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.LateByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LateBy' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.LateByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EarlyBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.EarlyByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EarlyBy' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.EarlyByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PunchRecords() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.PunchRecordsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PunchRecords' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.PunchRecordsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OverTime() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.OverTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OverTime' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.OverTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Designation() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.DesignationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Designation' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.DesignationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StatusCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.StatusCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StatusCode' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.StatusCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.StatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Status' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Present() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.PresentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Present' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.PresentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Absent() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.AbsentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Absent' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.AbsentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WeeklyOff() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.WeeklyOffColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WeeklyOff' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.WeeklyOffColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Holiday() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.HolidayColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Holiday' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.HolidayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsOnLeave() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.IsOnLeaveColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsOnLeave' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.IsOnLeaveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeaveType() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.LeaveTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LeaveType' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.LeaveTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeaveRemarks() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.LeaveRemarksColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LeaveRemarks' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.LeaveRemarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeaveDuration() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.LeaveDurationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LeaveDuration' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.LeaveDurationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OutdoorDuration() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.OutdoorDurationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OutdoorDuration' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.OutdoorDurationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OutDoorRemarks() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.OutDoorRemarksColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OutDoorRemarks' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.OutDoorRemarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Duration1() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.Duration1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Duration1' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.Duration1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsMissedOutPunch() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.IsMissedOutPunchColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsMissedOutPunch' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.IsMissedOutPunchColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.TotalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.TotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DayStatus() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.DayStatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DayStatus' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.DayStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsApproved() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.IsApprovedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsApproved' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.IsApprovedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ApprovedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.ApprovedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ApprovedBy' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.ApprovedByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remarks() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.RemarksColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remarks' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.RemarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InDuration() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.InDurationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InDuration' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.InDurationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OutDuration() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.OutDurationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OutDuration' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.OutDurationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WeeklyOffPresent() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.WeeklyOffPresentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WeeklyOffPresent' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.WeeklyOffPresentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HolidayPresent() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.HolidayPresentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HolidayPresent' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.HolidayPresentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsonOD() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.IsonODColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsonOD' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.IsonODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InDevice() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttendanceLog.InDeviceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InDevice' in table 'AttendanceLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttendanceLog.InDeviceColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
