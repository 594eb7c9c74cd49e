' Keeps company and department records in an OLE DB database: it adds, updates, soft-deletes,
' lists and looks them up through Shared methods on two classes. Each writing method validates
' first, then opens the connection with setupDB, runs its commands through the inherited
' MyExecuteNonQuery, MyExecuteReader or MyFill helpers, and releases the connection with
' UnloadDB(False) in a Finally block. Errors are not thrown to callers; they come back as text in
' the ErrorObj's Message, or as the return value of the validate and check functions, where an
' empty string means success. A deleted company or department row is kept but gets RecordStatus 0
' and a del_ name prefix, and most reads filter on RecordStatus=1. Adding a company also links it
' to each active user in UserCompanies.
Imports System.Data.OleDb
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Utilities.CommonFunctions


Namespace Manage
''' <summary>
''' Every member is Shared and brackets its own database work between setupDB and UnloadDB(False).
''' ValidateCompany does this too, so AddCompany and UpdateCompany call it before opening their own
''' connection.
''' </summary>
Public Class CompanyManagement
    Inherits DatabaseConnection
#Region "Variables"
#End Region
#Region "Company"
    ''' <summary>
    ''' To add new Company/
    ''' </summary>
    ''' <param name="objCompany"></param>
    ''' <param name="objError"></param>
    ''' <remarks></remarks>
    Public Shared Sub AddCompany(ByRef objCompany As Data.Master.Company, ByVal LoginUserId As Integer, ByRef objError As ErrorObj)
        Dim objOleDBCommand As OleDbCommand
        Dim objOleDBCommandI As OleDbCommand
        Dim objOleDBDataReader As OleDbDataReader
        ' Validation runs before setupDB because ValidateCompany opens and releases the connection
        ' itself. A non-empty message stops the insert and is left in objError for the caller.
        objError.Message = ValidateCompany(objCompany)
        If Not objError.Message = "" Then
            Exit Sub
        End If
        Try
            setupDB()
            ' IsVisible goes into the SQL text as a quoted literal through CInt, and in VB
            ' CInt(True) is -1 and CInt(False) is 0, so the column gets '-1' or '0'. The five ?
            ' markers bind by position, not by name, so the AddWithValue calls below must stay in
            ' the order FName, SName, Address, eMail, Website.
            objOleDBCommand = New OleDb.OleDbCommand("Insert into Companies(CompanyFName,CompanySName,CompanyAddress,CompanyIsVisible,CompanyeMail,CompanyWebsite) values(?,?,?,'" & CInt(objCompany.IsVisible) & "',?,?)")
            objOleDBCommand.Parameters.AddWithValue("?", Trim(objCompany.CompanyFName))
            objOleDBCommand.Parameters.AddWithValue("?", Trim(objCompany.CompanySName))
            objOleDBCommand.Parameters.AddWithValue("?", Trim(objCompany.Address))
            objOleDBCommand.Parameters.AddWithValue("?", If(objCompany.CompanyeMail, ""))
            ' The website is not validated, so a Nothing value is sent as an empty string rather
            ' than left without a value.
            objOleDBCommand.Parameters.AddWithValue("?", If(objCompany.CompanyWebsite, ""))
            MyExecuteNonQuery(objOleDBCommand)

            ' The row just inserted carries the highest CompanyId among companies of its name.
            objOleDBCommand = New OleDb.OleDbCommand("Select max(CompanyId) From Companies Where CompanyFName=?")
            ' The name is trimmed exactly as in the insert, so the lookup compares against the
            ' stored value; " Acme " was stored as "Acme".
            objOleDBCommand.Parameters.AddWithValue("?", Trim(objCompany.CompanyFName))
            objOleDBDataReader = MyExecuteReader(objOleDBCommand)
            If objOleDBDataReader.Read Then
                ' The new id is written back into the ByRef company so the caller gets it and the
                ' UserCompanies inserts below use it; if no row is read, CompanyId keeps whatever
                ' value it had.
                objCompany.CompanyId = objOleDBDataReader.Item(0)
            End If
            objOleDBDataReader.Close()


            objOleDBCommand = New OleDb.OleDbCommand("Select UserId From Users Where  RecordStatus=1")
            objOleDBDataReader = MyExecuteReader(objOleDBCommand)
            ' All active user ids are gathered into this list before any UserCompanies insert
            ' runs.
            Dim objActiveUserIds As New ArrayList
            Dim intUserId As Integer
            Do While objOleDBDataReader.Read
                objActiveUserIds.Add(CInt(objOleDBDataReader("UserId")))
            Loop

            Dim i As Integer
            intUserId = 0
            ' Adds one link row per active user. For example, active users 1, 3 and 7 with new
            ' company 12 give rows (1,12), (3,12) and (7,12); with no active users the loop body
            ' never runs.
            For i = 0 To objActiveUserIds.Count - 1

                intUserId = objActiveUserIds(i)
                objOleDBCommandI = New OleDb.OleDbCommand("Insert into UserCompanies(UserId,CompanyId)values(" & intUserId & "," & objCompany.CompanyId & ")")
                MyExecuteNonQuery(objOleDBCommandI)

            Next


        Catch ex As Exception
            ' Any failure from setupDB through the link inserts ends up as this message; commands
            ' that already ran are not undone here.
            objError.Message = ex.Message
        Finally
            UnloadDB(False)
        End Try
    End Sub

    ''' <summary>
    ''' To update company's new values/
    ''' </summary>
    ''' <param name="objCompany"></param>
    ''' <param name="objError"></param>
    ''' <remarks></remarks>
    Public Shared Sub UpdateCompany(ByRef objCompany As Data.Master.Company, ByRef objError As ErrorObj)
        Dim objOleDBCommand As OleDbCommand
        ' The duplicate check in ValidateCompany skips this company's own CompanyId, so saving
        ' with unchanged names passes.
        objError.Message = ValidateCompany(objCompany)
        If Not objError.Message = "" Then
            Exit Sub
        End If
        Try
            setupDB()
            ' CompanyIsVisible gets the same quoted -1/0 literal as on insert, and CompanyId is
            ' written into the text. That leaves five positional markers, bound in the order
            ' FName, SName, Address, eMail, Website. If no row has the id, nothing changes and no
            ' error is set.
            objOleDBCommand = New OleDb.OleDbCommand("Update  Companies set CompanyFName=?, " + _
                                                     "CompanySName=?,CompanyAddress= ? ," + _
                                                    "CompanyIsVisible= '" & CInt(objCompany.IsVisible) & "',CompanyeMail= ? ," + _
                                                    "CompanyWebsite= ? where CompanyId=  " & objCompany.CompanyId & "")
            objOleDBCommand.Parameters.AddWithValue("?", Trim(objCompany.CompanyFName))
            objOleDBCommand.Parameters.AddWithValue("?", Trim(objCompany.CompanySName))
            objOleDBCommand.Parameters.AddWithValue("?", Trim(objCompany.Address))
            objOleDBCommand.Parameters.AddWithValue("?", If(objCompany.CompanyeMail, ""))
            objOleDBCommand.Parameters.AddWithValue("?", If(objCompany.CompanyWebsite, ""))
            MyExecuteNonQuery(objOleDBCommand)


        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(False)
        End Try
    End Sub

    ''' <summary>
    ''' To delete Company/
    ''' </summary>
    ''' <param name="CompanyId"></param>
    ''' <param name="objError"></param>
    ''' <remarks></remarks>
    Public Shared Sub DeleteCompany(ByRef CompanyId As Integer, ByRef objError As ErrorObj)
        Dim objOleDBCommand As OleDbCommand
        Dim objOleDBDataReader As OleDbDataReader
        Try
            setupDB()
            ' Any active employee in the company blocks the delete; the selected constant only
            ' shows that such a row exists.
            objOleDBCommand = New OleDbCommand("select 2 as EmployeeStatus " & _
                                                 " From Employees where CompanyId= " & CompanyId & " and RecordStatus=1")
            objOleDBDataReader = MyExecuteReader(objOleDBCommand)
            If objOleDBDataReader.Read Then
                objError.Message = "Can't delete Company as Employee exists in selected Company."
                ' Leaves before anything is changed; the Finally block still runs UnloadDB.
                Exit Sub
            End If
            ' The company's user links and holidays are deleted outright, while the company row
            ' itself is only marked below.
            objOleDBCommand = New OleDb.OleDbCommand("Delete From UserCompanies where CompanyId= " & CompanyId & "")
            MyExecuteNonQuery(objOleDBCommand)
            objOleDBCommand = New OleDb.OleDbCommand("Delete From Holidays where CompanyId= " & CompanyId & "")
            MyExecuteNonQuery(objOleDBCommand)
            ' RecordStatus 0 hides the row from the RecordStatus=1 queries, and both names get the
            ' prefix; for example, full name "Acme" becomes "del_Acme".
            objOleDBCommand = New OleDb.OleDbCommand("Update Companies set RecordStatus=0, CompanyFName= 'del_'+ CompanyFName, CompanySName = 'del_'+ CompanySName  where CompanyId= " & CompanyId & "")
            MyExecuteNonQuery(objOleDBCommand)
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(False)
        End Try
    End Sub

    ''' <summary>
    ''' To get company names list
    ''' </summary>
    ''' <param name="objCompanyList"></param>
    ''' <param name="objError"></param>
    ''' <remarks></remarks>
    Public Shared Sub GetCompanyNamesList(ByRef objCompanyList As ArrayList, ByVal AccessI As Boolean, _
                                    ByVal ObjCompanyIdList As String, ByRef objError As ErrorObj)
        Dim objOleDBCommand As OleDbCommand
        Dim objOleDBDataReader As OleDbDataReader
        Dim objRecordList As Data.Common.RecordList
        Try
            setupDB()
            objOleDBCommand = New OleDbCommand()
            ' The IN-list parameters are added before CommandText is set. Positional binding still
            ' lines up because these are the only ? markers in either query text below.
            Dim strIdPlaceholders As String = AddCompanyIdParameters(objOleDBCommand, ObjCompanyIdList)
            ' When AccessI is False the filter becomes CompanyIsVisible<>0, since CInt(False) is
            ' 0, so only visible companies are listed. When it is True, invisible companies are
            ' listed as well.
            If AccessI = False Then
                objOleDBCommand.CommandText = "select * from Companies where  RecordStatus=1 and CompanyId In(" & strIdPlaceholders & ") and  CompanyIsVisible<>" & CInt(AccessI) & " order by CompanySName"
            Else
                objOleDBCommand.CommandText = "select * from Companies where RecordStatus=1 and CompanyId In(" & strIdPlaceholders & ") order by CompanySName"
            End If
            objOleDBDataReader = MyExecuteReader(objOleDBCommand)
            Do While objOleDBDataReader.Read
                objRecordList = New Data.Common.RecordList()
                objRecordList.Id = objOleDBDataReader.Item("CompanyId")
                ' Invisible companies keep their place in the list but get a suffix; for example,
                ' short name "ACM" is shown as "ACM (Invisible)".
                If CBool(objOleDBDataReader.Item("CompanyIsVisible")) Then
                    objRecordList.Name = objOleDBDataReader.Item("CompanySName")
                Else
                    objRecordList.Name = CStr(objOleDBDataReader.Item("CompanySName")) & " (Invisible)"

                End If
                ' Items are appended to the caller's list, which is not cleared first, so entries
                ' already in it stay.
                objCompanyList.Add(objRecordList)
                objRecordList = Nothing
            Loop
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(False)
        End Try
    End Sub

    ''' <summary>
    ''' To get company details.
    ''' </summary>
    ''' <param name="objcompany"></param>
    ''' <param name="objError"></param>
    ''' <remarks></remarks>
    Public Shared Sub GetCompanyDetailsById(ByRef objcompany As eBioServerLibrary.Data.Master.Company, ByRef objError As ErrorObj)
        Dim objOleDBCommand As OleDbCommand
        Dim objOleDBDataReader As OleDbDataReader
        Try
            setupDB()
            objOleDBCommand = New OleDbCommand()
            ' Only an active row is read; if none matches, the object's fields keep their old
            ' values and no error is set.
            objOleDBCommand.CommandText = "select * from Companies where CompanyId= " & objcompany.CompanyId & " and " & _
                                          "RecordStatus=1 "
            objOleDBDataReader = MyExecuteReader(objOleDBCommand)
            If objOleDBDataReader.Read Then
                objcompany.CompanyFName = objOleDBDataReader("CompanyFName")
                objcompany.CompanySName = objOleDBDataReader("CompanySName")
                objcompany.Address = objOleDBDataReader("CompanyAddress")
                ' Add and update store '-1' or '0'; going through CStr then CBool turns "-1" into
                ' True and "0" into False.
                objcompany.IsVisible = CBool(CStr(objOleDBDataReader("CompanyIsVisible")))
                ' These assignments take the reader values directly, so a DBNull in any of these
                ' columns makes the cast throw, and the message lands in objError.
                objcompany.CompanyeMail = objOleDBDataReader("CompanyeMail")
                objcompany.CompanyWebsite = objOleDBDataReader("CompanyWebsite")
            End If

        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(False)
        End Try
    End Sub

    ''' <summary>
    ''' To bind company grid.
    ''' </summary>
    ''' <param name="objdataView"></param>
    ''' <param name="objError"></param>
    ''' <remarks></remarks>
    Public Shared Sub GetCompanyDetails(ByRef objdataView As DataView, ByVal AccessI As Boolean, _
                                    ByVal ObjCompanyIdList As String, ByRef objError As ErrorObj)
        Dim objOleDBCommand As OleDbCommand
        Dim objDataSet As DataSet
        Try
            setupDB()
            objOleDBCommand = New OleDbCommand()
            ' Uses the same id-list and visibility filter as GetCompanyNamesList, but orders by
            ' full name and hands back the DataView of the first table in a fresh DataSet.
            Dim strIdPlaceholders As String = AddCompanyIdParameters(objOleDBCommand, ObjCompanyIdList)
            If AccessI = False Then
                objOleDBCommand.CommandText = "select * from Companies where RecordStatus=1 and CompanyId In (" & strIdPlaceholders & ") and CompanyIsVisible<>" & CInt(AccessI) & " order by CompanyFName "
            Else
                objOleDBCommand.CommandText = "select * from Companies where RecordStatus=1 and CompanyId In (" & strIdPlaceholders & ") order by CompanyFName"
            End If
            objDataSet = New DataSet
            MyFill(objOleDBCommand, objDataSet)
            ' On failure this line is not reached, so the caller's DataView keeps its previous
            ' value.
            objdataView = objDataSet.Tables(0).DefaultView

        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(False)
        End Try
    End Sub

    ''' <summary>
    ''' Turns a comma-separated id string into one ? per id and adds each id as an Integer parameter
    ''' in the same order, then returns the placeholder text. For example, "3, 7,12" gives "?,?,?"
    ''' with parameters 3, 7 and 12. Nothing or "" splits into one empty item, and CInt("") throws;
    ''' each caller catches that inside its Try and reports it in objError.
    ''' </summary>
    Private Shared Function AddCompanyIdParameters(ByVal objOleDBCommand As OleDbCommand, ByVal ObjCompanyIdList As String) As String
        Dim strPlaceholders As String = ""
        For Each strId As String In Split(If(ObjCompanyIdList, ""), ",")
            If strPlaceholders <> "" Then
                strPlaceholders &= ","
            End If
            strPlaceholders &= "?"
            objOleDBCommand.Parameters.AddWithValue("?", CInt(Trim(strId)))
        Next
        Return strPlaceholders
    End Function

    ''' <summary>
    ''' Returns a Boolean when the row is found, the exception message on failure, and "" when no
    ''' row has the id, so callers must test the type of the result. This query has no RecordStatus
    ''' filter, so soft-deleted companies are found too.
    ''' </summary>
    Public Shared Function CheckCompanyIsVisibleOrNot(ByVal companyId As Integer, ByRef objError As ErrorObj) As Object
        Dim objDataReader As OleDbDataReader
        Dim objOleDbCommand As OleDbCommand
        Try
            setupDB()
            objOleDbCommand = New OleDbCommand("Select CompanyIsVisible From Companies Where CompanyId = " & companyId & "")
            objDataReader = MyExecuteReader(objOleDbCommand)
            If objDataReader.Read Then
                ' Returning from inside Try still runs the Finally block, so UnloadDB happens
                ' before the value reaches the caller.
                Return CBool(objDataReader.Item("CompanyIsVisible"))
            End If
        Catch ex As Exception
            Return ex.Message
        Finally
            UnloadDB(False)
        End Try
        Return ""
    End Function


    ''' <summary>
    ''' To validate Company information
    ''' </summary>
    ''' <param name="objCompany"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ValidateCompany(ByVal objCompany As eBioServerLibrary.Data.Master.Company) As String
        Dim objOleDBDataReader As OleDbDataReader
        Dim objOleDBCommand As OleDbCommand
        ' Checks run in order, and the first one that fails returns its message; a blank name is
        ' reported even if the eMail is also invalid.
        If Trim(objCompany.CompanyFName) = "" Then
            Return "Please enter Company Name."
        End If
        ' The length is measured before trimming: 250 characters pass and 251 fail.
        If Len(objCompany.CompanyFName) > 250 Then
            Return "Please enter Company Name with less than 250 characters."
        End If
        If Trim(objCompany.CompanySName) = "" Then
            Return "Please enter Short Name."
        End If
        If Len(objCompany.CompanySName) > 50 Then
            Return "Please enter Short Name with less than 50 characters."
        End If
        If CheckSpecialCharacters(objCompany.CompanyFName) Then
            Return "Special characters are not allowed. [  ] ' ! @ % #"
        End If
        If CheckSpecialCharacters(objCompany.CompanySName) Then
            Return "Special characters are not allowed. [  ] ' ! @ % #"
        End If
        ' The eMail is required here, so by the time AddCompany or UpdateCompany binds it, it is
        ' non-blank.
        If Trim(objCompany.CompanyeMail) = "" Then
            Return "Please enter eMail."
        End If
        If IsValidEMailAddress(objCompany.CompanyeMail) = False Then
            Return "Please enter Valid eMail."
        End If
        ' The database is only touched after every field check has passed.
        Try
            setupDB()
            ' A clash is a full name equal to another active company's full name, or a short name
            ' equal to another's short name. Excluding the company's own id lets an update keep
            ' its current names.
            objOleDBCommand = New OleDbCommand("Select CompanyId From Companies Where ( CompanyFName=" & _
                                               "  ? or CompanySName= " & _
                                               " ?) and " & _
                                               "CompanyId <> " & objCompany.CompanyId & " and RecordStatus=1")
            objOleDBCommand.Parameters.AddWithValue("?", Trim(objCompany.CompanyFName))
            objOleDBCommand.Parameters.AddWithValue("?", Trim(objCompany.CompanySName))
            objOleDBDataReader = MyExecuteReader(objOleDBCommand)
            If objOleDBDataReader.Read Then
                Return "Company Name or Short Name already exists."
            End If
        Catch ex As Exception
            ' A database error is returned as the validation message, so AddCompany and
            ' UpdateCompany stop without writing.
            Return ex.Message
        Finally
            UnloadDB(False)
        End Try
        Return ""
    End Function
#End Region
End Class

''' <summary>
''' Object Calss of department class
''' </summary>
''' <remarks></remarks>
Public Class DepartmentManagement
    Inherits DatabaseConnection
#Region "Variables"
#End Region
#Region "Department"
    ''' <summary>
    ''' To add new department/
    ''' </summary>
    ''' <param name="objDepartment"></param>
    ''' <param name="objError"></param>
    ''' <remarks></remarks>
    Public Shared Sub AddDepartment(ByRef objDepartment As eBioServerLibrary.Data.Master.Department, ByRef objError As ErrorObj)
        Dim objOleDBCommand As OleDbCommand
        Dim objOleDBDataReader As OleDbDataReader
        ' Follows the same order as AddCompany: validation opens and releases its own connection,
        ' and a non-empty message ends the call before setupDB.
        objError.Message = ValidateDepartment(objDepartment)
        If Not objError.Message = "" Then
            Exit Sub
        End If
        Try
            setupDB()
            ' Three positional markers, bound in the order full name, short name, description.
            ' Trim(Nothing) gives an empty string, so a missing description is stored as "".
            objOleDBCommand = New OleDb.OleDbCommand("Insert into Departments(DepartmentFName,DepartmentSname,Description) values(?,?,?)")
            objOleDBCommand.Parameters.AddWithValue("?", Trim(objDepartment.DepartmentFullName))
            objOleDBCommand.Parameters.AddWithValue("?", Trim(objDepartment.DepartmentShortName))
            objOleDBCommand.Parameters.AddWithValue("?", Trim(objDepartment.Description))
            MyExecuteNonQuery(objOleDBCommand)
            ' The row just inserted carries the highest DepartmentId among departments of its name.
            objOleDBCommand = New OleDb.OleDbCommand("Select max(DepartmentId) From Departments Where DepartmentFName=?")
            objOleDBCommand.Parameters.AddWithValue("?", Trim(objDepartment.DepartmentFullName))
            objOleDBDataReader = MyExecuteReader(objOleDBCommand)
            If objOleDBDataReader.Read Then
                ' The new id is written back into the ByRef department; if no row is read,
                ' DepartmentId keeps its previous value.
                objDepartment.DepartmentId = objOleDBDataReader.Item(0)
            End If
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(False)
        End Try
    End Sub

    ''' <summary>
    ''' To update department's new values/
    ''' </summary>
    ''' <param name="objDepartment"></param>
    ''' <param name="objError"></param>
    ''' <remarks></remarks>
    Public Shared Sub UpdateDepartment(ByRef objDepartment As eBioServerLibrary.Data.Master.Department, ByRef objError As ErrorObj)
        Dim objOleDBCommand As OleDbCommand
        objError.Message = ValidateDepartment(objDepartment)
        If Not objError.Message = "" Then
            Exit Sub
        End If
        Try
            setupDB()
            ' The id is written into the text, so only the three name and description markers are
            ' parameters. A non-matching id changes nothing and reports no error.
            objOleDBCommand = New OleDb.OleDbCommand("Update Departments set DepartmentFName=?" & _
                                                     ",DepartmentSname=?" & _
                                                    ",Description=?" & _
                                                    " where DepartmentId=  " & objDepartment.DepartmentId & "")
            objOleDBCommand.Parameters.AddWithValue("?", Trim(objDepartment.DepartmentFullName))
            objOleDBCommand.Parameters.AddWithValue("?", Trim(objDepartment.DepartmentShortName))
            objOleDBCommand.Parameters.AddWithValue("?", Trim(objDepartment.Description))
            MyExecuteNonQuery(objOleDBCommand)


        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(False)
        End Try
    End Sub

    ''' <summary>
    ''' To delete department
    ''' </summary>
    ''' <param name="DepartmentId"></param>
    ''' <param name="objError"></param>
    ''' <remarks></remarks>
    Public Shared Sub DeleteDepartment(ByRef DepartmentId As Integer, ByRef objError As ErrorObj)
        Dim objOleDBCommandI As OleDbCommand
        Dim objOleDBCommand As OleDbCommand
        Dim objOleDBDataReader As OleDbDataReader
        Try
            setupDB()
            ' Any active employee in the department blocks the delete, and the sub leaves before
            ' the update.
            objOleDBCommand = New OleDbCommand("select 1 as EmployeeStatus " & _
                                                  " From Employees where DepartmentId= " & DepartmentId & " and RecordStatus=1")
            objOleDBDataReader = MyExecuteReader(objOleDBCommand)
            If objOleDBDataReader.Read Then
                objError.Message = "You Can't delete. Employee exists for selected Department."
                Exit Sub
            End If
            ' Unlike DeleteCompany, no related rows are removed. The row is only marked inactive
            ' and its names prefixed; for example, "Sales" becomes "del_Sales".
            objOleDBCommandI = New OleDb.OleDbCommand("Update Departments set RecordStatus=0 , DepartmentFName= 'del_'+ DepartmentFName, DepartmentSName= 'del_'+ DepartmentSName where DepartmentId= " & DepartmentId & "")
            MyExecuteNonQuery(objOleDBCommandI)
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(False)
        End Try
    End Sub

    ''' <summary>
    ''' To get list of department from the storage.
    ''' </summary>
    ''' <param name="ObjDataview"></param>
    ''' <param name="objError"></param>
    ''' <remarks></remarks>
    Public Shared Sub GetDepartmentList(ByRef ObjDataview As DataView, ByRef objError As ErrorObj)
        Dim objOleDBCommand As OleDbCommand
        Dim objDataSet As DataSet
        Try
            setupDB()
            objOleDBCommand = New OleDbCommand()
            ' Lists every active department, ordered by full name, as the DataView of the first
            ' table in a new DataSet.
            objOleDBCommand.CommandText = "select * from Departments where RecordStatus=1  order by DepartmentFName"
            objDataSet = New DataSet
            MyFill(objOleDBCommand, objDataSet)
            ObjDataview = objDataSet.Tables(0).DefaultView
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(False)
        End Try
    End Sub

    ''' <summary>
    ''' To bind department's values/
    ''' </summary>
    ''' <param name="ObjDepartment"></param>
    ''' <param name="objError"></param>
    ''' <remarks></remarks>
    Public Shared Sub GetDepartmentDetailsById(ByRef ObjDepartment As Data.Master.Department, ByRef objError As ErrorObj)
        Dim objOleDBCommandI As OleDbCommand
        Dim objOleDBDataReader As OleDbDataReader
        Dim OleDBConnectionI As OleDbConnection = Nothing
        Try
            ' Unlike the other methods, this one gets its own connection from setupDB1, which
            ' fills in the ByRef variable. It opens the connection here and closes and disposes it
            ' in Finally instead of calling UnloadDB.
            setupDB1(OleDBConnectionI)
            OleDBConnectionI.Open()
            objOleDBCommandI = New OleDbCommand()
            objOleDBCommandI.CommandText = "select * from Departments where DepartmentId= " & ObjDepartment.DepartmentId & _
                                          " and RecordStatus=1 "
            objOleDBCommandI.Connection = OleDBConnectionI
            objOleDBDataReader = objOleDBCommandI.ExecuteReader()
            ' If no active row has the id, the department's fields keep their old values and no
            ' error is set.
            If objOleDBDataReader.Read Then
                ObjDepartment.DepartmentFullName = objOleDBDataReader("DepartmentFName")
                ObjDepartment.DepartmentShortName = objOleDBDataReader("DepartmentSName")
                ObjDepartment.Description = objOleDBDataReader("Description")
            End If
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            If objOleDBCommandI IsNot Nothing Then objOleDBCommandI.Dispose()
            ' Close is only called when the connection is not already closed, and it is then
            ' disposed.
            If Not OleDBConnectionI.State = ConnectionState.Closed Then
                OleDBConnectionI.Close()
            End If
            OleDBConnectionI.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' To get department names list
    ''' </summary>
    ''' <param name="objDepartmentList"></param>
    ''' <param name="objError"></param>
    ''' <remarks></remarks>
    Public Shared Sub GetDepartmentNamesList(ByRef objDepartmentList As ArrayList, ByRef objError As ErrorObj)
        Dim objOleDBCommand As OleDbCommand
        Dim objOleDBDataReader As OleDbDataReader
        Dim objRecordList As RecordList
        Try
            setupDB()
            objOleDBCommand = New OleDbCommand()
            ' Active departments ordered by short name; each becomes an id and short-name pair
            ' appended to the caller's list, which is not cleared first.
            objOleDBCommand.CommandText = "select * from Departments where RecordStatus=1   order by DepartmentSName"
            objOleDBDataReader = MyExecuteReader(objOleDBCommand)
            Do While objOleDBDataReader.Read
                objRecordList = New RecordList
                objRecordList.Id = objOleDBDataReader.Item("DepartmentId")
                objRecordList.Name = objOleDBDataReader.Item("DepartmentSName")
                objDepartmentList.Add(objRecordList)
                objRecordList = Nothing
            Loop
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(False)
        End Try
    End Sub

    ''' <summary>
    ''' To validate department's values and checks basic condition.
    ''' </summary>
    ''' <param name="objDepartment"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ValidateDepartment(ByVal objDepartment As eBioServerLibrary.Data.Master.Department) As String
        Dim objOleDBDataReader As OleDbDataReader
        Dim objOleDBCommand As OleDbCommand
        ' The order differs from ValidateCompany: special characters are checked before length,
        ' and there is no eMail check. The first failure returns.
        If Trim(objDepartment.DepartmentFullName) = "" Then
            Return "Please enter Department Name."
        End If
        If Trim(objDepartment.DepartmentShortName) = "" Then
            Return "Please enter Short Name."
        End If
        If CheckSpecialCharacters(objDepartment.DepartmentFullName) Then
            Return "Special characters are not allowed. [  ] ' ! @ % #"
        End If
        If CheckSpecialCharacters(objDepartment.DepartmentShortName) Then
            Return "Special characters are not allowed. [  ] ' ! @ % #"
        End If
        ' Lengths are taken before trimming: 250 characters pass for the full name and 50 for the
        ' short name, and one more fails.
        If Len(objDepartment.DepartmentFullName) > 250 Then
            Return "Please enter Department Name with less than 250 characters."
        End If
        If Len(objDepartment.DepartmentShortName) > 50 Then
            Return "Please enter Short Name with less than 50 characters."
        End If
        Try
            setupDB()
            ' Full name is compared with other active full names and short name with short names.
            ' The department's own id is excluded so an update can keep its names, and a database
            ' error is returned as the message.
            objOleDBCommand = New OleDbCommand("Select DepartmentId From Departments Where (DepartmentFName=  " & _
                                               "? or DepartmentSName=  " & _
                                               "?" & _
                                               ") and DepartmentId <> " & _
                                               objDepartment.DepartmentId & " and RecordStatus=1 ")
            objOleDBCommand.Parameters.AddWithValue("?", Trim(objDepartment.DepartmentFullName))
            objOleDBCommand.Parameters.AddWithValue("?", Trim(objDepartment.DepartmentShortName))
            objOleDBDataReader = MyExecuteReader(objOleDBCommand)
            If objOleDBDataReader.Read Then
                Return "Department Name or Short Name already exists."
            End If
        Catch ex As Exception
            Return ex.Message
        Finally
            UnloadDB(False)
        End Try
        Return ""
    End Function
#End Region
End Class
End Namespace
