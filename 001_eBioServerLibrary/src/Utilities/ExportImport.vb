Namespace Utilities
''' <summary>
''' Lines of the files the export pages write and the import pages read back.
''' </summary>
Public Class ExportImport

    ''' <summary>
    ''' One comma-separated line of the row's columns, in the table's column order: dates in
    ''' DateFormat, an empty column as "". The import splits on every comma, so a comma inside a
    ''' value is written as a space.
    ''' </summary>
    Public Shared Function FormatEmployeeRecord(ByVal objDataTable As DataTable, ByVal RowIndex As Integer, ByVal DateFormat As String) As String
        Dim strFields(objDataTable.Columns.Count - 1) As String
        For intColumn As Integer = 0 To objDataTable.Columns.Count - 1
            Dim objValue As Object = objDataTable.Rows(RowIndex)(intColumn)
            If TypeOf objValue Is Date Then
                strFields(intColumn) = CDate(objValue).ToString(DateFormat)
            Else
                strFields(intColumn) = objValue.ToString().Replace(",", " ")
            End If
        Next
        Return String.Join(",", strFields)
    End Function

End Class
End Namespace
