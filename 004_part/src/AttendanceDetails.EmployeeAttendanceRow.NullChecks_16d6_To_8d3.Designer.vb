Option Strict Off
Option Explicit On

Partial Public Class AttendanceDetails
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EmployeeAttendanceRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_16d6Null()
            Me(Me.tableEmployeeAttendance._16d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_15d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._15d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_15d6Null()
            Me(Me.tableEmployeeAttendance._15d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_14d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._14d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_14d6Null()
            Me(Me.tableEmployeeAttendance._14d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_13d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._13d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_13d6Null()
            Me(Me.tableEmployeeAttendance._13d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_12d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._12d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_12d6Null()
            Me(Me.tableEmployeeAttendance._12d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_11d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._11d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_11d6Null()
            Me(Me.tableEmployeeAttendance._11d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_10d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._10d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_10d6Null()
            Me(Me.tableEmployeeAttendance._10d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_9d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._9d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_9d6Null()
            Me(Me.tableEmployeeAttendance._9d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_8d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._8d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_8d6Null()
            Me(Me.tableEmployeeAttendance._8d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_7d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._7d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_7d6Null()
            Me(Me.tableEmployeeAttendance._7d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_6d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._6d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_6d6Null()
            Me(Me.tableEmployeeAttendance._6d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_5d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._5d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_5d6Null()
            Me(Me.tableEmployeeAttendance._5d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_4d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._4d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_4d6Null()
            Me(Me.tableEmployeeAttendance._4d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_3d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._3d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_3d6Null()
            Me(Me.tableEmployeeAttendance._3d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_2d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._2d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_2d6Null()
            Me(Me.tableEmployeeAttendance._2d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_1d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._1d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_1d6Null()
            Me(Me.tableEmployeeAttendance._1d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_31d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._31d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_31d5Null()
            Me(Me.tableEmployeeAttendance._31d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_30d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._30d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_30d5Null()
            Me(Me.tableEmployeeAttendance._30d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_29d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._29d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_29d5Null()
            Me(Me.tableEmployeeAttendance._29d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_28d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._28d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_28d5Null()
            Me(Me.tableEmployeeAttendance._28d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_27d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._27d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_27d5Null()
            Me(Me.tableEmployeeAttendance._27d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_26d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._26d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_26d5Null()
            Me(Me.tableEmployeeAttendance._26d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_25d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._25d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_25d5Null()
            Me(Me.tableEmployeeAttendance._25d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_24d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._24d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_24d5Null()
            Me(Me.tableEmployeeAttendance._24d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_23d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._23d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_23d5Null()
            Me(Me.tableEmployeeAttendance._23d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_22d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._22d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_22d5Null()
            Me(Me.tableEmployeeAttendance._22d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_21d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._21d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_21d5Null()
            Me(Me.tableEmployeeAttendance._21d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_20d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._20d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_20d5Null()
            Me(Me.tableEmployeeAttendance._20d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_19d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._19d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_19d5Null()
            Me(Me.tableEmployeeAttendance._19d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_18d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._18d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_18d5Null()
            Me(Me.tableEmployeeAttendance._18d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_17d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._17d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_17d5Null()
            Me(Me.tableEmployeeAttendance._17d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_16d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._16d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_16d5Null()
            Me(Me.tableEmployeeAttendance._16d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_15d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._15d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_15d5Null()
            Me(Me.tableEmployeeAttendance._15d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_14d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._14d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_14d5Null()
            Me(Me.tableEmployeeAttendance._14d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_13d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._13d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_13d5Null()
            Me(Me.tableEmployeeAttendance._13d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_12d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._12d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_12d5Null()
            Me(Me.tableEmployeeAttendance._12d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_11d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._11d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_11d5Null()
            Me(Me.tableEmployeeAttendance._11d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_10d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._10d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_10d5Null()
            Me(Me.tableEmployeeAttendance._10d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_9d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._9d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_9d5Null()
            Me(Me.tableEmployeeAttendance._9d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_8d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._8d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_8d5Null()
            Me(Me.tableEmployeeAttendance._8d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_7d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._7d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_7d5Null()
            Me(Me.tableEmployeeAttendance._7d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_6d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._6d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_6d5Null()
            Me(Me.tableEmployeeAttendance._6d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_5d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._5d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_5d5Null()
            Me(Me.tableEmployeeAttendance._5d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_4d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._4d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_4d5Null()
            Me(Me.tableEmployeeAttendance._4d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_3d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._3d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_3d5Null()
            Me(Me.tableEmployeeAttendance._3d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_2d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._2d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_2d5Null()
            Me(Me.tableEmployeeAttendance._2d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_1d5Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._1d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_1d5Null()
            Me(Me.tableEmployeeAttendance._1d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_31d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._31d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_31d3Null()
            Me(Me.tableEmployeeAttendance._31d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_30d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._30d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_30d3Null()
            Me(Me.tableEmployeeAttendance._30d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_29d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._29d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_29d3Null()
            Me(Me.tableEmployeeAttendance._29d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_28d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._28d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_28d3Null()
            Me(Me.tableEmployeeAttendance._28d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_27d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._27d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_27d3Null()
            Me(Me.tableEmployeeAttendance._27d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_26d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._26d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_26d3Null()
            Me(Me.tableEmployeeAttendance._26d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_25d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._25d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_25d3Null()
            Me(Me.tableEmployeeAttendance._25d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_24d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._24d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_24d3Null()
            Me(Me.tableEmployeeAttendance._24d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_23d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._23d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_23d3Null()
            Me(Me.tableEmployeeAttendance._23d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_22d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._22d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_22d3Null()
            Me(Me.tableEmployeeAttendance._22d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_21d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._21d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_21d3Null()
            Me(Me.tableEmployeeAttendance._21d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_20d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._20d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_20d3Null()
            Me(Me.tableEmployeeAttendance._20d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_19d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._19d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_19d3Null()
            Me(Me.tableEmployeeAttendance._19d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_18d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._18d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_18d3Null()
            Me(Me.tableEmployeeAttendance._18d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_17d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._17d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_17d3Null()
            Me(Me.tableEmployeeAttendance._17d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_16d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._16d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_16d3Null()
            Me(Me.tableEmployeeAttendance._16d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_15d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._15d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_15d3Null()
            Me(Me.tableEmployeeAttendance._15d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_14d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._14d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_14d3Null()
            Me(Me.tableEmployeeAttendance._14d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_13d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._13d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_13d3Null()
            Me(Me.tableEmployeeAttendance._13d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_12d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._12d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_12d3Null()
            Me(Me.tableEmployeeAttendance._12d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_11d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._11d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_11d3Null()
            Me(Me.tableEmployeeAttendance._11d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_10d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._10d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_10d3Null()
            Me(Me.tableEmployeeAttendance._10d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_9d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._9d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_9d3Null()
            Me(Me.tableEmployeeAttendance._9d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_8d3Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._8d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_8d3Null()
            Me(Me.tableEmployeeAttendance._8d3Column) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
