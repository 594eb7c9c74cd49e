Option Strict Off
Option Explicit On

Partial Public Class AttendanceDetails
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EmployeeAttendanceRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_7d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._7d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_7d3Null()
            Me(Me.tableEmployeeAttendance._7d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_6d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._6d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_6d3Null()
            Me(Me.tableEmployeeAttendance._6d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_5d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._5d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_5d3Null()
            Me(Me.tableEmployeeAttendance._5d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_4d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._4d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_4d3Null()
            Me(Me.tableEmployeeAttendance._4d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_3d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._3d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_3d3Null()
            Me(Me.tableEmployeeAttendance._3d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_2d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._2d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_2d3Null()
            Me(Me.tableEmployeeAttendance._2d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_1d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._1d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_1d3Null()
            Me(Me.tableEmployeeAttendance._1d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_28d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._28d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_28d4Null()
            Me(Me.tableEmployeeAttendance._28d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_31d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._31d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_31d4Null()
            Me(Me.tableEmployeeAttendance._31d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_30d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._30d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_30d4Null()
            Me(Me.tableEmployeeAttendance._30d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_29d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._29d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_29d4Null()
            Me(Me.tableEmployeeAttendance._29d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_27d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._27d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_27d4Null()
            Me(Me.tableEmployeeAttendance._27d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_26d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._26d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_26d4Null()
            Me(Me.tableEmployeeAttendance._26d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_25d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._25d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_25d4Null()
            Me(Me.tableEmployeeAttendance._25d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_24d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._24d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_24d4Null()
            Me(Me.tableEmployeeAttendance._24d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_23d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._23d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_23d4Null()
            Me(Me.tableEmployeeAttendance._23d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_22d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._22d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_22d4Null()
            Me(Me.tableEmployeeAttendance._22d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_21d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._21d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_21d4Null()
            Me(Me.tableEmployeeAttendance._21d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_20d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._20d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_20d4Null()
            Me(Me.tableEmployeeAttendance._20d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_19d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._19d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_19d4Null()
            Me(Me.tableEmployeeAttendance._19d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_18d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._18d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_18d4Null()
            Me(Me.tableEmployeeAttendance._18d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_17d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._17d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_17d4Null()
            Me(Me.tableEmployeeAttendance._17d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_16d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._16d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_16d4Null()
            Me(Me.tableEmployeeAttendance._16d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_15d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._15d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_15d4Null()
            Me(Me.tableEmployeeAttendance._15d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_14d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._14d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_14d4Null()
            Me(Me.tableEmployeeAttendance._14d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_13d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._13d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_13d4Null()
            Me(Me.tableEmployeeAttendance._13d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_12d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._12d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_12d4Null()
            Me(Me.tableEmployeeAttendance._12d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_11d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._11d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_11d4Null()
            Me(Me.tableEmployeeAttendance._11d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_10d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._10d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_10d4Null()
            Me(Me.tableEmployeeAttendance._10d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_9d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._9d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_9d4Null()
            Me(Me.tableEmployeeAttendance._9d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_8d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._8d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_8d4Null()
            Me(Me.tableEmployeeAttendance._8d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_7d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._7d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_7d4Null()
            Me(Me.tableEmployeeAttendance._7d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_6d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._6d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_6d4Null()
            Me(Me.tableEmployeeAttendance._6d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_5d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._5d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_5d4Null()
            Me(Me.tableEmployeeAttendance._5d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_4d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._4d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_4d4Null()
            Me(Me.tableEmployeeAttendance._4d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_3d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._3d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_3d4Null()
            Me(Me.tableEmployeeAttendance._3d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_2d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._2d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_2d4Null()
            Me(Me.tableEmployeeAttendance._2d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_1d4Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._1d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_1d4Null()
            Me(Me.tableEmployeeAttendance._1d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_31d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._31d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_31d2Null()
            Me(Me.tableEmployeeAttendance._31d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_30d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._30d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_30d2Null()
            Me(Me.tableEmployeeAttendance._30d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_29d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._29d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_29d2Null()
            Me(Me.tableEmployeeAttendance._29d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_28d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._28d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_28d2Null()
            Me(Me.tableEmployeeAttendance._28d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_27d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._27d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_27d2Null()
            Me(Me.tableEmployeeAttendance._27d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_26d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._26d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_26d2Null()
            Me(Me.tableEmployeeAttendance._26d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_25d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._25d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_25d2Null()
            Me(Me.tableEmployeeAttendance._25d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_24d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._24d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_24d2Null()
            Me(Me.tableEmployeeAttendance._24d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_23d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._23d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_23d2Null()
            Me(Me.tableEmployeeAttendance._23d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_22d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._22d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_22d2Null()
            Me(Me.tableEmployeeAttendance._22d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_21d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._21d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_21d2Null()
            Me(Me.tableEmployeeAttendance._21d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_20d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._20d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_20d2Null()
            Me(Me.tableEmployeeAttendance._20d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_19d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._19d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_19d2Null()
            Me(Me.tableEmployeeAttendance._19d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_18d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._18d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_18d2Null()
            Me(Me.tableEmployeeAttendance._18d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_1d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._1d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_1d7Null()
            Me(Me.tableEmployeeAttendance._1d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_2d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._2d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_2d7Null()
            Me(Me.tableEmployeeAttendance._2d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_3d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._3d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_3d7Null()
            Me(Me.tableEmployeeAttendance._3d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_4d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._4d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_4d7Null()
            Me(Me.tableEmployeeAttendance._4d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_5d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._5d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_5d7Null()
            Me(Me.tableEmployeeAttendance._5d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_6d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._6d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_6d7Null()
            Me(Me.tableEmployeeAttendance._6d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_7d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._7d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_7d7Null()
            Me(Me.tableEmployeeAttendance._7d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_8d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._8d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_8d7Null()
            Me(Me.tableEmployeeAttendance._8d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_9d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._9d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_9d7Null()
            Me(Me.tableEmployeeAttendance._9d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_10d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._10d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_10d7Null()
            Me(Me.tableEmployeeAttendance._10d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_11d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._11d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_11d7Null()
            Me(Me.tableEmployeeAttendance._11d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_12d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._12d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_12d7Null()
            Me(Me.tableEmployeeAttendance._12d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_13d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._13d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_13d7Null()
            Me(Me.tableEmployeeAttendance._13d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_14d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._14d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_14d7Null()
            Me(Me.tableEmployeeAttendance._14d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_15d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._15d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_15d7Null()
            Me(Me.tableEmployeeAttendance._15d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_16d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._16d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_16d7Null()
            Me(Me.tableEmployeeAttendance._16d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_17d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._17d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_17d7Null()
            Me(Me.tableEmployeeAttendance._17d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_18d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._18d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_18d7Null()
            Me(Me.tableEmployeeAttendance._18d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_19d7Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._19d7Column)
        End Function
        
    End Class
    
End Class
