' Reads and writes the single row of log-record export settings in the LogRecordFormat table
' through the shared connection helpers of DatabaseConnection. GetLogRecordsFormatSettings loads
' the row into many ByRef outputs and substitutes defaults for null columns. SaveFormatSettings
' first runs Validation, then replaces the table contents by deleting every row and inserting one
' new row. Each public method creates a fresh ErrorObj, and callers learn of failure only through
' its Message. Each method that opens the connection with setupDB closes it with UnloadDB(False)
' in a Finally block.
Imports System
Imports System.Data.OleDb
Imports System.Drawing

Imports eBioServerLibrary.Data.LogActivity_Report
Imports eBioServerLibrary.Data.Master
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Data.BWNT_Devices


Namespace Manage
    Partial Public Class DeviceManagement
        Inherits DatabaseConnection


#Region "GetLogRecordsFormatSettings"

        ''' <summary>
        ''' Only the first row returned is read, so the table is treated as holding one settings
        ''' row. When no row exists, or an exception is caught, outputs not yet assigned keep
        ''' whatever values the caller passed in.
        ''' </summary>
        Public Shared Sub GetLogRecordsFormatSettings(ByRef Status As Boolean, ByRef FileName As String, ByRef PrefixFileName As String, ByRef FileFormat As String, ByRef Separator As String, ByRef DataField1 As String, ByRef DataField2 As String, ByRef DataField3 As String, ByRef DataField4 As String, ByRef DataField5 As String, ByRef DataField6 As String, ByRef DataField7 As String, ByRef DataField8 As String, ByRef DataField9 As String, ByRef Format1 As String, ByRef Format2 As String, ByRef Format3 As String, ByRef Format4 As String, ByRef Format5 As String, ByRef Format6 As String, ByRef Format7 As String, ByRef Format8 As String, ByRef Format9 As String, ByRef Lbl1 As String, ByRef Lbl2 As String, ByRef InDir As String, ByRef OutDir As String, ByRef BreakIn As String, ByRef BreakOut As String, ByRef SqlStatus As Boolean, ByRef MSAccessStatus As Boolean, ByRef OracleStatus As Boolean, ByRef objErrorObj As ErrorObj)

            ' The connection must be set up before MyExecuteReader runs. The Finally block below
            ' releases it even when the read throws.
            Call setupDB()
            Dim Command As New OleDbCommand

            ' This replaces any ErrorObj the caller passed in, so an earlier message never leaks
            ' into this result.
            objErrorObj = New ErrorObj


            Try


                Command = New OleDbCommand("select  *  from   LogRecordFormat")

                Dim MyDataReader As OleDbDataReader = MyExecuteReader(Command)

                ' Read() returns False on an empty table. That case is reported through the error
                ' message rather than by throwing.
                If (MyDataReader.Read()) Then


                    ' A null Status yields the string "True". Assigning it to the Boolean output
                    ' converts it to True, so a missing value means enabled.
                    Status = IIf((IsDBNull(MyDataReader.Item("Status"))), "True", MyDataReader.Item("Status"))

                    ' FileName and PrefixFileName both fall back to the date pattern text
                    ' "yyyyMMdd". FileFormat falls back to "txt", and Separator falls back to the
                    ' word "Space" rather than a space character.
                    FileName = IIf((IsDBNull(MyDataReader.Item("FileName"))), "yyyyMMdd", MyDataReader.Item("FileName"))

                    PrefixFileName = IIf((IsDBNull(MyDataReader.Item("PrefixFileName"))), "yyyyMMdd", MyDataReader.Item("PrefixFileName"))

                    FileFormat = IIf((IsDBNull(MyDataReader.Item("FileFormat"))), "txt", MyDataReader.Item("FileFormat"))

                    Separator = IIf((IsDBNull(MyDataReader.Item("Separator"))), "Space", MyDataReader.Item("Separator"))

                    ' Every null data-field column reads back as "NONE", while null Format, label,
                    ' directory and break columns read back as an empty string.
                    DataField1 = IIf((IsDBNull(MyDataReader.Item("DataField1"))), "NONE", MyDataReader.Item("DataField1"))
                    DataField2 = IIf((IsDBNull(MyDataReader.Item("DataField2"))), "NONE", MyDataReader.Item("DataField2"))
                    DataField3 = IIf((IsDBNull(MyDataReader.Item("DataField3"))), "NONE", MyDataReader.Item("DataField3"))
                    DataField4 = IIf((IsDBNull(MyDataReader.Item("DataField4"))), "NONE", MyDataReader.Item("DataField4"))
                    DataField5 = IIf((IsDBNull(MyDataReader.Item("DataField5"))), "NONE", MyDataReader.Item("DataField5"))
                    DataField6 = IIf((IsDBNull(MyDataReader.Item("DataField6"))), "NONE", MyDataReader.Item("DataField6"))
                    DataField7 = IIf((IsDBNull(MyDataReader.Item("DataField7"))), "NONE", MyDataReader.Item("DataField7"))
                    DataField8 = IIf((IsDBNull(MyDataReader.Item("DataField8"))), "NONE", MyDataReader.Item("DataField8"))
                    DataField9 = IIf((IsDBNull(MyDataReader.Item("DataField9"))), "NONE", MyDataReader.Item("DataField9"))

                    Format1 = IIf((IsDBNull(MyDataReader.Item("Format1"))), "", MyDataReader.Item("Format1"))
                    Format2 = IIf((IsDBNull(MyDataReader.Item("Format2"))), "", MyDataReader.Item("Format2"))
                    Format3 = IIf((IsDBNull(MyDataReader.Item("Format3"))), "", MyDataReader.Item("Format3"))
                    Format4 = IIf((IsDBNull(MyDataReader.Item("Format4"))), "", MyDataReader.Item("Format4"))
                    Format5 = IIf((IsDBNull(MyDataReader.Item("Format5"))), "", MyDataReader.Item("Format5"))
                    Format6 = IIf((IsDBNull(MyDataReader.Item("Format6"))), "", MyDataReader.Item("Format6"))
                    Format7 = IIf((IsDBNull(MyDataReader.Item("Format7"))), "", MyDataReader.Item("Format7"))
                    Format8 = IIf((IsDBNull(MyDataReader.Item("Format8"))), "", MyDataReader.Item("Format8"))
                    Format9 = IIf((IsDBNull(MyDataReader.Item("Format9"))), "", MyDataReader.Item("Format9"))

                    Lbl1 = IIf((IsDBNull(MyDataReader.Item("Lbl1"))), "", MyDataReader.Item("Lbl1"))
                    Lbl2 = IIf((IsDBNull(MyDataReader.Item("Lbl2"))), "", MyDataReader.Item("Lbl2"))

                    InDir = IIf((IsDBNull(MyDataReader.Item("InDir"))), "", MyDataReader.Item("InDir"))
                    OutDir = IIf((IsDBNull(MyDataReader.Item("OutDir"))), "", MyDataReader.Item("OutDir"))
                    BreakIn = IIf((IsDBNull(MyDataReader.Item("BreakIn"))), "", MyDataReader.Item("BreakIn"))
                    BreakOut = IIf((IsDBNull(MyDataReader.Item("BreakOut"))), "", MyDataReader.Item("BreakOut"))
                    ' Unlike the columns above, these three are assigned without a DBNull check. A
                    ' null value here raises a conversion exception, which the Catch turns into
                    ' the error message.
                    SqlStatus = MyDataReader.Item("SqlStatus")
                    MSAccessStatus = MyDataReader.Item("MSAccessStatus")
                    OracleStatus = MyDataReader.Item("OracleStatus")
                Else
                    objErrorObj.Message = "LogFormat  Setting Details Is Missing In Database"

                End If
            Catch ex As Exception
                ' Only the message text is kept. Outputs assigned before the failing column retain
                ' their new values.
                objErrorObj.Message = ex.Message
            Finally
                Call UnloadDB(False)
            End Try

        End Sub
#End Region

#Region "Save Format Settings"
        ''' <summary>
        ''' When validation fails, the database is never touched and the message set during
        ''' Validation is what the caller sees.
        ''' </summary>
        Public Shared Sub SaveFormatSettings(ByVal objFormatSettings As FormatSettings, ByRef objErrorObj As ErrorObj)

            objErrorObj = New ErrorObj

            ' Validation assigns a new ErrorObj to this ByRef argument, so the object created just
            ' above is replaced before any save step runs.
            Dim bFieldsValidated As Boolean = Validation(objFormatSettings, objErrorObj)

            If bFieldsValidated Then

                ' The save is a delete-all followed by a single insert, which keeps the table at
                ' one row. The two statements are not wrapped in a transaction here.
                Call setupDB()
                Dim Sql As String = " Delete from LogRecordFormat "
                Dim InsertSql As String
                Dim SqlCommand As New OleDbCommand

                ' A failed delete only records its message and execution still proceeds to the
                ' insert. A later insert failure overwrites that message.
                Try
                    SqlCommand = New OleDbCommand(Sql)
                    MyExecuteNonQuery(SqlCommand)
                Catch ex As Exception
                    objErrorObj.Message = ex.Message
                End Try

                ' Comparing a String with vbNullString is true for both Nothing and "". Each
                ' Nothing therefore becomes "" before it reaches AddWithValue. The three status
                ' Booleans are sent as the text "True" or "False".
                Dim ParamValues As Object() = New Object() { _
                IIf(objFormatSettings.UploadlogToTxtFile.ToString() = vbNullString, "", objFormatSettings.UploadlogToTxtFile.ToString()), _
                IIf(objFormatSettings.FileName = vbNullString, "", objFormatSettings.FileName), _
                IIf(objFormatSettings.PrefixFileName = vbNullString, "", objFormatSettings.PrefixFileName), _
                IIf(objFormatSettings.FileExtenstion = vbNullString, "", objFormatSettings.FileExtenstion), _
                IIf(objFormatSettings.FieldSeperator = vbNullString, "", objFormatSettings.FieldSeperator), _
                IIf(objFormatSettings.Field_1_Name = vbNullString, "", objFormatSettings.Field_1_Name), _
                IIf(objFormatSettings.Field_2_Name = vbNullString, "", objFormatSettings.Field_2_Name), _
                IIf(objFormatSettings.Field_3_Name = vbNullString, "", objFormatSettings.Field_3_Name), _
                IIf(objFormatSettings.Field_4_Name = vbNullString, "", objFormatSettings.Field_4_Name), _
                IIf(objFormatSettings.Field_5_Name = vbNullString, "", objFormatSettings.Field_5_Name), _
                IIf(objFormatSettings.Field_6_Name = vbNullString, "", objFormatSettings.Field_6_Name), _
                IIf(objFormatSettings.Field_7_Name = vbNullString, "", objFormatSettings.Field_7_Name), _
                IIf(objFormatSettings.Field_8_Name = vbNullString, "", objFormatSettings.Field_8_Name), _
                IIf(objFormatSettings.Field_9_Name = vbNullString, "", objFormatSettings.Field_9_Name), _
                IIf(objFormatSettings.Field_1_Format = vbNullString, "", objFormatSettings.Field_1_Format), _
                IIf(objFormatSettings.Field_2_Format = vbNullString, "", objFormatSettings.Field_2_Format), _
                IIf(objFormatSettings.Field_3_Format = vbNullString, "", objFormatSettings.Field_3_Format), _
                IIf(objFormatSettings.Field_4_Format = vbNullString, "", objFormatSettings.Field_4_Format), _
                IIf(objFormatSettings.Field_5_Format = vbNullString, "", objFormatSettings.Field_5_Format), _
                IIf(objFormatSettings.Field_6_Format = vbNullString, "", objFormatSettings.Field_6_Format), _
                IIf(objFormatSettings.Field_7_Format = vbNullString, "", objFormatSettings.Field_7_Format), _
                IIf(objFormatSettings.Field_8_Format = vbNullString, "", objFormatSettings.Field_8_Format), _
                IIf(objFormatSettings.Field_9_Format = vbNullString, "", objFormatSettings.Field_9_Format), _
                IIf(objFormatSettings.Out_Dir_lbl_Name = vbNullString, "", objFormatSettings.Out_Dir_lbl_Name), _
                IIf(objFormatSettings.Out_Dir_txtBox_name = vbNullString, "", objFormatSettings.Out_Dir_txtBox_name), _
                IIf(objFormatSettings.In_Dir_txtbox_Value = vbNullString, "", objFormatSettings.In_Dir_txtbox_Value), _
                IIf(objFormatSettings.Out_Dir_txtbox_Value = vbNullString, "", objFormatSettings.Out_Dir_txtbox_Value), _
                IIf(objFormatSettings.BreakIn_txtbx_value = vbNullString, "", objFormatSettings.BreakIn_txtbx_value), _
                IIf(objFormatSettings.BreakOut_txtbx_value = vbNullString, "", objFormatSettings.BreakOut_txtbx_value), _
                objFormatSettings.SqlStatus.ToString(), _
                objFormatSettings.MSAccessStatus.ToString(), _
                objFormatSettings.OracleStatus.ToString()}

                ' OLE DB binds "?" placeholders by position, not by name. The 32 values in
                ' ParamValues must stay in the same order as these 32 columns. For example, the
                ' 24th value, Out_Dir_lbl_Name, lands in Lbl1, and the 26th, In_Dir_txtbox_Value,
                ' lands in InDir.
                InsertSql = "Insert into  LogRecordFormat(Status,FileName,PrefixFileName,FileFormat,Separator,DataField1,DataField2,DataField3,DataField4,DataField5,DataField6,DataField7,DataField8,DataField9,Format1,Format2,Format3,Format4,Format5,Format6,Format7,Format8,Format9,Lbl1,Lbl2,InDir,OutDir,BreakIn,BreakOut,SqlStatus,MSAccessStatus,OracleStatus)" & _
                "values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

                SqlCommand = New OleDbCommand

                Try
                    SqlCommand = New OleDbCommand(InsertSql)
                    ' All parameters use the same name "?". Their order of addition is the only
                    ' thing that matches each value to its column.
                    For Each ParamValue As Object In ParamValues
                        SqlCommand.Parameters.AddWithValue("?", ParamValue)
                    Next
                    MyExecuteNonQuery(SqlCommand)

                Catch ex As Exception
                    ' An insert failure after a successful delete leaves the table empty. A later
                    ' GetLogRecordsFormatSettings call then reports the settings as missing.
                    objErrorObj.Message = ex.Message

                Finally
                    ' This is the only UnloadDB call in the save path, so the connection opened
                    ' before the delete is released here whether the delete or insert succeeds or
                    ' fails.
                    Call UnloadDB(False)
                End Try
            End If
        End Sub

#End Region

#Region "Validation"
        ''' <summary>
        ''' The checks run in order and stop at the first failure, so only one message is reported
        ''' at a time.
        ''' </summary>
        Public Shared Function Validation(ByVal objFormatSettings As FormatSettings, ByRef objErrorObj As ErrorObj) As Boolean

            objErrorObj = New ErrorObj

            ' In Visual Basic, comparing with "" also matches Nothing. A missing extension is
            ' therefore rejected here before .Length is read below.
            If objFormatSettings.FileExtenstion = "" Then
                objErrorObj.Message = "Please Enter File Extension."
                Return False
            End If

            ' The limit counts characters only. For example, "txt" or "csv" (3) passes, while
            ' "json" (4) is rejected.
            If objFormatSettings.FileExtenstion.Length > 3 Then
                objErrorObj.Message = "File Extension Length must not be greater than 3"
                Return False
            End If

            ' Any failure this helper reports is passed straight back as False, with no message
            ' added at this level.
            If ValidateForDistinctDataFieldName(objFormatSettings, objErrorObj) = False Then
                Return False
            End If

            Return True
        End Function

#End Region



    End Class

End Namespace
