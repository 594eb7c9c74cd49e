Option Strict Off
Option Explicit On

Partial Public Class AttendanceDetails
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EmployeeAttendanceRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_23Null()
            Me(Me.tableEmployeeAttendance._23Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_24Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._24Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_24Null()
            Me(Me.tableEmployeeAttendance._24Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_25Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._25Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_25Null()
            Me(Me.tableEmployeeAttendance._25Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_26Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._26Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_26Null()
            Me(Me.tableEmployeeAttendance._26Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_27Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._27Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_27Null()
            Me(Me.tableEmployeeAttendance._27Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_28Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._28Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_28Null()
            Me(Me.tableEmployeeAttendance._28Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_29Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._29Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_29Null()
            Me(Me.tableEmployeeAttendance._29Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_30Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._30Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_30Null()
            Me(Me.tableEmployeeAttendance._30Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_31Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._31Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_31Null()
            Me(Me.tableEmployeeAttendance._31Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_1d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._1d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_1d1Null()
            Me(Me.tableEmployeeAttendance._1d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_2d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._2d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_2d1Null()
            Me(Me.tableEmployeeAttendance._2d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_3d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._3d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_3d1Null()
            Me(Me.tableEmployeeAttendance._3d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_4d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._4d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_4d1Null()
            Me(Me.tableEmployeeAttendance._4d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_5d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._5d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_5d1Null()
            Me(Me.tableEmployeeAttendance._5d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_6d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._6d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_6d1Null()
            Me(Me.tableEmployeeAttendance._6d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_7d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._7d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_7d1Null()
            Me(Me.tableEmployeeAttendance._7d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_8d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._8d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_8d1Null()
            Me(Me.tableEmployeeAttendance._8d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_9d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._9d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_9d1Null()
            Me(Me.tableEmployeeAttendance._9d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_10d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._10d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_10d1Null()
            Me(Me.tableEmployeeAttendance._10d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_11d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._11d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_11d1Null()
            Me(Me.tableEmployeeAttendance._11d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_12d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._12d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_12d1Null()
            Me(Me.tableEmployeeAttendance._12d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_13d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._13d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_13d1Null()
            Me(Me.tableEmployeeAttendance._13d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_14d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._14d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_14d1Null()
            Me(Me.tableEmployeeAttendance._14d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_15d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._15d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_15d1Null()
            Me(Me.tableEmployeeAttendance._15d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_16d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._16d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_16d1Null()
            Me(Me.tableEmployeeAttendance._16d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_17d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._17d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_17d1Null()
            Me(Me.tableEmployeeAttendance._17d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_18d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._18d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_18d1Null()
            Me(Me.tableEmployeeAttendance._18d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_19d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._19d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_19d1Null()
            Me(Me.tableEmployeeAttendance._19d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_20d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._20d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_20d1Null()
            Me(Me.tableEmployeeAttendance._20d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_21d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._21d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_21d1Null()
            Me(Me.tableEmployeeAttendance._21d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_22d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._22d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_22d1Null()
            Me(Me.tableEmployeeAttendance._22d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_23d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._23d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_23d1Null()
            Me(Me.tableEmployeeAttendance._23d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_24d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._24d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_24d1Null()
            Me(Me.tableEmployeeAttendance._24d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_25d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._25d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_25d1Null()
            Me(Me.tableEmployeeAttendance._25d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_26d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._26d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_26d1Null()
            Me(Me.tableEmployeeAttendance._26d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_27d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._27d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_27d1Null()
            Me(Me.tableEmployeeAttendance._27d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_28d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._28d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_28d1Null()
            Me(Me.tableEmployeeAttendance._28d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_29d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._29d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_29d1Null()
            Me(Me.tableEmployeeAttendance._29d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_30d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._30d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_30d1Null()
            Me(Me.tableEmployeeAttendance._30d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_31d1Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._31d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_31d1Null()
            Me(Me.tableEmployeeAttendance._31d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_1d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._1d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_1d2Null()
            Me(Me.tableEmployeeAttendance._1d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_2d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._2d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_2d2Null()
            Me(Me.tableEmployeeAttendance._2d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_3d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._3d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_3d2Null()
            Me(Me.tableEmployeeAttendance._3d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_4d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._4d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_4d2Null()
            Me(Me.tableEmployeeAttendance._4d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_5d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._5d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_5d2Null()
            Me(Me.tableEmployeeAttendance._5d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_6d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._6d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_6d2Null()
            Me(Me.tableEmployeeAttendance._6d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_7d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._7d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_7d2Null()
            Me(Me.tableEmployeeAttendance._7d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_8d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._8d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_8d2Null()
            Me(Me.tableEmployeeAttendance._8d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_9d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._9d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_9d2Null()
            Me(Me.tableEmployeeAttendance._9d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_10d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._10d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_10d2Null()
            Me(Me.tableEmployeeAttendance._10d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_11d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._11d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_11d2Null()
            Me(Me.tableEmployeeAttendance._11d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_12d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._12d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_12d2Null()
            Me(Me.tableEmployeeAttendance._12d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_13d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._13d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_13d2Null()
            Me(Me.tableEmployeeAttendance._13d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_14d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._14d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_14d2Null()
            Me(Me.tableEmployeeAttendance._14d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_15d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._15d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_15d2Null()
            Me(Me.tableEmployeeAttendance._15d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_16d2Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._16d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_16d2Null()
            Me(Me.tableEmployeeAttendance._16d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_31d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._31d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_31d6Null()
            Me(Me.tableEmployeeAttendance._31d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_30d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._30d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_30d6Null()
            Me(Me.tableEmployeeAttendance._30d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_29d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._29d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_29d6Null()
            Me(Me.tableEmployeeAttendance._29d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_28d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._28d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_28d6Null()
            Me(Me.tableEmployeeAttendance._28d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_27d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._27d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_27d6Null()
            Me(Me.tableEmployeeAttendance._27d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_26d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._26d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_26d6Null()
            Me(Me.tableEmployeeAttendance._26d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_25d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._25d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_25d6Null()
            Me(Me.tableEmployeeAttendance._25d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_23d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._23d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_23d6Null()
            Me(Me.tableEmployeeAttendance._23d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_24d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._24d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_24d6Null()
            Me(Me.tableEmployeeAttendance._24d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_22d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._22d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_22d6Null()
            Me(Me.tableEmployeeAttendance._22d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_21d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._21d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_21d6Null()
            Me(Me.tableEmployeeAttendance._21d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_20d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._20d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_20d6Null()
            Me(Me.tableEmployeeAttendance._20d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_19d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._19d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_19d6Null()
            Me(Me.tableEmployeeAttendance._19d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_18d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._18d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_18d6Null()
            Me(Me.tableEmployeeAttendance._18d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_17d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._17d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_17d6Null()
            Me(Me.tableEmployeeAttendance._17d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_16d6Null() As Boolean
            Return Me.IsNull(Me.tableEmployeeAttendance._16d6Column)
        End Function
        
    End Class
    
End Class
