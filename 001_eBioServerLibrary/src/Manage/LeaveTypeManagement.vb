' Shared routines add, edit, soft-delete, list and read leave types in the LeaveTypes table, using
' the DatabaseConnection helpers this class inherits. AddLeaveType and UpdateLeaveType first call
' ValidateLeaveType, which checks the fields and then queries for a clashing active name. They
' stop with that message when it is not empty. Every routine reports an exception by writing its
' message into objError.Message rather than throwing, so callers must inspect that message after
' each call. Each database pass opens with setupDB and releases in Finally with UnloadDB.
#Region "Imports"

Imports System.Data.OleDb
Imports eBioServerLibrary.Data.Master
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Utilities 

#End Region


Namespace Manage


''' <summary>
''' Every member is Shared and takes its inputs and outputs by reference, so results come back
''' through the passed objects rather than through return values.
''' </summary>
Public Class LeaveTypeManagement
    Inherits DatabaseConnection

    ''' <summary>
    ''' Runs validation, inserts the row, then reads back the new key into objLeaveType.LeaveTypeId
    ''' so the caller's object carries it. ValidateLeaveType opens and releases its own connection
    ''' before this routine opens a second one.
    ''' </summary>
    Public Shared Sub AddLeaveType(ByRef objLeaveType As LeaveType, ByRef objError As ErrorObj)

        ' **************************************************************************************
        ' Procedure Name     : AddLeaveType
        ' Description        : Adds a New LeaveType Into LeaveTypes table
        ' Parameters         :
        ' 						1) objLeaveType (LeaveType Object)
        ' 						2) objError (Error Object)
        ' Return Type        : None
        ' ***************************************************************************************

        '-- Validate LeaveType
        objError.Message = ValidateLeaveType(objLeaveType)

        ' A non-empty validation message ends the call before any connection is opened, so nothing
        ' is written and the Finally below never runs.
        If objError.Message <> "" Then
            Exit Sub
        End If

        Try
            DatabaseConnection.setupDB()
            Dim objCommand As OleDbCommand


            ' OleDb placeholders are positional, so the nine parameters added below must follow
            ' the column order here. CarryForwardLimit is not a placeholder and goes into the SQL
            ' text through CInt instead; for example 2.5 becomes 2 and 3.5 becomes 4, because CInt
            ' rounds halves to even.
            objCommand = New OleDbCommand("Insert into LeaveTypes(LeaveTypeFName," & _
                     "LeaveTypeSName,Gender,ConsiderWeeklyOff,ConsiderHoliday,MarkedAs,CarryForwardLimit,YearlyLimit,Description,IsAllowNegativeBalance) " & _
              "values(?,?,?,?,?,?,'" & CInt(objLeaveType.CarryforwardLimit) & "',?,?,?)")
            objCommand.Parameters.AddWithValue("?", Trim(objLeaveType.LeaveTypeFName))
            objCommand.Parameters.AddWithValue("?", Trim(objLeaveType.LeaveTypeSName))
            ' Gender, MarkedAs and Description fall back to an empty string when they are Nothing,
            ' so every placeholder receives a value.
            objCommand.Parameters.AddWithValue("?", If(objLeaveType.Gender, ""))
            ' The flags and YearlyLimit are bound as text produced by CStr, not as typed values.
            objCommand.Parameters.AddWithValue("?", CStr(objLeaveType.ConsiderWeeklyOff))
            objCommand.Parameters.AddWithValue("?", CStr(objLeaveType.ConsiderHoliday))
            objCommand.Parameters.AddWithValue("?", If(objLeaveType.MarkedAs, ""))
            objCommand.Parameters.AddWithValue("?", CStr(objLeaveType.YearlyLimit))
            objCommand.Parameters.AddWithValue("?", If(objLeaveType.Description, ""))
            objCommand.Parameters.AddWithValue("?", CStr(objLeaveType.IsAllowNegativeBalance))

            DatabaseConnection.MyExecuteNonQuery(objCommand)


            Dim myCommand As OleDbCommand
            ' Taking the max key among rows with the same trimmed names picks the newest one.
            ' DeleteLeaveType renames removed rows with a del_ prefix, which keeps them out of
            ' this match.
            myCommand = New OleDbCommand("Select max(LeaveTypeId) From LeaveTypes Where LeaveTypeFName=? and LeaveTypeSName=?")
            myCommand.Parameters.AddWithValue("?", Trim(objLeaveType.LeaveTypeFName))
            myCommand.Parameters.AddWithValue("?", Trim(objLeaveType.LeaveTypeSName))
            Dim dtrReader As OleDbDataReader

            dtrReader = DatabaseConnection.MyExecuteReader(myCommand)

            ' If no row comes back, LeaveTypeId keeps whatever value the caller passed in.
            If dtrReader.Read Then
                objLeaveType.LeaveTypeId = dtrReader.Item(0)
            End If
        Catch oExcep As Exception
            ' A failure in the key lookup is reported the same way even though the insert above
            ' has already run.
            objError.Message = oExcep.Message
        Finally

            ' The connection is released whether the insert succeeded or threw.
            DatabaseConnection.UnloadDB(False)

        End Try
    End Sub

    ''' <summary>
    ''' Validates, then overwrites every editable column of the row whose key is
    ''' objLeaveType.LeaveTypeId. The duplicate check excludes that same key, so saving a type with
    ''' its own unchanged names passes.
    ''' </summary>
    Public Shared Sub UpdateLeaveType(ByRef objLeaveType As LeaveType, ByRef objError As ErrorObj)
        ' **************************************************************************************
        ' Procedure Name     : UpdateLeaveType 
        ' Description        : Updates a LeaveType from the LeaveType table
        ' Parameters         : 1) objLeaveType (LeaveType Object)
        '			        : 2) Error (Error Object)
        ' Return Type        : None
        ' ***************************************************************************************

        '-- Validate LeaveType
        objError.Message = ValidateLeaveType(objLeaveType)

        If objError.Message <> "" Then
            Exit Sub
        End If

        Try
            DatabaseConnection.setupDB()
            Dim objCommand As OleDbCommand
            ' Placeholders run FName, SName, YearlyLimit, Gender, WeeklyOff, Holiday, MarkedAs,
            ' Description, IsAllowNegativeBalance, which differs from the insert order. The
            ' parameters below follow this order, with CarryForwardLimit and the key placed in the
            ' text. A key that matches no row changes nothing and sets no error.
            objCommand = New OleDbCommand("Update  LeaveTypes set LeaveTypeFName=?, LeaveTypeSName=?,YearlyLimit=?,Gender=?,CarryForwardLimit='" & CInt(objLeaveType.CarryforwardLimit) & "', ConsiderWeeklyOff=" & _
             "?, ConsiderHoliday=" & _
              "?, MarkedAs=?" & _
              ",Description= ?,IsAllowNegativeBalance= ? where LeaveTypeId=" & _
              objLeaveType.LeaveTypeId & "")
            objCommand.Parameters.AddWithValue("?", Trim(objLeaveType.LeaveTypeFName))
            objCommand.Parameters.AddWithValue("?", Trim(objLeaveType.LeaveTypeSName))
            objCommand.Parameters.AddWithValue("?", CStr(objLeaveType.YearlyLimit))
            objCommand.Parameters.AddWithValue("?", If(objLeaveType.Gender, ""))
            objCommand.Parameters.AddWithValue("?", CStr(objLeaveType.ConsiderWeeklyOff))
            objCommand.Parameters.AddWithValue("?", CStr(objLeaveType.ConsiderHoliday))
            objCommand.Parameters.AddWithValue("?", If(objLeaveType.MarkedAs, ""))
            objCommand.Parameters.AddWithValue("?", If(objLeaveType.Description, ""))
            objCommand.Parameters.AddWithValue("?", CStr(objLeaveType.IsAllowNegativeBalance))
            DatabaseConnection.MyExecuteNonQuery(objCommand)
        Catch oExcep As Exception
            objError.Message = oExcep.Message
        Finally

            DatabaseConnection.UnloadDB(False)

        End Try
    End Sub

    ''' <summary>
    ''' Refuses when any LeaveEntries row uses this type; otherwise it soft-deletes by setting
    ''' RecordStatus to 0 and prefixing both names, so "Casual" becomes "del_Casual".
    ''' </summary>
    Public Shared Sub DeleteLeaveType(ByRef LeaveTypeId As Integer, ByRef objError As ErrorObj)

        Try
            DatabaseConnection.setupDB()

            Dim myCommand As OleDbCommand
            myCommand = New OleDbCommand("select 1 as LeaveEntryStatus From LeaveEntries where LeaveTypeId= " & LeaveTypeId & "")
            Dim dtrReader As OleDbDataReader
            dtrReader = DatabaseConnection.MyExecuteReader(myCommand)

            ' One matching row is enough to block deletion, so the query only asks for a constant
            ' per row.
            If dtrReader.Read Then


                ' This refusal is a plain message in objError, not an exception, and the row is
                ' left untouched.
                objError.Message = "You Can't delete.LeaveEntries exists for  selected LeaveType."
            Else
                Dim objCommand As OleDbCommand
                objCommand = New OleDbCommand("Update LeaveTypes set RecordStatus=0 , LeaveTypeFName= 'del_'+ LeaveTypeFName, LeaveTypeSName= 'del_'+ LeaveTypeSName where LeaveTypeId= " & LeaveTypeId & "")
                DatabaseConnection.MyExecuteNonQuery(objCommand)
            End If
        Catch oExcep As Exception
            objError.Message = oExcep.Message
        Finally

            DatabaseConnection.UnloadDB(False)

        End Try
    End Sub

    ''' <summary>
    ''' Appends each active type, in key order, to the caller's list as a RecordList of key and
    ''' short name. The list is not cleared first, so calling twice with the same list doubles its
    ''' entries.
    ''' </summary>
    Public Shared Sub GetLeaveTypeNamesList(ByRef objLeaveTypeList As ArrayList, ByRef objError As ErrorObj)

        Try

            DatabaseConnection.setupDB()

            Dim objCommand As New OleDbCommand
            objCommand.CommandText = "select * from LeaveTypes where Recordstatus=1 order by LeaveTypeId"


            Dim dtrReader As OleDbDataReader
            dtrReader = DatabaseConnection.MyExecuteReader(objCommand)

            Do While dtrReader.Read

                Dim objRecordList As eBioServerLibrary.Data.Common.RecordList
                objRecordList = New eBioServerLibrary.Data.Common.RecordList

                objRecordList.Id = dtrReader.Item("LeaveTypeId")

                objRecordList.Name = dtrReader.Item("LeaveTypeSName")

                objLeaveTypeList.Add(objRecordList)

                ' Clearing the local variable does not affect the list, which still holds the
                ' object.
                objRecordList = Nothing
            Loop


        Catch oExcep As Exception

            objError.Message = oExcep.Message
        Finally

            DatabaseConnection.UnloadDB(False)

        End Try

    End Sub

    ''' <summary>
    ''' Same shape as GetLeaveTypeNamesList, but without the RecordStatus filter or ordering, so
    ''' soft-deleted types appear too, under their del_ short names.
    ''' </summary>
    Public Shared Sub GetAllLeaveTypeList(ByRef objLeaveTypeList As ArrayList, ByRef objError As ErrorObj)

        Try

            DatabaseConnection.setupDB()

            Dim objCommand As New OleDbCommand
            objCommand.CommandText = "select * from LeaveTypes"


            Dim dtrReader As OleDbDataReader
            dtrReader = DatabaseConnection.MyExecuteReader(objCommand)

            Do While dtrReader.Read

                Dim objRecordList As eBioServerLibrary.Data.Common.RecordList
                objRecordList = New eBioServerLibrary.Data.Common.RecordList

                objRecordList.Id = dtrReader.Item("LeaveTypeId")

                objRecordList.Name = dtrReader.Item("LeaveTypeSName")

                objLeaveTypeList.Add(objRecordList)

                objRecordList = Nothing
            Loop


        Catch oExcep As Exception

            objError.Message = oExcep.Message
        Finally

            DatabaseConnection.UnloadDB(False)

        End Try

    End Sub

    ''' <summary>
    ''' Fills objLeaveType from the active row matching its LeaveTypeId. A missing or soft-deleted
    ''' key leaves the object unchanged and sets no error.
    ''' </summary>
    Public Shared Sub GetLeaveTypeDetailsById(ByRef objLeaveType As LeaveType, ByRef objError As ErrorObj)

        Try
            DatabaseConnection.setupDB()


            Dim objCommand As New OleDbCommand
            objCommand.CommandText = "select * from LeaveTypes where Recordstatus=1 and LeaveTypeId= " & objLeaveType.LeaveTypeId & ""
            Dim dtrReader As OleDbDataReader
            dtrReader = DatabaseConnection.MyExecuteReader(objCommand)

            If dtrReader.Read Then
                objLeaveType.LeaveTypeFName = dtrReader.Item("LeaveTypeFName")

                objLeaveType.LeaveTypeSName = dtrReader.Item("LeaveTypeSName")

                ' Fields are copied in this order, so if a later assignment throws, the ones
                ' already set keep their new values. Description alone goes through ToString,
                ' which turns a DBNull into an empty string.
                objLeaveType.Gender = dtrReader.Item("Gender")
                objLeaveType.YearlyLimit = dtrReader.Item("YearlyLimit")
                objLeaveType.Description = dtrReader.Item("Description").ToString()
                objLeaveType.CarryforwardLimit = dtrReader.Item("CarryForwardLimit")
                objLeaveType.ConsiderHoliday = dtrReader.Item("ConsiderHoliday")
                objLeaveType.ConsiderWeeklyOff = dtrReader.Item("ConsiderWeeklyOff")
                objLeaveType.MarkedAs = dtrReader.Item("MarkedAs")
                objLeaveType.IsAllowNegativeBalance = dtrReader.Item("IsAllowNegativeBalance")
            End If


        Catch oExcep As Exception

            objError.Message = oExcep.Message
        Finally
            DatabaseConnection.UnloadDB(False)

        End Try

    End Sub

    ''' <summary>
    ''' Loads all active types, sorted by short name, into a new DataSet and hands back the first
    ''' table's DefaultView. Unlike the other routines here, it passes True to UnloadDB.
    ''' </summary>
    Public Shared Sub GetLeaveTypeDetails(ByRef objdataView As DataView, ByRef objError As ErrorObj)

        Try
            DatabaseConnection.setupDB()


            Dim objCommand As New OleDbCommand
            objCommand.CommandText = "select * from LeaveTypes where Recordstatus=1 order by LeaveTypeSName "

            Dim oDs As DataSet
            oDs = New DataSet

            DatabaseConnection.MyFill(objCommand, oDs)
            ' The view holds its table in memory, so it stays usable after the connection is
            ' released.
            objdataView = oDs.Tables(0).DefaultView
        Catch oExcep As Exception

            objError.Message = oExcep.Message
        Finally
            DatabaseConnection.UnloadDB(True)

        End Try

    End Sub

    ''' <summary>
    ''' Returns the first failing rule's message, or an empty string when everything passes. Only
    ''' the final duplicate check touches the database.
    ''' </summary>
    Public Shared Function ValidateLeaveType(ByVal ObjLeaveType As LeaveType) As String

        '**************************************************************************************
        'Procedure Name      : ValidateLeaveType
        'Description         : Validates the Leavetype Master
        'Parameters          : 1) ObjLeaveType (LeaveType Object)
        'Return Type         : String (Information about the error)
        '**************************************************************************************
        '-- Null LeaveType Full Name field
        If Trim(ObjLeaveType.LeaveTypeFName) = "" Then
            ' Blank checks trim, but the length checks below count the untrimmed text, including
            ' any leading or trailing spaces.
            ValidateLeaveType = "Please enter Leave Type Full Name."
            Exit Function
        End If

        '-- Null LeaveType Short Name field
        If Trim(ObjLeaveType.LeaveTypeSName) = "" Then
            ValidateLeaveType = "Please enter Leave Type Short Name."
            Exit Function
        End If

        '-- Validate length of LeaveTypeFullName Field
        If Len(ObjLeaveType.LeaveTypeFName) > 250 Then
            ' The limit is inclusive: a 250-character full name passes and a 251-character one
            ' fails.
            ValidateLeaveType = "Please enter Leave Type Full Name with less than 250 characters."
            Exit Function
        End If

        '-- Validate length of LeaveTypeShortName Field
        If Len(ObjLeaveType.LeaveTypeSName) > 50 Then
            ValidateLeaveType = "Please enter Leave Type Short Name with less than 50 characters."
            Exit Function
        End If

        '-- Null Gender field
        If ObjLeaveType.Gender = "" Then
            ' Gender is not trimmed. In Visual Basic, Nothing compares equal to "", so an unset
            ' gender is rejected here as well.
            ValidateLeaveType = "Please Select Gender Type."
            Exit Function
        End If


        '-- Validate Special characters
        If CommonFunctions.CheckSpecialCharacters(ObjLeaveType.LeaveTypeFName) Then
            ' A True result from CheckSpecialCharacters rejects the full name; the short name gets
            ' the same test next.
            ValidateLeaveType = "Special characters are not allowed. [  ] ' ! @ % #"
            Exit Function
        End If

        '-- Validate Special characters
        If CommonFunctions.CheckSpecialCharacters(ObjLeaveType.LeaveTypeSName) Then
            ValidateLeaveType = "Special characters are not allowed. [  ] ' ! @ % #"
            Exit Function
        End If

        '-- Validate numeric For Yearlylimit
        If Not CommonFunctions.ValidateNumeric(ObjLeaveType.YearlyLimit) Then
            ' YearlyLimit and CarryforwardLimit must pass ValidateNumeric before AddLeaveType and
            ' UpdateLeaveType convert them with CStr and CInt.
            ValidateLeaveType = "Yearly Limits Should be Numeric only."
            Exit Function
        End If
        '-- Validate numeric For CarryForward
        If Not CommonFunctions.ValidateNumeric(ObjLeaveType.CarryforwardLimit) Then
            ValidateLeaveType = "Carry forward Limit  Should be Numeric only."
            Exit Function
        End If

        '-- Check for the duplicate LeaveTypeFName or LeaveTypeSName already exists

        Try
            DatabaseConnection.setupDB()


            Dim myCommand As OleDbCommand
            ' A row clashes if its full name equals this full name or its short name equals this
            ' short name, among active rows with a different key.
            myCommand = New OleDbCommand("Select LeaveTypeId From LeaveTypes " & _
                 "Where (LeaveTypeFName=  ? or LeaveTypeSName=  ?) and LeaveTypeId <> " & ObjLeaveType.LeaveTypeId & "  and RecordStatus=1 ")
            myCommand.Parameters.AddWithValue("?", Trim(ObjLeaveType.LeaveTypeFName))
            myCommand.Parameters.AddWithValue("?", Trim(ObjLeaveType.LeaveTypeSName))
            Dim dtrReader As OleDbDataReader

            dtrReader = DatabaseConnection.MyExecuteReader(myCommand)

            If dtrReader.Read Then
                ' Any one matching row is enough to reject the entry; the matched key is not
                ' reported.
                ValidateLeaveType = "LeaveType Full Name or LeaveType Short Name already exists"
                Exit Function
            End If
        Catch oExcep As Exception
            ' A database error becomes the validation message, so AddLeaveType and UpdateLeaveType
            ' stop without writing.
            ValidateLeaveType = oExcep.Message
            Exit Function

        Finally
            ' Finally still runs when Exit Function leaves from inside the Try, so the connection
            ' is released on every path.
            DatabaseConnection.UnloadDB(False)
        End Try

        ' Reached only when every check has passed.
        Return ""

    End Function
End Class

End Namespace
