Partial Public Class AttendanceDetails
    Inherits Global.System.Data.DataSet

    Partial Public Class AttendanceLogDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LeaveRemarksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeaveRemarks
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LeaveDurationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeaveDuration
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OutdoorDurationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOutdoorDuration
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OutDoorRemarksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOutDoorRemarks
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Duration1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDuration1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsMissedOutPunchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsMissedOutPunch
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotal
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DayStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDayStatus
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsApprovedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsApproved
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ApprovedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApprovedBy
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RemarksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemarks
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InDurationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInDuration
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OutDurationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOutDuration
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WeeklyOffPresentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWeeklyOffPresent
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HolidayPresentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHolidayPresent
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsonODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsonOD
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InDeviceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInDevice
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OutDeviceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOutDevice
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GradeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrade
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TeamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTeam
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocation
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LastPunchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastPunch
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DirectionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDirection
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As AttendanceLogRow
            Get
                Return CType(Me.Rows(index),AttendanceLogRow)
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddAttendanceLogRow(ByVal row As AttendanceLogRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddAttendanceLogRow( _
                    ByVal EmployeeCode As String,  _
                    ByVal EmployeeName As String,  _
                    ByVal EmployementType As String,  _
                    ByVal Department As String,  _
                    ByVal Category As String,  _
                    ByVal Company As String,  _
                    ByVal AttendanceDate As String,  _
                    ByVal ShiftDuration As String,  _
                    ByVal ShiftName As String,  _
                    ByVal ShiftBeginTime As String,  _
                    ByVal ShiftEndTime As String,  _
                    ByVal InTime As String,  _
                    ByVal OutTime As String,  _
                    ByVal Duration As String,  _
                    ByVal LateBy As String,  _
                    ByVal EarlyBy As String,  _
                    ByVal PunchRecords As String,  _
                    ByVal OverTime As String,  _
                    ByVal Designation As String,  _
                    ByVal StatusCode As String,  _
                    ByVal Status As String,  _
                    ByVal Present As String,  _
                    ByVal Absent As String,  _
                    ByVal WeeklyOff As String,  _
                    ByVal Holiday As String,  _
                    ByVal IsOnLeave As String,  _
                    ByVal LeaveType As String,  _
                    ByVal LeaveRemarks As String,  _
                    ByVal LeaveDuration As String,  _
                    ByVal OutdoorDuration As String,  _
                    ByVal OutDoorRemarks As String,  _
                    ByVal Duration1 As String,  _
                    ByVal IsMissedOutPunch As String,  _
                    ByVal Total As String,  _
                    ByVal DayStatus As String,  _
                    ByVal IsApproved As String,  _
                    ByVal ApprovedBy As String,  _
                    ByVal Remarks As String,  _
                    ByVal InDuration As String,  _
                    ByVal OutDuration As String,  _
                    ByVal WeeklyOffPresent As String,  _
                    ByVal HolidayPresent As String,  _
                    ByVal IsonOD As String,  _
                    ByVal InDevice As String,  _
                    ByVal OutDevice As String,  _
                    ByVal Grade As String,  _
                    ByVal Team As String,  _
                    ByVal Location As String,  _
                    ByVal LastPunch As String,  _
                    ByVal Direction As String) As AttendanceLogRow
            Dim rowAttendanceLogRow As AttendanceLogRow = CType(Me.NewRow,AttendanceLogRow)
            Dim columnValuesArray() As Object = New Object() {EmployeeCode, EmployeeName, EmployementType, Department, Category, Company, AttendanceDate, ShiftDuration, ShiftName, ShiftBeginTime, ShiftEndTime, InTime, OutTime, Duration, LateBy, EarlyBy, PunchRecords, OverTime, Designation, StatusCode, Status, Present, Absent, WeeklyOff, Holiday, IsOnLeave, LeaveType, LeaveRemarks, LeaveDuration, OutdoorDuration, OutDoorRemarks, Duration1, IsMissedOutPunch, Total, DayStatus, IsApproved, ApprovedBy, Remarks, InDuration, OutDuration, WeeklyOffPresent, HolidayPresent, IsonOD, InDevice, OutDevice, Grade, Team, Location, LastPunch, Direction}
            rowAttendanceLogRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAttendanceLogRow)
            Return rowAttendanceLogRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AttendanceLogDataTable = CType(MyBase.Clone,AttendanceLogDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AttendanceLogDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnEmployeeCode = MyBase.Columns("EmployeeCode")
            Me.columnEmployeeName = MyBase.Columns("EmployeeName")
            Me.columnEmployementType = MyBase.Columns("EmployementType")
            Me.columnDepartment = MyBase.Columns("Department")
            Me.columnCategory = MyBase.Columns("Category")
            Me.columnCompany = MyBase.Columns("Company")
            Me.columnAttendanceDate = MyBase.Columns("AttendanceDate")
            Me.columnShiftDuration = MyBase.Columns("ShiftDuration")
            Me.columnShiftName = MyBase.Columns("ShiftName")
            Me.columnShiftBeginTime = MyBase.Columns("ShiftBeginTime")
            Me.columnShiftEndTime = MyBase.Columns("ShiftEndTime")
            Me.columnInTime = MyBase.Columns("InTime")
            Me.columnOutTime = MyBase.Columns("OutTime")
            Me.columnDuration = MyBase.Columns("Duration")
            Me.columnLateBy = MyBase.Columns("LateBy")
            Me.columnEarlyBy = MyBase.Columns("EarlyBy")
            Me.columnPunchRecords = MyBase.Columns("PunchRecords")
            Me.columnOverTime = MyBase.Columns("OverTime")
            Me.columnDesignation = MyBase.Columns("Designation")
            Me.columnStatusCode = MyBase.Columns("StatusCode")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnPresent = MyBase.Columns("Present")
            Me.columnAbsent = MyBase.Columns("Absent")
            Me.columnWeeklyOff = MyBase.Columns("WeeklyOff")
            Me.columnHoliday = MyBase.Columns("Holiday")
            Me.columnIsOnLeave = MyBase.Columns("IsOnLeave")
            Me.columnLeaveType = MyBase.Columns("LeaveType")
            Me.columnLeaveRemarks = MyBase.Columns("LeaveRemarks")
            Me.columnLeaveDuration = MyBase.Columns("LeaveDuration")
            Me.columnOutdoorDuration = MyBase.Columns("OutdoorDuration")
            Me.columnOutDoorRemarks = MyBase.Columns("OutDoorRemarks")
            Me.columnDuration1 = MyBase.Columns("Duration1")
            Me.columnIsMissedOutPunch = MyBase.Columns("IsMissedOutPunch")
            Me.columnTotal = MyBase.Columns("Total")
            Me.columnDayStatus = MyBase.Columns("DayStatus")
            Me.columnIsApproved = MyBase.Columns("IsApproved")
            Me.columnApprovedBy = MyBase.Columns("ApprovedBy")
            Me.columnRemarks = MyBase.Columns("Remarks")
            Me.columnInDuration = MyBase.Columns("InDuration")
            Me.columnOutDuration = MyBase.Columns("OutDuration")
            Me.columnWeeklyOffPresent = MyBase.Columns("WeeklyOffPresent")
            Me.columnHolidayPresent = MyBase.Columns("HolidayPresent")
            Me.columnIsonOD = MyBase.Columns("IsonOD")
            Me.columnInDevice = MyBase.Columns("InDevice")
            Me.columnOutDevice = MyBase.Columns("OutDevice")
            Me.columnGrade = MyBase.Columns("Grade")
            Me.columnTeam = MyBase.Columns("Team")
            Me.columnLocation = MyBase.Columns("Location")
            Me.columnLastPunch = MyBase.Columns("LastPunch")
            Me.columnDirection = MyBase.Columns("Direction")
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
            Me.columnAttendanceDate = New Global.System.Data.DataColumn("AttendanceDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAttendanceDate)
            Me.columnShiftDuration = New Global.System.Data.DataColumn("ShiftDuration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShiftDuration)
            Me.columnShiftName = New Global.System.Data.DataColumn("ShiftName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShiftName)
            Me.columnShiftBeginTime = New Global.System.Data.DataColumn("ShiftBeginTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShiftBeginTime)
            Me.columnShiftEndTime = New Global.System.Data.DataColumn("ShiftEndTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShiftEndTime)
            Me.columnInTime = New Global.System.Data.DataColumn("InTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInTime)
            Me.columnOutTime = New Global.System.Data.DataColumn("OutTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutTime)
            Me.columnDuration = New Global.System.Data.DataColumn("Duration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDuration)
            Me.columnLateBy = New Global.System.Data.DataColumn("LateBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLateBy)
            Me.columnEarlyBy = New Global.System.Data.DataColumn("EarlyBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarlyBy)
            Me.columnPunchRecords = New Global.System.Data.DataColumn("PunchRecords", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPunchRecords)
            Me.columnOverTime = New Global.System.Data.DataColumn("OverTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOverTime)
            Me.columnDesignation = New Global.System.Data.DataColumn("Designation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDesignation)
            Me.columnStatusCode = New Global.System.Data.DataColumn("StatusCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatusCode)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnPresent = New Global.System.Data.DataColumn("Present", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPresent)
            Me.columnAbsent = New Global.System.Data.DataColumn("Absent", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAbsent)
            Me.columnWeeklyOff = New Global.System.Data.DataColumn("WeeklyOff", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWeeklyOff)
            Me.columnHoliday = New Global.System.Data.DataColumn("Holiday", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHoliday)
            Me.columnIsOnLeave = New Global.System.Data.DataColumn("IsOnLeave", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsOnLeave)
            Me.columnLeaveType = New Global.System.Data.DataColumn("LeaveType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeaveType)
            Me.columnLeaveRemarks = New Global.System.Data.DataColumn("LeaveRemarks", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeaveRemarks)
            Me.columnLeaveDuration = New Global.System.Data.DataColumn("LeaveDuration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeaveDuration)
            Me.columnOutdoorDuration = New Global.System.Data.DataColumn("OutdoorDuration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutdoorDuration)
            Me.columnOutDoorRemarks = New Global.System.Data.DataColumn("OutDoorRemarks", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutDoorRemarks)
            Me.columnDuration1 = New Global.System.Data.DataColumn("Duration1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDuration1)
            Me.columnIsMissedOutPunch = New Global.System.Data.DataColumn("IsMissedOutPunch", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsMissedOutPunch)
            Me.columnTotal = New Global.System.Data.DataColumn("Total", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotal)
            Me.columnDayStatus = New Global.System.Data.DataColumn("DayStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDayStatus)
            Me.columnIsApproved = New Global.System.Data.DataColumn("IsApproved", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsApproved)
            Me.columnApprovedBy = New Global.System.Data.DataColumn("ApprovedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApprovedBy)
            Me.columnRemarks = New Global.System.Data.DataColumn("Remarks", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemarks)
            Me.columnInDuration = New Global.System.Data.DataColumn("InDuration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInDuration)
            Me.columnOutDuration = New Global.System.Data.DataColumn("OutDuration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutDuration)
            Me.columnWeeklyOffPresent = New Global.System.Data.DataColumn("WeeklyOffPresent", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWeeklyOffPresent)
            Me.columnHolidayPresent = New Global.System.Data.DataColumn("HolidayPresent", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHolidayPresent)
            Me.columnIsonOD = New Global.System.Data.DataColumn("IsonOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsonOD)
            Me.columnInDevice = New Global.System.Data.DataColumn("InDevice", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInDevice)
            Me.columnOutDevice = New Global.System.Data.DataColumn("OutDevice", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutDevice)
            Me.columnGrade = New Global.System.Data.DataColumn("Grade", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrade)
            Me.columnTeam = New Global.System.Data.DataColumn("Team", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTeam)
            Me.columnLocation = New Global.System.Data.DataColumn("Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocation)
            Me.columnLastPunch = New Global.System.Data.DataColumn("LastPunch", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastPunch)
            Me.columnDirection = New Global.System.Data.DataColumn("Direction", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDirection)
            Me.columnPresent.Caption = "Column1"
            Me.columnAbsent.Caption = "Column1"
            Me.columnWeeklyOff.Caption = "Column1"
            Me.columnHoliday.Caption = "Column1"
            Me.columnIsOnLeave.Caption = "Column1"
            Me.columnLeaveType.Caption = "Column1"
            Me.columnLeaveRemarks.Caption = "Column1"
            Me.columnLeaveDuration.Caption = "Column1"
            Me.columnOutdoorDuration.Caption = "Column1"
            Me.columnOutDoorRemarks.Caption = "Column1"
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewAttendanceLogRow() As AttendanceLogRow
            Return CType(Me.NewRow,AttendanceLogRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AttendanceLogRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AttendanceLogRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.AttendanceLogRowChangedEvent) Is Nothing) Then
                RaiseEvent AttendanceLogRowChanged(Me, New AttendanceLogRowChangeEvent(CType(e.Row,AttendanceLogRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.AttendanceLogRowChangingEvent) Is Nothing) Then
                RaiseEvent AttendanceLogRowChanging(Me, New AttendanceLogRowChangeEvent(CType(e.Row,AttendanceLogRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.AttendanceLogRowDeletedEvent) Is Nothing) Then
                RaiseEvent AttendanceLogRowDeleted(Me, New AttendanceLogRowChangeEvent(CType(e.Row,AttendanceLogRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.AttendanceLogRowDeletingEvent) Is Nothing) Then
                RaiseEvent AttendanceLogRowDeleting(Me, New AttendanceLogRowChangeEvent(CType(e.Row,AttendanceLogRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveAttendanceLogRow(ByVal row As AttendanceLogRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As AttendanceDetails = New AttendanceDetails()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "AttendanceLogDataTable"
            type.Attributes.Add(attribute2)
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
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ReportDetailsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnReportName As Global.System.Data.DataColumn

        Private columnFromDate As Global.System.Data.DataColumn

        Private columnToDate As Global.System.Data.DataColumn

        Private columnPrintDate As Global.System.Data.DataColumn

        Private columnUserName As Global.System.Data.DataColumn

        Private columnUserRole As Global.System.Data.DataColumn

        Private columnMonth As Global.System.Data.DataColumn

        Private columnGroupType As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ReportDetails"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Event ReportDetailsRowChanging As ReportDetailsRowChangeEventHandler

        Public Event ReportDetailsRowChanged As ReportDetailsRowChangeEventHandler

        Public Event ReportDetailsRowDeleting As ReportDetailsRowChangeEventHandler

        Public Event ReportDetailsRowDeleted As ReportDetailsRowChangeEventHandler

    End Class

End Class
