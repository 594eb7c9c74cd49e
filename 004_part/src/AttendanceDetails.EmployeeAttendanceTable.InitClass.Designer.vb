Option Strict Off
Option Explicit On

Partial Public Class AttendanceDetails
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EmployeeAttendanceDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnEmployeeId = New Global.System.Data.DataColumn("EmployeeId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeId)
            Me.columnEmployeeCode = New Global.System.Data.DataColumn("EmployeeCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeCode)
            Me.columnEmployeeName = New Global.System.Data.DataColumn("EmployeeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeName)
            Me.columnDepartment = New Global.System.Data.DataColumn("Department", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepartment)
            Me.columnCompany = New Global.System.Data.DataColumn("Company", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompany)
            Me.column1 = New Global.System.Data.DataColumn("1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column1")
            Me.column1.ExtendedProperties.Add("Generator_UserColumnName", "1")
            MyBase.Columns.Add(Me.column1)
            Me.column2 = New Global.System.Data.DataColumn("2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column2")
            Me.column2.ExtendedProperties.Add("Generator_UserColumnName", "2")
            MyBase.Columns.Add(Me.column2)
            Me.column3 = New Global.System.Data.DataColumn("3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column3")
            Me.column3.ExtendedProperties.Add("Generator_UserColumnName", "3")
            MyBase.Columns.Add(Me.column3)
            Me.column4 = New Global.System.Data.DataColumn("4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column4")
            Me.column4.ExtendedProperties.Add("Generator_UserColumnName", "4")
            MyBase.Columns.Add(Me.column4)
            Me.column5 = New Global.System.Data.DataColumn("5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column5")
            Me.column5.ExtendedProperties.Add("Generator_UserColumnName", "5")
            MyBase.Columns.Add(Me.column5)
            Me.column6 = New Global.System.Data.DataColumn("6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column6")
            Me.column6.ExtendedProperties.Add("Generator_UserColumnName", "6")
            MyBase.Columns.Add(Me.column6)
            Me.column7 = New Global.System.Data.DataColumn("7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column7")
            Me.column7.ExtendedProperties.Add("Generator_UserColumnName", "7")
            MyBase.Columns.Add(Me.column7)
            Me.column8 = New Global.System.Data.DataColumn("8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column8.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column8")
            Me.column8.ExtendedProperties.Add("Generator_UserColumnName", "8")
            MyBase.Columns.Add(Me.column8)
            Me.column9 = New Global.System.Data.DataColumn("9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column9.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column9")
            Me.column9.ExtendedProperties.Add("Generator_UserColumnName", "9")
            MyBase.Columns.Add(Me.column9)
            Me.column10 = New Global.System.Data.DataColumn("10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column10.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column10")
            Me.column10.ExtendedProperties.Add("Generator_UserColumnName", "10")
            MyBase.Columns.Add(Me.column10)
            Me.column11 = New Global.System.Data.DataColumn("11", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column11.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column11")
            Me.column11.ExtendedProperties.Add("Generator_UserColumnName", "11")
            MyBase.Columns.Add(Me.column11)
            Me.column12 = New Global.System.Data.DataColumn("12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column12.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column12")
            Me.column12.ExtendedProperties.Add("Generator_UserColumnName", "12")
            MyBase.Columns.Add(Me.column12)
            Me.column13 = New Global.System.Data.DataColumn("13", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column13.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column13")
            Me.column13.ExtendedProperties.Add("Generator_UserColumnName", "13")
            MyBase.Columns.Add(Me.column13)
            Me.column14 = New Global.System.Data.DataColumn("14", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column14.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column14")
            Me.column14.ExtendedProperties.Add("Generator_UserColumnName", "14")
            MyBase.Columns.Add(Me.column14)
            Me.column15 = New Global.System.Data.DataColumn("15", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column15.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column15")
            Me.column15.ExtendedProperties.Add("Generator_UserColumnName", "15")
            MyBase.Columns.Add(Me.column15)
            Me.column16 = New Global.System.Data.DataColumn("16", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column16.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column16")
            Me.column16.ExtendedProperties.Add("Generator_UserColumnName", "16")
            MyBase.Columns.Add(Me.column16)
            Me.column17 = New Global.System.Data.DataColumn("17", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column17.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column17")
            Me.column17.ExtendedProperties.Add("Generator_UserColumnName", "17")
            MyBase.Columns.Add(Me.column17)
            Me.column18 = New Global.System.Data.DataColumn("18", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column18.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column18")
            Me.column18.ExtendedProperties.Add("Generator_UserColumnName", "18")
            MyBase.Columns.Add(Me.column18)
            Me.column19 = New Global.System.Data.DataColumn("19", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column19.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column19")
            Me.column19.ExtendedProperties.Add("Generator_UserColumnName", "19")
            MyBase.Columns.Add(Me.column19)
            Me.column20 = New Global.System.Data.DataColumn("20", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column20.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column20")
            Me.column20.ExtendedProperties.Add("Generator_UserColumnName", "20")
            MyBase.Columns.Add(Me.column20)
            Me.column21 = New Global.System.Data.DataColumn("21", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column21.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column21")
            Me.column21.ExtendedProperties.Add("Generator_UserColumnName", "21")
            MyBase.Columns.Add(Me.column21)
            Me.column22 = New Global.System.Data.DataColumn("22", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column22.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column22")
            Me.column22.ExtendedProperties.Add("Generator_UserColumnName", "22")
            MyBase.Columns.Add(Me.column22)
            Me.column23 = New Global.System.Data.DataColumn("23", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column23.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column23")
            Me.column23.ExtendedProperties.Add("Generator_UserColumnName", "23")
            MyBase.Columns.Add(Me.column23)
            Me.column24 = New Global.System.Data.DataColumn("24", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column24.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column24")
            Me.column24.ExtendedProperties.Add("Generator_UserColumnName", "24")
            MyBase.Columns.Add(Me.column24)
            Me.column25 = New Global.System.Data.DataColumn("25", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column25.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column25")
            Me.column25.ExtendedProperties.Add("Generator_UserColumnName", "25")
            MyBase.Columns.Add(Me.column25)
            Me.column26 = New Global.System.Data.DataColumn("26", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column26.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column26")
            Me.column26.ExtendedProperties.Add("Generator_UserColumnName", "26")
            MyBase.Columns.Add(Me.column26)
            Me.column27 = New Global.System.Data.DataColumn("27", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column27.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column27")
            Me.column27.ExtendedProperties.Add("Generator_UserColumnName", "27")
            MyBase.Columns.Add(Me.column27)
            Me.column28 = New Global.System.Data.DataColumn("28", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column28.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column28")
            Me.column28.ExtendedProperties.Add("Generator_UserColumnName", "28")
            MyBase.Columns.Add(Me.column28)
            Me.column29 = New Global.System.Data.DataColumn("29", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column29.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column29")
            Me.column29.ExtendedProperties.Add("Generator_UserColumnName", "29")
            MyBase.Columns.Add(Me.column29)
            Me.column30 = New Global.System.Data.DataColumn("30", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column30.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column30")
            Me.column30.ExtendedProperties.Add("Generator_UserColumnName", "30")
            MyBase.Columns.Add(Me.column30)
            Me.column31 = New Global.System.Data.DataColumn("31", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column31.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column31")
            Me.column31.ExtendedProperties.Add("Generator_UserColumnName", "31")
            MyBase.Columns.Add(Me.column31)
            Me.column1d1 = New Global.System.Data.DataColumn("1d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column1d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column1d1")
            Me.column1d1.ExtendedProperties.Add("Generator_UserColumnName", "1d1")
            MyBase.Columns.Add(Me.column1d1)
            Me.column2d1 = New Global.System.Data.DataColumn("2d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column2d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column2d1")
            Me.column2d1.ExtendedProperties.Add("Generator_UserColumnName", "2d1")
            MyBase.Columns.Add(Me.column2d1)
            Me.column3d1 = New Global.System.Data.DataColumn("3d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column3d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column3d1")
            Me.column3d1.ExtendedProperties.Add("Generator_UserColumnName", "3d1")
            MyBase.Columns.Add(Me.column3d1)
            Me.column4d1 = New Global.System.Data.DataColumn("4d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column4d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column4d1")
            Me.column4d1.ExtendedProperties.Add("Generator_UserColumnName", "4d1")
            MyBase.Columns.Add(Me.column4d1)
            Me.column5d1 = New Global.System.Data.DataColumn("5d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column5d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column5d1")
            Me.column5d1.ExtendedProperties.Add("Generator_UserColumnName", "5d1")
            MyBase.Columns.Add(Me.column5d1)
            Me.column6d1 = New Global.System.Data.DataColumn("6d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column6d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column6d1")
            Me.column6d1.ExtendedProperties.Add("Generator_UserColumnName", "6d1")
            MyBase.Columns.Add(Me.column6d1)
            Me.column7d1 = New Global.System.Data.DataColumn("7d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column7d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column7d1")
            Me.column7d1.ExtendedProperties.Add("Generator_UserColumnName", "7d1")
            MyBase.Columns.Add(Me.column7d1)
            Me.column8d1 = New Global.System.Data.DataColumn("8d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column8d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column8d1")
            Me.column8d1.ExtendedProperties.Add("Generator_UserColumnName", "8d1")
            MyBase.Columns.Add(Me.column8d1)
            Me.column9d1 = New Global.System.Data.DataColumn("9d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column9d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column9d1")
            Me.column9d1.ExtendedProperties.Add("Generator_UserColumnName", "9d1")
            MyBase.Columns.Add(Me.column9d1)
            Me.column10d1 = New Global.System.Data.DataColumn("10d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column10d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column10d1")
            Me.column10d1.ExtendedProperties.Add("Generator_UserColumnName", "10d1")
            MyBase.Columns.Add(Me.column10d1)
            Me.column11d1 = New Global.System.Data.DataColumn("11d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column11d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column11d1")
            Me.column11d1.ExtendedProperties.Add("Generator_UserColumnName", "11d1")
            MyBase.Columns.Add(Me.column11d1)
            Me.column12d1 = New Global.System.Data.DataColumn("12d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column12d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column12d1")
            Me.column12d1.ExtendedProperties.Add("Generator_UserColumnName", "12d1")
            MyBase.Columns.Add(Me.column12d1)
            Me.column13d1 = New Global.System.Data.DataColumn("13d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column13d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column13d1")
            Me.column13d1.ExtendedProperties.Add("Generator_UserColumnName", "13d1")
            MyBase.Columns.Add(Me.column13d1)
            Me.column14d1 = New Global.System.Data.DataColumn("14d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column14d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column14d1")
            Me.column14d1.ExtendedProperties.Add("Generator_UserColumnName", "14d1")
            MyBase.Columns.Add(Me.column14d1)
            Me.column15d1 = New Global.System.Data.DataColumn("15d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column15d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column15d1")
            Me.column15d1.ExtendedProperties.Add("Generator_UserColumnName", "15d1")
            MyBase.Columns.Add(Me.column15d1)
            Me.column16d1 = New Global.System.Data.DataColumn("16d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column16d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column16d1")
            Me.column16d1.ExtendedProperties.Add("Generator_UserColumnName", "16d1")
            MyBase.Columns.Add(Me.column16d1)
            Me.column17d1 = New Global.System.Data.DataColumn("17d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column17d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column17d1")
            Me.column17d1.ExtendedProperties.Add("Generator_UserColumnName", "17d1")
            MyBase.Columns.Add(Me.column17d1)
            Me.column18d1 = New Global.System.Data.DataColumn("18d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column18d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column18d1")
            Me.column18d1.ExtendedProperties.Add("Generator_UserColumnName", "18d1")
            MyBase.Columns.Add(Me.column18d1)
            Me.column19d1 = New Global.System.Data.DataColumn("19d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column19d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column19d1")
            Me.column19d1.ExtendedProperties.Add("Generator_UserColumnName", "19d1")
            MyBase.Columns.Add(Me.column19d1)
            Me.column20d1 = New Global.System.Data.DataColumn("20d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column20d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column20d1")
            Me.column20d1.ExtendedProperties.Add("Generator_UserColumnName", "20d1")
            MyBase.Columns.Add(Me.column20d1)
            Me.column21d1 = New Global.System.Data.DataColumn("21d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column21d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column21d1")
            Me.column21d1.ExtendedProperties.Add("Generator_UserColumnName", "21d1")
            MyBase.Columns.Add(Me.column21d1)
            Me.column22d1 = New Global.System.Data.DataColumn("22d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column22d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column22d1")
            Me.column22d1.ExtendedProperties.Add("Generator_UserColumnName", "22d1")
            MyBase.Columns.Add(Me.column22d1)
            Me.column23d1 = New Global.System.Data.DataColumn("23d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column23d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column23d1")
            Me.column23d1.ExtendedProperties.Add("Generator_UserColumnName", "23d1")
            MyBase.Columns.Add(Me.column23d1)
            Me.column24d1 = New Global.System.Data.DataColumn("24d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column24d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column24d1")
            Me.column24d1.ExtendedProperties.Add("Generator_UserColumnName", "24d1")
            MyBase.Columns.Add(Me.column24d1)
            Me.column25d1 = New Global.System.Data.DataColumn("25d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column25d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column25d1")
            Me.column25d1.ExtendedProperties.Add("Generator_UserColumnName", "25d1")
            MyBase.Columns.Add(Me.column25d1)
            Me.column26d1 = New Global.System.Data.DataColumn("26d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column26d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column26d1")
            Me.column26d1.ExtendedProperties.Add("Generator_UserColumnName", "26d1")
            MyBase.Columns.Add(Me.column26d1)
            Me.column27d1 = New Global.System.Data.DataColumn("27d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column27d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column27d1")
            Me.column27d1.ExtendedProperties.Add("Generator_UserColumnName", "27d1")
            MyBase.Columns.Add(Me.column27d1)
            Me.column28d1 = New Global.System.Data.DataColumn("28d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column28d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column28d1")
            Me.column28d1.ExtendedProperties.Add("Generator_UserColumnName", "28d1")
            MyBase.Columns.Add(Me.column28d1)
            Me.column29d1 = New Global.System.Data.DataColumn("29d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column29d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column29d1")
            Me.column29d1.ExtendedProperties.Add("Generator_UserColumnName", "29d1")
            MyBase.Columns.Add(Me.column29d1)
            Me.column30d1 = New Global.System.Data.DataColumn("30d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column30d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column30d1")
            Me.column30d1.ExtendedProperties.Add("Generator_UserColumnName", "30d1")
            MyBase.Columns.Add(Me.column30d1)
            Me.column31d1 = New Global.System.Data.DataColumn("31d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column31d1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column31d1")
            Me.column31d1.ExtendedProperties.Add("Generator_UserColumnName", "31d1")
            MyBase.Columns.Add(Me.column31d1)
            Me.column1d2 = New Global.System.Data.DataColumn("1d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column1d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column1d2")
            Me.column1d2.ExtendedProperties.Add("Generator_UserColumnName", "1d2")
            MyBase.Columns.Add(Me.column1d2)
            Me.column2d2 = New Global.System.Data.DataColumn("2d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column2d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column2d2")
            Me.column2d2.ExtendedProperties.Add("Generator_UserColumnName", "2d2")
            MyBase.Columns.Add(Me.column2d2)
            Me.column3d2 = New Global.System.Data.DataColumn("3d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column3d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column3d2")
            Me.column3d2.ExtendedProperties.Add("Generator_UserColumnName", "3d2")
            MyBase.Columns.Add(Me.column3d2)
            Me.column4d2 = New Global.System.Data.DataColumn("4d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column4d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column4d2")
            Me.column4d2.ExtendedProperties.Add("Generator_UserColumnName", "4d2")
            MyBase.Columns.Add(Me.column4d2)
            Me.column5d2 = New Global.System.Data.DataColumn("5d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column5d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column5d2")
            Me.column5d2.ExtendedProperties.Add("Generator_UserColumnName", "5d2")
            MyBase.Columns.Add(Me.column5d2)
            Me.column6d2 = New Global.System.Data.DataColumn("6d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column6d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column6d2")
            Me.column6d2.ExtendedProperties.Add("Generator_UserColumnName", "6d2")
            MyBase.Columns.Add(Me.column6d2)
            Me.column7d2 = New Global.System.Data.DataColumn("7d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column7d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column7d2")
            Me.column7d2.ExtendedProperties.Add("Generator_UserColumnName", "7d2")
            MyBase.Columns.Add(Me.column7d2)
            Me.column8d2 = New Global.System.Data.DataColumn("8d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column8d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column8d2")
            Me.column8d2.ExtendedProperties.Add("Generator_UserColumnName", "8d2")
            MyBase.Columns.Add(Me.column8d2)
            Me.column9d2 = New Global.System.Data.DataColumn("9d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column9d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column9d2")
            Me.column9d2.ExtendedProperties.Add("Generator_UserColumnName", "9d2")
            MyBase.Columns.Add(Me.column9d2)
            Me.column10d2 = New Global.System.Data.DataColumn("10d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column10d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column10d2")
            Me.column10d2.ExtendedProperties.Add("Generator_UserColumnName", "10d2")
            MyBase.Columns.Add(Me.column10d2)
            Me.column11d2 = New Global.System.Data.DataColumn("11d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column11d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column11d2")
            Me.column11d2.ExtendedProperties.Add("Generator_UserColumnName", "11d2")
            MyBase.Columns.Add(Me.column11d2)
            Me.column12d2 = New Global.System.Data.DataColumn("12d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column12d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column12d2")
            Me.column12d2.ExtendedProperties.Add("Generator_UserColumnName", "12d2")
            MyBase.Columns.Add(Me.column12d2)
            Me.column13d2 = New Global.System.Data.DataColumn("13d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column13d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column13d2")
            Me.column13d2.ExtendedProperties.Add("Generator_UserColumnName", "13d2")
            MyBase.Columns.Add(Me.column13d2)
            Me.column14d2 = New Global.System.Data.DataColumn("14d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column14d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column14d2")
            Me.column14d2.ExtendedProperties.Add("Generator_UserColumnName", "14d2")
            MyBase.Columns.Add(Me.column14d2)
            Me.column15d2 = New Global.System.Data.DataColumn("15d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column15d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column15d2")
            Me.column15d2.ExtendedProperties.Add("Generator_UserColumnName", "15d2")
            MyBase.Columns.Add(Me.column15d2)
            Me.column16d2 = New Global.System.Data.DataColumn("16d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column16d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column16d2")
            Me.column16d2.ExtendedProperties.Add("Generator_UserColumnName", "16d2")
            MyBase.Columns.Add(Me.column16d2)
            Me.column31d6 = New Global.System.Data.DataColumn("31d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column31d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column31d6")
            Me.column31d6.ExtendedProperties.Add("Generator_UserColumnName", "31d6")
            MyBase.Columns.Add(Me.column31d6)
            Me.column30d6 = New Global.System.Data.DataColumn("30d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column30d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column30d6")
            Me.column30d6.ExtendedProperties.Add("Generator_UserColumnName", "30d6")
            MyBase.Columns.Add(Me.column30d6)
            Me.column29d6 = New Global.System.Data.DataColumn("29d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column29d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column29d6")
            Me.column29d6.ExtendedProperties.Add("Generator_UserColumnName", "29d6")
            MyBase.Columns.Add(Me.column29d6)
            Me.column28d6 = New Global.System.Data.DataColumn("28d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column28d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column28d6")
            Me.column28d6.ExtendedProperties.Add("Generator_UserColumnName", "28d6")
            MyBase.Columns.Add(Me.column28d6)
            Me.column27d6 = New Global.System.Data.DataColumn("27d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column27d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column27d6")
            Me.column27d6.ExtendedProperties.Add("Generator_UserColumnName", "27d6")
            MyBase.Columns.Add(Me.column27d6)
            Me.column26d6 = New Global.System.Data.DataColumn("26d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column26d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column26d6")
            Me.column26d6.ExtendedProperties.Add("Generator_UserColumnName", "26d6")
            MyBase.Columns.Add(Me.column26d6)
            Me.column25d6 = New Global.System.Data.DataColumn("25d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column25d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column25d6")
            Me.column25d6.ExtendedProperties.Add("Generator_UserColumnName", "25d6")
            MyBase.Columns.Add(Me.column25d6)
            Me.column23d6 = New Global.System.Data.DataColumn("23d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column23d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column23d6")
            Me.column23d6.ExtendedProperties.Add("Generator_UserColumnName", "23d6")
            MyBase.Columns.Add(Me.column23d6)
            Me.column24d6 = New Global.System.Data.DataColumn("24d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column24d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column24d6")
            Me.column24d6.ExtendedProperties.Add("Generator_UserColumnName", "24d6")
            MyBase.Columns.Add(Me.column24d6)
            Me.column22d6 = New Global.System.Data.DataColumn("22d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column22d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column22d6")
            Me.column22d6.ExtendedProperties.Add("Generator_UserColumnName", "22d6")
            MyBase.Columns.Add(Me.column22d6)
            Me.column21d6 = New Global.System.Data.DataColumn("21d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column21d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column21d6")
            Me.column21d6.ExtendedProperties.Add("Generator_UserColumnName", "21d6")
            MyBase.Columns.Add(Me.column21d6)
            Me.column20d6 = New Global.System.Data.DataColumn("20d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column20d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column20d6")
            Me.column20d6.ExtendedProperties.Add("Generator_UserColumnName", "20d6")
            MyBase.Columns.Add(Me.column20d6)
            Me.column19d6 = New Global.System.Data.DataColumn("19d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column19d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column19d6")
            Me.column19d6.ExtendedProperties.Add("Generator_UserColumnName", "19d6")
            MyBase.Columns.Add(Me.column19d6)
            Me.column18d6 = New Global.System.Data.DataColumn("18d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column18d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column18d6")
            Me.column18d6.ExtendedProperties.Add("Generator_UserColumnName", "18d6")
            MyBase.Columns.Add(Me.column18d6)
            Me.column17d6 = New Global.System.Data.DataColumn("17d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column17d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column17d6")
            Me.column17d6.ExtendedProperties.Add("Generator_UserColumnName", "17d6")
            MyBase.Columns.Add(Me.column17d6)
            Me.column16d6 = New Global.System.Data.DataColumn("16d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column16d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column16d6")
            Me.column16d6.ExtendedProperties.Add("Generator_UserColumnName", "16d6")
            MyBase.Columns.Add(Me.column16d6)
            Me.column15d6 = New Global.System.Data.DataColumn("15d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column15d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column15d6")
            Me.column15d6.ExtendedProperties.Add("Generator_UserColumnName", "15d6")
            MyBase.Columns.Add(Me.column15d6)
            Me.column14d6 = New Global.System.Data.DataColumn("14d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column14d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column14d6")
            Me.column14d6.ExtendedProperties.Add("Generator_UserColumnName", "14d6")
            MyBase.Columns.Add(Me.column14d6)
            Me.column13d6 = New Global.System.Data.DataColumn("13d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column13d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column13d6")
            Me.column13d6.ExtendedProperties.Add("Generator_UserColumnName", "13d6")
            MyBase.Columns.Add(Me.column13d6)
            Me.column12d6 = New Global.System.Data.DataColumn("12d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column12d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column12d6")
            Me.column12d6.ExtendedProperties.Add("Generator_UserColumnName", "12d6")
            MyBase.Columns.Add(Me.column12d6)
            Me.column11d6 = New Global.System.Data.DataColumn("11d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column11d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column11d6")
            Me.column11d6.ExtendedProperties.Add("Generator_UserColumnName", "11d6")
            MyBase.Columns.Add(Me.column11d6)
            Me.column10d6 = New Global.System.Data.DataColumn("10d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column10d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column10d6")
            Me.column10d6.ExtendedProperties.Add("Generator_UserColumnName", "10d6")
            MyBase.Columns.Add(Me.column10d6)
            Me.column9d6 = New Global.System.Data.DataColumn("9d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column9d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column9d6")
            Me.column9d6.ExtendedProperties.Add("Generator_UserColumnName", "9d6")
            MyBase.Columns.Add(Me.column9d6)
            Me.column8d6 = New Global.System.Data.DataColumn("8d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column8d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column8d6")
            Me.column8d6.ExtendedProperties.Add("Generator_UserColumnName", "8d6")
            MyBase.Columns.Add(Me.column8d6)
            Me.column7d6 = New Global.System.Data.DataColumn("7d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column7d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column7d6")
            Me.column7d6.ExtendedProperties.Add("Generator_UserColumnName", "7d6")
            MyBase.Columns.Add(Me.column7d6)
            Me.column6d6 = New Global.System.Data.DataColumn("6d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column6d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column6d6")
            Me.column6d6.ExtendedProperties.Add("Generator_UserColumnName", "6d6")
            MyBase.Columns.Add(Me.column6d6)
            Me.column5d6 = New Global.System.Data.DataColumn("5d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column5d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column5d6")
            Me.column5d6.ExtendedProperties.Add("Generator_UserColumnName", "5d6")
            MyBase.Columns.Add(Me.column5d6)
            Me.column4d6 = New Global.System.Data.DataColumn("4d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column4d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column4d6")
            Me.column4d6.ExtendedProperties.Add("Generator_UserColumnName", "4d6")
            MyBase.Columns.Add(Me.column4d6)
            Me.column3d6 = New Global.System.Data.DataColumn("3d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column3d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column3d6")
            Me.column3d6.ExtendedProperties.Add("Generator_UserColumnName", "3d6")
            MyBase.Columns.Add(Me.column3d6)
            Me.column2d6 = New Global.System.Data.DataColumn("2d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column2d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column2d6")
            Me.column2d6.ExtendedProperties.Add("Generator_UserColumnName", "2d6")
            MyBase.Columns.Add(Me.column2d6)
            Me.column1d6 = New Global.System.Data.DataColumn("1d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column1d6.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column1d6")
            Me.column1d6.ExtendedProperties.Add("Generator_UserColumnName", "1d6")
            MyBase.Columns.Add(Me.column1d6)
            Me.column31d5 = New Global.System.Data.DataColumn("31d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column31d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column31d5")
            Me.column31d5.ExtendedProperties.Add("Generator_UserColumnName", "31d5")
            MyBase.Columns.Add(Me.column31d5)
            Me.column30d5 = New Global.System.Data.DataColumn("30d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column30d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column30d5")
            Me.column30d5.ExtendedProperties.Add("Generator_UserColumnName", "30d5")
            MyBase.Columns.Add(Me.column30d5)
            Me.column29d5 = New Global.System.Data.DataColumn("29d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column29d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column29d5")
            Me.column29d5.ExtendedProperties.Add("Generator_UserColumnName", "29d5")
            MyBase.Columns.Add(Me.column29d5)
            Me.column28d5 = New Global.System.Data.DataColumn("28d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column28d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column28d5")
            Me.column28d5.ExtendedProperties.Add("Generator_UserColumnName", "28d5")
            MyBase.Columns.Add(Me.column28d5)
            Me.column27d5 = New Global.System.Data.DataColumn("27d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column27d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column27d5")
            Me.column27d5.ExtendedProperties.Add("Generator_UserColumnName", "27d5")
            MyBase.Columns.Add(Me.column27d5)
            Me.column26d5 = New Global.System.Data.DataColumn("26d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column26d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column26d5")
            Me.column26d5.ExtendedProperties.Add("Generator_UserColumnName", "26d5")
            MyBase.Columns.Add(Me.column26d5)
            Me.column25d5 = New Global.System.Data.DataColumn("25d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column25d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column25d5")
            Me.column25d5.ExtendedProperties.Add("Generator_UserColumnName", "25d5")
            MyBase.Columns.Add(Me.column25d5)
            Me.column24d5 = New Global.System.Data.DataColumn("24d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column24d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column24d5")
            Me.column24d5.ExtendedProperties.Add("Generator_UserColumnName", "24d5")
            MyBase.Columns.Add(Me.column24d5)
            Me.column23d5 = New Global.System.Data.DataColumn("23d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column23d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column23d5")
            Me.column23d5.ExtendedProperties.Add("Generator_UserColumnName", "23d5")
            MyBase.Columns.Add(Me.column23d5)
            Me.column22d5 = New Global.System.Data.DataColumn("22d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column22d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column22d5")
            Me.column22d5.ExtendedProperties.Add("Generator_UserColumnName", "22d5")
            MyBase.Columns.Add(Me.column22d5)
            Me.column21d5 = New Global.System.Data.DataColumn("21d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column21d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column21d5")
            Me.column21d5.ExtendedProperties.Add("Generator_UserColumnName", "21d5")
            MyBase.Columns.Add(Me.column21d5)
            Me.column20d5 = New Global.System.Data.DataColumn("20d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column20d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column20d5")
            Me.column20d5.ExtendedProperties.Add("Generator_UserColumnName", "20d5")
            MyBase.Columns.Add(Me.column20d5)
            Me.column19d5 = New Global.System.Data.DataColumn("19d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column19d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column19d5")
            Me.column19d5.ExtendedProperties.Add("Generator_UserColumnName", "19d5")
            MyBase.Columns.Add(Me.column19d5)
            Me.column18d5 = New Global.System.Data.DataColumn("18d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column18d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column18d5")
            Me.column18d5.ExtendedProperties.Add("Generator_UserColumnName", "18d5")
            MyBase.Columns.Add(Me.column18d5)
            Me.column17d5 = New Global.System.Data.DataColumn("17d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column17d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column17d5")
            Me.column17d5.ExtendedProperties.Add("Generator_UserColumnName", "17d5")
            MyBase.Columns.Add(Me.column17d5)
            Me.column16d5 = New Global.System.Data.DataColumn("16d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column16d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column16d5")
            Me.column16d5.ExtendedProperties.Add("Generator_UserColumnName", "16d5")
            MyBase.Columns.Add(Me.column16d5)
            Me.column15d5 = New Global.System.Data.DataColumn("15d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column15d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column15d5")
            Me.column15d5.ExtendedProperties.Add("Generator_UserColumnName", "15d5")
            MyBase.Columns.Add(Me.column15d5)
            Me.column14d5 = New Global.System.Data.DataColumn("14d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column14d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column14d5")
            Me.column14d5.ExtendedProperties.Add("Generator_UserColumnName", "14d5")
            MyBase.Columns.Add(Me.column14d5)
            Me.column13d5 = New Global.System.Data.DataColumn("13d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column13d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column13d5")
            Me.column13d5.ExtendedProperties.Add("Generator_UserColumnName", "13d5")
            MyBase.Columns.Add(Me.column13d5)
            Me.column12d5 = New Global.System.Data.DataColumn("12d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column12d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column12d5")
            Me.column12d5.ExtendedProperties.Add("Generator_UserColumnName", "12d5")
            MyBase.Columns.Add(Me.column12d5)
            Me.column11d5 = New Global.System.Data.DataColumn("11d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column11d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column11d5")
            Me.column11d5.ExtendedProperties.Add("Generator_UserColumnName", "11d5")
            MyBase.Columns.Add(Me.column11d5)
            Me.column10d5 = New Global.System.Data.DataColumn("10d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column10d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column10d5")
            Me.column10d5.ExtendedProperties.Add("Generator_UserColumnName", "10d5")
            MyBase.Columns.Add(Me.column10d5)
            Me.column9d5 = New Global.System.Data.DataColumn("9d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column9d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column9d5")
            Me.column9d5.ExtendedProperties.Add("Generator_UserColumnName", "9d5")
            MyBase.Columns.Add(Me.column9d5)
            Me.column8d5 = New Global.System.Data.DataColumn("8d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column8d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column8d5")
            Me.column8d5.ExtendedProperties.Add("Generator_UserColumnName", "8d5")
            MyBase.Columns.Add(Me.column8d5)
            Me.column7d5 = New Global.System.Data.DataColumn("7d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column7d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column7d5")
            Me.column7d5.ExtendedProperties.Add("Generator_UserColumnName", "7d5")
            MyBase.Columns.Add(Me.column7d5)
            Me.column6d5 = New Global.System.Data.DataColumn("6d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column6d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column6d5")
            Me.column6d5.ExtendedProperties.Add("Generator_UserColumnName", "6d5")
            MyBase.Columns.Add(Me.column6d5)
            Me.column5d5 = New Global.System.Data.DataColumn("5d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column5d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column5d5")
            Me.column5d5.ExtendedProperties.Add("Generator_UserColumnName", "5d5")
            MyBase.Columns.Add(Me.column5d5)
            Me.column4d5 = New Global.System.Data.DataColumn("4d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column4d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column4d5")
            Me.column4d5.ExtendedProperties.Add("Generator_UserColumnName", "4d5")
            MyBase.Columns.Add(Me.column4d5)
            Me.column3d5 = New Global.System.Data.DataColumn("3d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column3d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column3d5")
            Me.column3d5.ExtendedProperties.Add("Generator_UserColumnName", "3d5")
            MyBase.Columns.Add(Me.column3d5)
            Me.column2d5 = New Global.System.Data.DataColumn("2d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column2d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column2d5")
            Me.column2d5.ExtendedProperties.Add("Generator_UserColumnName", "2d5")
            MyBase.Columns.Add(Me.column2d5)
            Me.column1d5 = New Global.System.Data.DataColumn("1d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column1d5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column1d5")
            Me.column1d5.ExtendedProperties.Add("Generator_UserColumnName", "1d5")
            MyBase.Columns.Add(Me.column1d5)
            Me.column31d3 = New Global.System.Data.DataColumn("31d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column31d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column31d3")
            Me.column31d3.ExtendedProperties.Add("Generator_UserColumnName", "31d3")
            MyBase.Columns.Add(Me.column31d3)
            Me.column30d3 = New Global.System.Data.DataColumn("30d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column30d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column30d3")
            Me.column30d3.ExtendedProperties.Add("Generator_UserColumnName", "30d3")
            MyBase.Columns.Add(Me.column30d3)
            Me.column29d3 = New Global.System.Data.DataColumn("29d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column29d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column29d3")
            Me.column29d3.ExtendedProperties.Add("Generator_UserColumnName", "29d3")
            MyBase.Columns.Add(Me.column29d3)
            Me.column28d3 = New Global.System.Data.DataColumn("28d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column28d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column28d3")
            Me.column28d3.ExtendedProperties.Add("Generator_UserColumnName", "28d3")
            MyBase.Columns.Add(Me.column28d3)
            Me.column27d3 = New Global.System.Data.DataColumn("27d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column27d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column27d3")
            Me.column27d3.ExtendedProperties.Add("Generator_UserColumnName", "27d3")
            MyBase.Columns.Add(Me.column27d3)
            Me.column26d3 = New Global.System.Data.DataColumn("26d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column26d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column26d3")
            Me.column26d3.ExtendedProperties.Add("Generator_UserColumnName", "26d3")
            MyBase.Columns.Add(Me.column26d3)
            Me.column25d3 = New Global.System.Data.DataColumn("25d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column25d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column25d3")
            Me.column25d3.ExtendedProperties.Add("Generator_UserColumnName", "25d3")
            MyBase.Columns.Add(Me.column25d3)
            Me.column24d3 = New Global.System.Data.DataColumn("24d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column24d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column24d3")
            Me.column24d3.ExtendedProperties.Add("Generator_UserColumnName", "24d3")
            MyBase.Columns.Add(Me.column24d3)
            Me.column23d3 = New Global.System.Data.DataColumn("23d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column23d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column23d3")
            Me.column23d3.ExtendedProperties.Add("Generator_UserColumnName", "23d3")
            MyBase.Columns.Add(Me.column23d3)
            Me.column22d3 = New Global.System.Data.DataColumn("22d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column22d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column22d3")
            Me.column22d3.ExtendedProperties.Add("Generator_UserColumnName", "22d3")
            MyBase.Columns.Add(Me.column22d3)
            Me.column21d3 = New Global.System.Data.DataColumn("21d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column21d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column21d3")
            Me.column21d3.ExtendedProperties.Add("Generator_UserColumnName", "21d3")
            MyBase.Columns.Add(Me.column21d3)
            Me.column20d3 = New Global.System.Data.DataColumn("20d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column20d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column20d3")
            Me.column20d3.ExtendedProperties.Add("Generator_UserColumnName", "20d3")
            MyBase.Columns.Add(Me.column20d3)
            Me.column19d3 = New Global.System.Data.DataColumn("19d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column19d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column19d3")
            Me.column19d3.ExtendedProperties.Add("Generator_UserColumnName", "19d3")
            MyBase.Columns.Add(Me.column19d3)
            Me.column18d3 = New Global.System.Data.DataColumn("18d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column18d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column18d3")
            Me.column18d3.ExtendedProperties.Add("Generator_UserColumnName", "18d3")
            MyBase.Columns.Add(Me.column18d3)
            Me.column17d3 = New Global.System.Data.DataColumn("17d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column17d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column17d3")
            Me.column17d3.ExtendedProperties.Add("Generator_UserColumnName", "17d3")
            MyBase.Columns.Add(Me.column17d3)
            Me.column16d3 = New Global.System.Data.DataColumn("16d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column16d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column16d3")
            Me.column16d3.ExtendedProperties.Add("Generator_UserColumnName", "16d3")
            MyBase.Columns.Add(Me.column16d3)
            Me.column15d3 = New Global.System.Data.DataColumn("15d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column15d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column15d3")
            Me.column15d3.ExtendedProperties.Add("Generator_UserColumnName", "15d3")
            MyBase.Columns.Add(Me.column15d3)
            Me.column14d3 = New Global.System.Data.DataColumn("14d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column14d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column14d3")
            Me.column14d3.ExtendedProperties.Add("Generator_UserColumnName", "14d3")
            MyBase.Columns.Add(Me.column14d3)
            Me.column13d3 = New Global.System.Data.DataColumn("13d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column13d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column13d3")
            Me.column13d3.ExtendedProperties.Add("Generator_UserColumnName", "13d3")
            MyBase.Columns.Add(Me.column13d3)
            Me.column12d3 = New Global.System.Data.DataColumn("12d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column12d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column12d3")
            Me.column12d3.ExtendedProperties.Add("Generator_UserColumnName", "12d3")
            MyBase.Columns.Add(Me.column12d3)
            Me.column11d3 = New Global.System.Data.DataColumn("11d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column11d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column11d3")
            Me.column11d3.ExtendedProperties.Add("Generator_UserColumnName", "11d3")
            MyBase.Columns.Add(Me.column11d3)
            Me.column10d3 = New Global.System.Data.DataColumn("10d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column10d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column10d3")
            Me.column10d3.ExtendedProperties.Add("Generator_UserColumnName", "10d3")
            MyBase.Columns.Add(Me.column10d3)
            Me.column9d3 = New Global.System.Data.DataColumn("9d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column9d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column9d3")
            Me.column9d3.ExtendedProperties.Add("Generator_UserColumnName", "9d3")
            MyBase.Columns.Add(Me.column9d3)
            Me.column8d3 = New Global.System.Data.DataColumn("8d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column8d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column8d3")
            Me.column8d3.ExtendedProperties.Add("Generator_UserColumnName", "8d3")
            MyBase.Columns.Add(Me.column8d3)
            Me.column7d3 = New Global.System.Data.DataColumn("7d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column7d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column7d3")
            Me.column7d3.ExtendedProperties.Add("Generator_UserColumnName", "7d3")
            MyBase.Columns.Add(Me.column7d3)
            Me.column6d3 = New Global.System.Data.DataColumn("6d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column6d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column6d3")
            Me.column6d3.ExtendedProperties.Add("Generator_UserColumnName", "6d3")
            MyBase.Columns.Add(Me.column6d3)
            Me.column5d3 = New Global.System.Data.DataColumn("5d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column5d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column5d3")
            Me.column5d3.ExtendedProperties.Add("Generator_UserColumnName", "5d3")
            MyBase.Columns.Add(Me.column5d3)
            Me.column4d3 = New Global.System.Data.DataColumn("4d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column4d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column4d3")
            Me.column4d3.ExtendedProperties.Add("Generator_UserColumnName", "4d3")
            MyBase.Columns.Add(Me.column4d3)
            Me.column3d3 = New Global.System.Data.DataColumn("3d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column3d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column3d3")
            Me.column3d3.ExtendedProperties.Add("Generator_UserColumnName", "3d3")
            MyBase.Columns.Add(Me.column3d3)
            Me.column2d3 = New Global.System.Data.DataColumn("2d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column2d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column2d3")
            Me.column2d3.ExtendedProperties.Add("Generator_UserColumnName", "2d3")
            MyBase.Columns.Add(Me.column2d3)
            Me.column1d3 = New Global.System.Data.DataColumn("1d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column1d3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column1d3")
            Me.column1d3.ExtendedProperties.Add("Generator_UserColumnName", "1d3")
            MyBase.Columns.Add(Me.column1d3)
            Me.column28d4 = New Global.System.Data.DataColumn("28d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column28d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column28d4")
            Me.column28d4.ExtendedProperties.Add("Generator_UserColumnName", "28d4")
            MyBase.Columns.Add(Me.column28d4)
            Me.column31d4 = New Global.System.Data.DataColumn("31d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column31d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column31d4")
            Me.column31d4.ExtendedProperties.Add("Generator_UserColumnName", "31d4")
            MyBase.Columns.Add(Me.column31d4)
            Me.column30d4 = New Global.System.Data.DataColumn("30d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column30d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column30d4")
            Me.column30d4.ExtendedProperties.Add("Generator_UserColumnName", "30d4")
            MyBase.Columns.Add(Me.column30d4)
            Me.column29d4 = New Global.System.Data.DataColumn("29d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column29d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column29d4")
            Me.column29d4.ExtendedProperties.Add("Generator_UserColumnName", "29d4")
            MyBase.Columns.Add(Me.column29d4)
            Me.column27d4 = New Global.System.Data.DataColumn("27d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column27d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column27d4")
            Me.column27d4.ExtendedProperties.Add("Generator_UserColumnName", "27d4")
            MyBase.Columns.Add(Me.column27d4)
            Me.column26d4 = New Global.System.Data.DataColumn("26d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column26d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column26d4")
            Me.column26d4.ExtendedProperties.Add("Generator_UserColumnName", "26d4")
            MyBase.Columns.Add(Me.column26d4)
            Me.column25d4 = New Global.System.Data.DataColumn("25d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column25d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column25d4")
            Me.column25d4.ExtendedProperties.Add("Generator_UserColumnName", "25d4")
            MyBase.Columns.Add(Me.column25d4)
            Me.column24d4 = New Global.System.Data.DataColumn("24d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column24d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column24d4")
            Me.column24d4.ExtendedProperties.Add("Generator_UserColumnName", "24d4")
            MyBase.Columns.Add(Me.column24d4)
            Me.column23d4 = New Global.System.Data.DataColumn("23d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column23d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column23d4")
            Me.column23d4.ExtendedProperties.Add("Generator_UserColumnName", "23d4")
            MyBase.Columns.Add(Me.column23d4)
            Me.column22d4 = New Global.System.Data.DataColumn("22d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column22d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column22d4")
            Me.column22d4.ExtendedProperties.Add("Generator_UserColumnName", "22d4")
            MyBase.Columns.Add(Me.column22d4)
            Me.column21d4 = New Global.System.Data.DataColumn("21d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column21d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column21d4")
            Me.column21d4.ExtendedProperties.Add("Generator_UserColumnName", "21d4")
            MyBase.Columns.Add(Me.column21d4)
            Me.column20d4 = New Global.System.Data.DataColumn("20d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column20d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column20d4")
            Me.column20d4.ExtendedProperties.Add("Generator_UserColumnName", "20d4")
            MyBase.Columns.Add(Me.column20d4)
            Me.column19d4 = New Global.System.Data.DataColumn("19d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column19d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column19d4")
            Me.column19d4.ExtendedProperties.Add("Generator_UserColumnName", "19d4")
            MyBase.Columns.Add(Me.column19d4)
            Me.column18d4 = New Global.System.Data.DataColumn("18d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column18d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column18d4")
            Me.column18d4.ExtendedProperties.Add("Generator_UserColumnName", "18d4")
            MyBase.Columns.Add(Me.column18d4)
            Me.column17d4 = New Global.System.Data.DataColumn("17d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column17d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column17d4")
            Me.column17d4.ExtendedProperties.Add("Generator_UserColumnName", "17d4")
            MyBase.Columns.Add(Me.column17d4)
            Me.column16d4 = New Global.System.Data.DataColumn("16d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column16d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column16d4")
            Me.column16d4.ExtendedProperties.Add("Generator_UserColumnName", "16d4")
            MyBase.Columns.Add(Me.column16d4)
            Me.column15d4 = New Global.System.Data.DataColumn("15d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column15d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column15d4")
            Me.column15d4.ExtendedProperties.Add("Generator_UserColumnName", "15d4")
            MyBase.Columns.Add(Me.column15d4)
            Me.column14d4 = New Global.System.Data.DataColumn("14d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column14d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column14d4")
            Me.column14d4.ExtendedProperties.Add("Generator_UserColumnName", "14d4")
            MyBase.Columns.Add(Me.column14d4)
            Me.column13d4 = New Global.System.Data.DataColumn("13d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column13d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column13d4")
            Me.column13d4.ExtendedProperties.Add("Generator_UserColumnName", "13d4")
            MyBase.Columns.Add(Me.column13d4)
            Me.column12d4 = New Global.System.Data.DataColumn("12d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column12d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column12d4")
            Me.column12d4.ExtendedProperties.Add("Generator_UserColumnName", "12d4")
            MyBase.Columns.Add(Me.column12d4)
            Me.column11d4 = New Global.System.Data.DataColumn("11d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column11d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column11d4")
            Me.column11d4.ExtendedProperties.Add("Generator_UserColumnName", "11d4")
            MyBase.Columns.Add(Me.column11d4)
            Me.column10d4 = New Global.System.Data.DataColumn("10d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column10d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column10d4")
            Me.column10d4.ExtendedProperties.Add("Generator_UserColumnName", "10d4")
            MyBase.Columns.Add(Me.column10d4)
            Me.column9d4 = New Global.System.Data.DataColumn("9d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column9d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column9d4")
            Me.column9d4.ExtendedProperties.Add("Generator_UserColumnName", "9d4")
            MyBase.Columns.Add(Me.column9d4)
            Me.column8d4 = New Global.System.Data.DataColumn("8d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column8d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column8d4")
            Me.column8d4.ExtendedProperties.Add("Generator_UserColumnName", "8d4")
            MyBase.Columns.Add(Me.column8d4)
            Me.column7d4 = New Global.System.Data.DataColumn("7d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column7d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column7d4")
            Me.column7d4.ExtendedProperties.Add("Generator_UserColumnName", "7d4")
            MyBase.Columns.Add(Me.column7d4)
            Me.column6d4 = New Global.System.Data.DataColumn("6d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column6d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column6d4")
            Me.column6d4.ExtendedProperties.Add("Generator_UserColumnName", "6d4")
            MyBase.Columns.Add(Me.column6d4)
            Me.column5d4 = New Global.System.Data.DataColumn("5d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column5d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column5d4")
            Me.column5d4.ExtendedProperties.Add("Generator_UserColumnName", "5d4")
            MyBase.Columns.Add(Me.column5d4)
            Me.column4d4 = New Global.System.Data.DataColumn("4d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column4d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column4d4")
            Me.column4d4.ExtendedProperties.Add("Generator_UserColumnName", "4d4")
            MyBase.Columns.Add(Me.column4d4)
            Me.column3d4 = New Global.System.Data.DataColumn("3d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column3d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column3d4")
            Me.column3d4.ExtendedProperties.Add("Generator_UserColumnName", "3d4")
            MyBase.Columns.Add(Me.column3d4)
            Me.column2d4 = New Global.System.Data.DataColumn("2d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column2d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column2d4")
            Me.column2d4.ExtendedProperties.Add("Generator_UserColumnName", "2d4")
            MyBase.Columns.Add(Me.column2d4)
            Me.column1d4 = New Global.System.Data.DataColumn("1d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column1d4.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column1d4")
            Me.column1d4.ExtendedProperties.Add("Generator_UserColumnName", "1d4")
            MyBase.Columns.Add(Me.column1d4)
            Me.column31d2 = New Global.System.Data.DataColumn("31d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column31d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column31d2")
            Me.column31d2.ExtendedProperties.Add("Generator_UserColumnName", "31d2")
            MyBase.Columns.Add(Me.column31d2)
            Me.column30d2 = New Global.System.Data.DataColumn("30d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column30d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column30d2")
            Me.column30d2.ExtendedProperties.Add("Generator_UserColumnName", "30d2")
            MyBase.Columns.Add(Me.column30d2)
            Me.column29d2 = New Global.System.Data.DataColumn("29d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column29d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column29d2")
            Me.column29d2.ExtendedProperties.Add("Generator_UserColumnName", "29d2")
            MyBase.Columns.Add(Me.column29d2)
            Me.column28d2 = New Global.System.Data.DataColumn("28d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column28d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column28d2")
            Me.column28d2.ExtendedProperties.Add("Generator_UserColumnName", "28d2")
            MyBase.Columns.Add(Me.column28d2)
            Me.column27d2 = New Global.System.Data.DataColumn("27d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column27d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column27d2")
            Me.column27d2.ExtendedProperties.Add("Generator_UserColumnName", "27d2")
            MyBase.Columns.Add(Me.column27d2)
            Me.column26d2 = New Global.System.Data.DataColumn("26d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column26d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column26d2")
            Me.column26d2.ExtendedProperties.Add("Generator_UserColumnName", "26d2")
            MyBase.Columns.Add(Me.column26d2)
            Me.column25d2 = New Global.System.Data.DataColumn("25d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column25d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column25d2")
            Me.column25d2.ExtendedProperties.Add("Generator_UserColumnName", "25d2")
            MyBase.Columns.Add(Me.column25d2)
            Me.column24d2 = New Global.System.Data.DataColumn("24d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column24d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column24d2")
            Me.column24d2.ExtendedProperties.Add("Generator_UserColumnName", "24d2")
            MyBase.Columns.Add(Me.column24d2)
            Me.column23d2 = New Global.System.Data.DataColumn("23d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column23d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column23d2")
            Me.column23d2.ExtendedProperties.Add("Generator_UserColumnName", "23d2")
            MyBase.Columns.Add(Me.column23d2)
            Me.column22d2 = New Global.System.Data.DataColumn("22d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column22d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column22d2")
            Me.column22d2.ExtendedProperties.Add("Generator_UserColumnName", "22d2")
            MyBase.Columns.Add(Me.column22d2)
            Me.column21d2 = New Global.System.Data.DataColumn("21d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column21d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column21d2")
            Me.column21d2.ExtendedProperties.Add("Generator_UserColumnName", "21d2")
            MyBase.Columns.Add(Me.column21d2)
            Me.column20d2 = New Global.System.Data.DataColumn("20d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column20d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column20d2")
            Me.column20d2.ExtendedProperties.Add("Generator_UserColumnName", "20d2")
            MyBase.Columns.Add(Me.column20d2)
            Me.column19d2 = New Global.System.Data.DataColumn("19d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column19d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column19d2")
            Me.column19d2.ExtendedProperties.Add("Generator_UserColumnName", "19d2")
            MyBase.Columns.Add(Me.column19d2)
            Me.column18d2 = New Global.System.Data.DataColumn("18d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column18d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column18d2")
            Me.column18d2.ExtendedProperties.Add("Generator_UserColumnName", "18d2")
            MyBase.Columns.Add(Me.column18d2)
            Me.column1d7 = New Global.System.Data.DataColumn("1d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column1d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column1d7")
            Me.column1d7.ExtendedProperties.Add("Generator_UserColumnName", "1d7")
            MyBase.Columns.Add(Me.column1d7)
            Me.column2d7 = New Global.System.Data.DataColumn("2d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column2d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column2d7")
            Me.column2d7.ExtendedProperties.Add("Generator_UserColumnName", "2d7")
            MyBase.Columns.Add(Me.column2d7)
            Me.column3d7 = New Global.System.Data.DataColumn("3d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column3d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column3d7")
            Me.column3d7.ExtendedProperties.Add("Generator_UserColumnName", "3d7")
            MyBase.Columns.Add(Me.column3d7)
            Me.column4d7 = New Global.System.Data.DataColumn("4d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column4d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column4d7")
            Me.column4d7.ExtendedProperties.Add("Generator_UserColumnName", "4d7")
            MyBase.Columns.Add(Me.column4d7)
            Me.column5d7 = New Global.System.Data.DataColumn("5d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column5d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column5d7")
            Me.column5d7.ExtendedProperties.Add("Generator_UserColumnName", "5d7")
            MyBase.Columns.Add(Me.column5d7)
            Me.column6d7 = New Global.System.Data.DataColumn("6d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column6d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column6d7")
            Me.column6d7.ExtendedProperties.Add("Generator_UserColumnName", "6d7")
            MyBase.Columns.Add(Me.column6d7)
            Me.column7d7 = New Global.System.Data.DataColumn("7d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column7d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column7d7")
            Me.column7d7.ExtendedProperties.Add("Generator_UserColumnName", "7d7")
            MyBase.Columns.Add(Me.column7d7)
            Me.column8d7 = New Global.System.Data.DataColumn("8d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column8d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column8d7")
            Me.column8d7.ExtendedProperties.Add("Generator_UserColumnName", "8d7")
            MyBase.Columns.Add(Me.column8d7)
            Me.column9d7 = New Global.System.Data.DataColumn("9d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column9d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column9d7")
            Me.column9d7.ExtendedProperties.Add("Generator_UserColumnName", "9d7")
            MyBase.Columns.Add(Me.column9d7)
            Me.column10d7 = New Global.System.Data.DataColumn("10d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column10d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column10d7")
            Me.column10d7.ExtendedProperties.Add("Generator_UserColumnName", "10d7")
            MyBase.Columns.Add(Me.column10d7)
            Me.column11d7 = New Global.System.Data.DataColumn("11d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column11d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column11d7")
            Me.column11d7.ExtendedProperties.Add("Generator_UserColumnName", "11d7")
            MyBase.Columns.Add(Me.column11d7)
            Me.column12d7 = New Global.System.Data.DataColumn("12d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column12d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column12d7")
            Me.column12d7.ExtendedProperties.Add("Generator_UserColumnName", "12d7")
            MyBase.Columns.Add(Me.column12d7)
            Me.column13d7 = New Global.System.Data.DataColumn("13d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column13d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column13d7")
            Me.column13d7.ExtendedProperties.Add("Generator_UserColumnName", "13d7")
            MyBase.Columns.Add(Me.column13d7)
            Me.column14d7 = New Global.System.Data.DataColumn("14d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column14d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column14d7")
            Me.column14d7.ExtendedProperties.Add("Generator_UserColumnName", "14d7")
            MyBase.Columns.Add(Me.column14d7)
            Me.column15d7 = New Global.System.Data.DataColumn("15d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column15d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column15d7")
            Me.column15d7.ExtendedProperties.Add("Generator_UserColumnName", "15d7")
            MyBase.Columns.Add(Me.column15d7)
            Me.column16d7 = New Global.System.Data.DataColumn("16d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column16d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column16d7")
            Me.column16d7.ExtendedProperties.Add("Generator_UserColumnName", "16d7")
            MyBase.Columns.Add(Me.column16d7)
            Me.column17d7 = New Global.System.Data.DataColumn("17d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column17d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column17d7")
            Me.column17d7.ExtendedProperties.Add("Generator_UserColumnName", "17d7")
            MyBase.Columns.Add(Me.column17d7)
            Me.column18d7 = New Global.System.Data.DataColumn("18d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column18d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column18d7")
            Me.column18d7.ExtendedProperties.Add("Generator_UserColumnName", "18d7")
            MyBase.Columns.Add(Me.column18d7)
            Me.column19d7 = New Global.System.Data.DataColumn("19d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column19d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column19d7")
            Me.column19d7.ExtendedProperties.Add("Generator_UserColumnName", "19d7")
            MyBase.Columns.Add(Me.column19d7)
            Me.column20d7 = New Global.System.Data.DataColumn("20d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column20d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column20d7")
            Me.column20d7.ExtendedProperties.Add("Generator_UserColumnName", "20d7")
            MyBase.Columns.Add(Me.column20d7)
            Me.column21d7 = New Global.System.Data.DataColumn("21d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column21d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column21d7")
            Me.column21d7.ExtendedProperties.Add("Generator_UserColumnName", "21d7")
            MyBase.Columns.Add(Me.column21d7)
            Me.column22d7 = New Global.System.Data.DataColumn("22d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column22d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column22d7")
            Me.column22d7.ExtendedProperties.Add("Generator_UserColumnName", "22d7")
            MyBase.Columns.Add(Me.column22d7)
            Me.column23d7 = New Global.System.Data.DataColumn("23d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column23d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column23d7")
            Me.column23d7.ExtendedProperties.Add("Generator_UserColumnName", "23d7")
            MyBase.Columns.Add(Me.column23d7)
            Me.column24d7 = New Global.System.Data.DataColumn("24d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column24d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column24d7")
            Me.column24d7.ExtendedProperties.Add("Generator_UserColumnName", "24d7")
            MyBase.Columns.Add(Me.column24d7)
            Me.column27d7 = New Global.System.Data.DataColumn("27d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column27d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column27d7")
            Me.column27d7.ExtendedProperties.Add("Generator_UserColumnName", "27d7")
            MyBase.Columns.Add(Me.column27d7)
            Me.column26d7 = New Global.System.Data.DataColumn("26d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column26d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column26d7")
            Me.column26d7.ExtendedProperties.Add("Generator_UserColumnName", "26d7")
            MyBase.Columns.Add(Me.column26d7)
            Me.column25d7 = New Global.System.Data.DataColumn("25d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column25d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column25d7")
            Me.column25d7.ExtendedProperties.Add("Generator_UserColumnName", "25d7")
            MyBase.Columns.Add(Me.column25d7)
            Me.column28d7 = New Global.System.Data.DataColumn("28d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column28d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column28d7")
            Me.column28d7.ExtendedProperties.Add("Generator_UserColumnName", "28d7")
            MyBase.Columns.Add(Me.column28d7)
            Me.column30d7 = New Global.System.Data.DataColumn("30d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column30d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column30d7")
            Me.column30d7.ExtendedProperties.Add("Generator_UserColumnName", "30d7")
            MyBase.Columns.Add(Me.column30d7)
            Me.column29d7 = New Global.System.Data.DataColumn("29d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column29d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column29d7")
            Me.column29d7.ExtendedProperties.Add("Generator_UserColumnName", "29d7")
            MyBase.Columns.Add(Me.column29d7)
            Me.column31d7 = New Global.System.Data.DataColumn("31d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column31d7.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column31d7")
            Me.column31d7.ExtendedProperties.Add("Generator_UserColumnName", "31d7")
            MyBase.Columns.Add(Me.column31d7)
            Me.column17d2 = New Global.System.Data.DataColumn("17d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.column17d2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column17d2")
            Me.column17d2.ExtendedProperties.Add("Generator_UserColumnName", "17d2")
            MyBase.Columns.Add(Me.column17d2)
            Me.columnPresentDays = New Global.System.Data.DataColumn("PresentDays", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPresentDays)
            Me.columnAbsentDays = New Global.System.Data.DataColumn("AbsentDays", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAbsentDays)
            Me.columnHolidays = New Global.System.Data.DataColumn("Holidays", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHolidays)
            Me.columnWeeklyOff = New Global.System.Data.DataColumn("WeeklyOff", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWeeklyOff)
            Me.columnLeaveDays = New Global.System.Data.DataColumn("LeaveDays", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeaveDays)
            Me.columnWeeklyOffPresent = New Global.System.Data.DataColumn("WeeklyOffPresent", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWeeklyOffPresent)
            Me.columnHolidayPresent = New Global.System.Data.DataColumn("HolidayPresent", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHolidayPresent)
            Me.columnLogRecords = New Global.System.Data.DataColumn("LogRecords", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogRecords)
            Me.columnCL = New Global.System.Data.DataColumn("CL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCL)
            Me.columnSL = New Global.System.Data.DataColumn("SL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSL)
            Me.columnPL = New Global.System.Data.DataColumn("PL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPL)
            Me.columnOtherLeave = New Global.System.Data.DataColumn("OtherLeave", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherLeave)
            Me.columnSex = New Global.System.Data.DataColumn("Sex", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSex)
            Me.columnAge = New Global.System.Data.DataColumn("Age", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge)
            Me.columnShiftBeginTime = New Global.System.Data.DataColumn("ShiftBeginTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShiftBeginTime)
            Me.columnShiftEndTime = New Global.System.Data.DataColumn("ShiftEndTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShiftEndTime)
            Me.columnLeaveBalance = New Global.System.Data.DataColumn("LeaveBalance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeaveBalance)
            Me.columnLeaveTaken = New Global.System.Data.DataColumn("LeaveTaken", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeaveTaken)
            Me.columnBreakBeginTime = New Global.System.Data.DataColumn("BreakBeginTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBreakBeginTime)
            Me.columnBreakEndTime = New Global.System.Data.DataColumn("BreakEndTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBreakEndTime)
            Me.columnBreakDuration = New Global.System.Data.DataColumn("BreakDuration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBreakDuration)
            Me.columnTotalWeekendHours = New Global.System.Data.DataColumn("TotalWeekendHours", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalWeekendHours)
            Me.columnDaysOnWhichWeekEndWorked = New Global.System.Data.DataColumn("DaysOnWhichWeekEndWorked", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDaysOnWhichWeekEndWorked)
            Me.columnDesignation = New Global.System.Data.DataColumn("Designation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDesignation)
            Me.columnMonthName = New Global.System.Data.DataColumn("MonthName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonthName)
            Me.columnDOJ = New Global.System.Data.DataColumn("DOJ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOJ)
            Me.columnGrade = New Global.System.Data.DataColumn("Grade", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrade)
            Me.columnTeam = New Global.System.Data.DataColumn("Team", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTeam)
            Me.columnLocation = New Global.System.Data.DataColumn("Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocation)
            Me.columnCategory = New Global.System.Data.DataColumn("Category", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory)
            Me.columnEmployementType = New Global.System.Data.DataColumn("EmployementType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployementType)
            Me.columnPayDays = New Global.System.Data.DataColumn("PayDays", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayDays)
            Me.columnLateBy = New Global.System.Data.DataColumn("LateBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLateBy)
            Me.columnEarlyBy = New Global.System.Data.DataColumn("EarlyBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarlyBy)
            Me.columnTotalDays = New Global.System.Data.DataColumn("TotalDays", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalDays)
            Me.columnEmployeeId.Caption = "StaffId"
            Me.columnEmployeeCode.Caption = "StaffCode"
            Me.columnEmployeeName.Caption = "StaffName"
            Me.columnDepartment.Caption = "DepartmentPath"
            Me.columnCompany.Caption = "CompanySname"
            Me.column2.Caption = "Column1"
            Me.column3.Caption = "Column1"
            Me.column4.Caption = "Column1"
            Me.column5.Caption = "Column1"
            Me.column6.Caption = "Column1"
            Me.column7.Caption = "Column1"
            Me.column8.Caption = "Column1"
            Me.column9.Caption = "Column1"
            Me.column10.Caption = "Column1"
            Me.column11.Caption = "Column1"
            Me.column12.Caption = "Column1"
            Me.column13.Caption = "Column1"
            Me.column14.Caption = "Column1"
            Me.column15.Caption = "Column1"
            Me.column16.Caption = "Column1"
            Me.column17.Caption = "Column1"
            Me.column18.Caption = "Column1"
            Me.column19.Caption = "Column1"
            Me.column20.Caption = "Column1"
            Me.column21.Caption = "Column1"
            Me.column22.Caption = "Column1"
            Me.column23.Caption = "Column1"
            Me.column24.Caption = "Column1"
            Me.column25.Caption = "Column1"
            Me.column26.Caption = "Column1"
            Me.column27.Caption = "Column1"
            Me.column28.Caption = "Column1"
            Me.column29.Caption = "Column1"
            Me.column30.Caption = "Column1"
            Me.column31.Caption = "Column1"
            Me.column1d1.Caption = "Column2"
            Me.column2d1.Caption = "Column2"
            Me.column3d1.Caption = "Column2"
            Me.column4d1.Caption = "Column2"
            Me.column5d1.Caption = "Column2"
            Me.column6d1.Caption = "Column2"
            Me.column7d1.Caption = "Column2"
            Me.column8d1.Caption = "Column2"
            Me.column9d1.Caption = "Column2"
            Me.column10d1.Caption = "Column2"
            Me.column11d1.Caption = "Column2"
            Me.column12d1.Caption = "Column2"
            Me.column13d1.Caption = "Column2"
            Me.column14d1.Caption = "Column2"
            Me.column15d1.Caption = "Column2"
            Me.column16d1.Caption = "Column2"
            Me.column17d1.Caption = "Column2"
            Me.column18d1.Caption = "Column2"
            Me.column19d1.Caption = "Column2"
            Me.column20d1.Caption = "Column2"
            Me.column21d1.Caption = "Column2"
            Me.column22d1.Caption = "Column2"
            Me.column23d1.Caption = "Column2"
            Me.column24d1.Caption = "Column2"
            Me.column25d1.Caption = "Column2"
            Me.column26d1.Caption = "Column2"
            Me.column27d1.Caption = "Column2"
            Me.column28d1.Caption = "Column2"
            Me.column29d1.Caption = "Column2"
            Me.column30d1.Caption = "Column2"
            Me.column31d1.Caption = "Column2"
            Me.column1d2.Caption = "Column2"
            Me.column2d2.Caption = "Column2"
            Me.column3d2.Caption = "Column2"
            Me.column4d2.Caption = "Column2"
            Me.column5d2.Caption = "Column2"
            Me.column6d2.Caption = "Column2"
            Me.column7d2.Caption = "Column2"
            Me.column8d2.Caption = "Column2"
            Me.column9d2.Caption = "Column2"
            Me.column10d2.Caption = "Column2"
            Me.column11d2.Caption = "Column2"
            Me.column12d2.Caption = "Column2"
            Me.column13d2.Caption = "Column2"
            Me.column14d2.Caption = "Column2"
            Me.column15d2.Caption = "Column2"
            Me.column16d2.Caption = "Column2"
            Me.column31d6.Caption = "Column1"
            Me.column30d6.Caption = "Column1"
            Me.column29d6.Caption = "Column1"
            Me.column28d6.Caption = "Column1"
            Me.column27d6.Caption = "Column1"
            Me.column26d6.Caption = "Column1"
            Me.column25d6.Caption = "Column1"
            Me.column23d6.Caption = "Column1"
            Me.column24d6.Caption = "Column1"
            Me.column22d6.Caption = "Column1"
            Me.column21d6.Caption = "Column1"
            Me.column20d6.Caption = "Column1"
            Me.column19d6.Caption = "Column1"
            Me.column18d6.Caption = "Column1"
            Me.column17d6.Caption = "Column1"
            Me.column16d6.Caption = "Column1"
            Me.column15d6.Caption = "Column1"
            Me.column14d6.Caption = "Column1"
            Me.column13d6.Caption = "Column1"
            Me.column12d6.Caption = "Column1"
            Me.column11d6.Caption = "Column1"
            Me.column10d6.Caption = "Column1"
            Me.column9d6.Caption = "Column1"
            Me.column8d6.Caption = "Column1"
            Me.column7d6.Caption = "Column1"
            Me.column6d6.Caption = "Column1"
            Me.column5d6.Caption = "Column1"
            Me.column4d6.Caption = "Column1"
            Me.column3d6.Caption = "Column1"
            Me.column2d6.Caption = "Column1"
            Me.column1d6.Caption = "1"
            Me.column31d5.Caption = "Column1"
            Me.column30d5.Caption = "Column1"
            Me.column29d5.Caption = "Column1"
            Me.column28d5.Caption = "Column1"
            Me.column27d5.Caption = "Column1"
            Me.column26d5.Caption = "Column1"
            Me.column25d5.Caption = "Column1"
            Me.column24d5.Caption = "Column1"
            Me.column23d5.Caption = "Column1"
            Me.column22d5.Caption = "Column1"
            Me.column21d5.Caption = "Column1"
            Me.column20d5.Caption = "Column1"
            Me.column19d5.Caption = "Column1"
            Me.column18d5.Caption = "Column1"
            Me.column17d5.Caption = "Column1"
            Me.column16d5.Caption = "Column1"
            Me.column15d5.Caption = "Column1"
            Me.column14d5.Caption = "Column1"
            Me.column13d5.Caption = "Column1"
            Me.column12d5.Caption = "Column1"
            Me.column11d5.Caption = "Column1"
            Me.column10d5.Caption = "Column1"
            Me.column9d5.Caption = "Column1"
            Me.column8d5.Caption = "Column1"
            Me.column7d5.Caption = "Column1"
            Me.column6d5.Caption = "Column1"
            Me.column5d5.Caption = "Column1"
            Me.column4d5.Caption = "Column1"
            Me.column3d5.Caption = "Column1"
            Me.column2d5.Caption = "Column1"
            Me.column1d5.Caption = "1"
            Me.column31d3.Caption = "28d3"
            Me.column30d3.Caption = "28d3"
            Me.column29d3.Caption = "28d3"
            Me.column28d3.Caption = "Column2"
            Me.column27d3.Caption = "Column2"
            Me.column26d3.Caption = "Column2"
            Me.column25d3.Caption = "Column2"
            Me.column24d3.Caption = "Column2"
            Me.column23d3.Caption = "Column2"
            Me.column22d3.Caption = "Column2"
            Me.column21d3.Caption = "Column2"
            Me.column20d3.Caption = "Column2"
            Me.column19d3.Caption = "Column2"
            Me.column18d3.Caption = "Column2"
            Me.column17d3.Caption = "Column2"
            Me.column16d3.Caption = "Column2"
            Me.column15d3.Caption = "Column2"
            Me.column14d3.Caption = "Column2"
            Me.column13d3.Caption = "Column2"
            Me.column12d3.Caption = "Column2"
            Me.column11d3.Caption = "Column2"
            Me.column10d3.Caption = "Column2"
            Me.column9d3.Caption = "Column2"
            Me.column8d3.Caption = "Column2"
            Me.column7d3.Caption = "Column2"
            Me.column6d3.Caption = "Column2"
            Me.column5d3.Caption = "Column2"
            Me.column4d3.Caption = "Column2"
            Me.column3d3.Caption = "Column2"
            Me.column2d3.Caption = "Column2"
            Me.column1d3.Caption = "Column2"
            Me.column28d4.Caption = "28d3"
            Me.column31d4.Caption = "28d3"
            Me.column30d4.Caption = "28d3"
            Me.column29d4.Caption = "28d3"
            Me.column27d4.Caption = "Column2"
            Me.column26d4.Caption = "Column2"
            Me.column25d4.Caption = "Column2"
            Me.column24d4.Caption = "Column2"
            Me.column23d4.Caption = "Column2"
            Me.column22d4.Caption = "Column2"
            Me.column21d4.Caption = "Column2"
            Me.column20d4.Caption = "Column2"
            Me.column19d4.Caption = "Column2"
            Me.column18d4.Caption = "Column2"
            Me.column17d4.Caption = "Column2"
            Me.column16d4.Caption = "Column2"
            Me.column15d4.Caption = "Column2"
            Me.column14d4.Caption = "Column2"
            Me.column13d4.Caption = "Column2"
            Me.column12d4.Caption = "Column2"
            Me.column11d4.Caption = "Column2"
            Me.column10d4.Caption = "Column2"
            Me.column9d4.Caption = "Column2"
            Me.column8d4.Caption = "Column2"
            Me.column7d4.Caption = "Column2"
            Me.column6d4.Caption = "Column2"
            Me.column5d4.Caption = "Column2"
            Me.column4d4.Caption = "Column2"
            Me.column3d4.Caption = "Column2"
            Me.column2d4.Caption = "Column2"
            Me.column1d4.Caption = "Column2"
            Me.column31d2.Caption = "Column2"
            Me.column30d2.Caption = "Column2"
            Me.column29d2.Caption = "Column2"
            Me.column28d2.Caption = "Column2"
            Me.column27d2.Caption = "Column2"
            Me.column26d2.Caption = "Column2"
            Me.column25d2.Caption = "Column2"
            Me.column24d2.Caption = "Column2"
            Me.column23d2.Caption = "Column2"
            Me.column22d2.Caption = "Column2"
            Me.column21d2.Caption = "Column2"
            Me.column20d2.Caption = "Column2"
            Me.column19d2.Caption = "Column2"
            Me.column18d2.Caption = "Column2"
            Me.column1d7.Caption = "1"
            Me.column2d7.Caption = "Column1"
            Me.column3d7.Caption = "Column1"
            Me.column4d7.Caption = "Column1"
            Me.column5d7.Caption = "Column1"
            Me.column6d7.Caption = "Column1"
            Me.column7d7.Caption = "Column1"
            Me.column8d7.Caption = "Column1"
            Me.column9d7.Caption = "Column1"
            Me.column10d7.Caption = "Column1"
            Me.column11d7.Caption = "Column1"
            Me.column12d7.Caption = "Column1"
            Me.column13d7.Caption = "Column1"
            Me.column14d7.Caption = "Column1"
            Me.column15d7.Caption = "Column1"
            Me.column16d7.Caption = "Column1"
            Me.column17d7.Caption = "Column1"
            Me.column18d7.Caption = "Column1"
            Me.column19d7.Caption = "Column1"
            Me.column20d7.Caption = "Column1"
            Me.column21d7.Caption = "Column1"
            Me.column22d7.Caption = "Column1"
            Me.column23d7.Caption = "Column1"
            Me.column24d7.Caption = "Column1"
            Me.column27d7.Caption = "Column1"
            Me.column26d7.Caption = "Column1"
            Me.column25d7.Caption = "Column1"
            Me.column28d7.Caption = "Column1"
            Me.column30d7.Caption = "Column1"
            Me.column29d7.Caption = "Column1"
            Me.column31d7.Caption = "Column1"
            Me.column17d2.Caption = "Column2"
            Me.columnPresentDays.Caption = "Column1"
            Me.columnAbsentDays.Caption = "Column1"
            Me.columnHolidays.Caption = "Column1"
            Me.columnWeeklyOff.Caption = "Column1"
            Me.columnLeaveDays.Caption = "Column1"
            Me.columnCL.Caption = "PL"
            Me.columnSL.Caption = "PL"
            Me.columnSex.Caption = "MonthName"
            Me.columnAge.Caption = "MonthName"
            Me.columnShiftBeginTime.Caption = "MonthName"
            Me.columnShiftEndTime.Caption = "MonthName"
            Me.columnLeaveBalance.Caption = "MonthName"
            Me.columnLeaveTaken.Caption = "MonthName"
            Me.columnBreakBeginTime.Caption = "MonthName"
            Me.columnBreakEndTime.Caption = "MonthName"
            Me.columnBreakDuration.Caption = "Designation"
            Me.columnTotalWeekendHours.Caption = "Designation"
            Me.columnDaysOnWhichWeekEndWorked.Caption = "Designation"
        End Sub
        
    End Class
    
End Class
