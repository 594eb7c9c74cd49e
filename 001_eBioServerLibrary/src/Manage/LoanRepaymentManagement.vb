' Shared routines insert, update, delete and read rows of the LoanRepayments table, and run
' caller-filtered queries over the vw_LoanRepayment query text. Adding or updating first runs
' ValidateLoanRepayment, which checks only the amount, and stops on a non-empty message. LoanId,
' month, year, amount and the auto-deduct value are written into the SQL text after CInt or CDbl
' conversion, while Remarks is the only bound parameter. Errors come back as objError.Message, and
' each routine releases its connection in Finally with UnloadDB(False).
#Region "Imports"

Imports System.Data.OleDb
Imports eBioServerLibrary.Data.Master
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Utilities
#End Region


Namespace Manage

''' <summary>
''' All members are Shared; results come back through the ByRef objects and DataViews the caller
''' passes in.
''' </summary>
Public Class LoanRepaymentManagement
    Inherits DatabaseConnection

    ''' <summary>
    ''' Validates, inserts the repayment, then stores the new key into
    ''' objLoanRepayment.LoanRepaymentId so the caller's object carries it.
    ''' </summary>
    Public Shared Sub AddLoanRepayment(ByRef objLoanRepayment As LoanRepayment, ByRef objError As ErrorObj)
        ' **************************************************************************************
        ' Procedure Name     : addLoanRepayment 
        ' Description        : Adds a LoanRepayment Detail to the LoanRepayment table
        ' Parameters         : ObjLoanRepayment (objLoanRepayment Object)
        '		             : Error (Error Object)
        ' Return Type        : None
        ' ***************************************************************************************
        objError.Message = ValidateLoanRepayment(objLoanRepayment)

        ' A validation message ends the call before any connection is opened.
        If objError.Message <> "" Then
            Exit Sub
        End If

        Try
            DatabaseConnection.setupDB()
            Dim objCommand As OleDbCommand


            ' The numeric columns are concatenated into the statement. The single placeholder, for
            ' Remarks, receives an empty string when Remarks is Nothing.
            objCommand = New OleDbCommand("Insert into LoanRepayments(LoanId,RepaymentMonth,RepaymentYear,TotalAmount,IsAutoDeduct,Remarks) " & _
                "values(" & objLoanRepayment.LoanId & "," & CInt(objLoanRepayment.RepaymentMonth) & "," & CInt(objLoanRepayment.RepaymentYear) & "," & CDbl(objLoanRepayment.TotalAmount) & "," & CInt(objLoanRepayment.IsAutoDeduct) & ",?)")
            objCommand.Parameters.AddWithValue("?", If(objLoanRepayment.Remarks, ""))

            DatabaseConnection.MyExecuteNonQuery(objCommand)


            Dim myCommand As OleDbCommand
            ' The highest key among this loan's repayments is taken as the row just inserted.
            myCommand = New OleDbCommand("Select max(LoanRepaymentId) From LoanRepayments Where LoanId=?")
            myCommand.Parameters.AddWithValue("?", objLoanRepayment.LoanId)
            Dim dtrReader As OleDbDataReader

            dtrReader = DatabaseConnection.MyExecuteReader(myCommand)

            ' With no row returned, LoanRepaymentId keeps its incoming value.
            If dtrReader.Read Then
                objLoanRepayment.LoanRepaymentId = dtrReader.Item(0)
            End If
        Catch oExcep As Exception
            objError.Message = oExcep.Message
        Finally

            DatabaseConnection.UnloadDB(False)

        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every column, LoanId included, of the row keyed by LoanRepaymentId. A key that
    ''' matches nothing changes nothing and sets no error.
    ''' </summary>
    Public Shared Sub UpdateLoanRepayment(ByRef objLoanRepayment As LoanRepayment, ByRef objError As ErrorObj)
        ' **************************************************************************************
        ' Procedure Name     : updateLoanRepayment
        ' Description        : Updates a LoanRepayment Detail from the LoanRepayment table
        ' Parameters         : ObjLoanRepayment (objLoanRepayment Object)
        '		             : Error (Error Object)
        ' Return Type        : None 
        ' ***************************************************************************************
        objError.Message = ValidateLoanRepayment(objLoanRepayment)

        If objError.Message <> "" Then
            Exit Sub
        End If

        Try
            DatabaseConnection.setupDB()

            Dim objCommand As OleDbCommand
            objCommand = New OleDbCommand("Update LoanRepayments set LoanId=  " & objLoanRepayment.LoanId & ",RepaymentMonth=" & CInt(objLoanRepayment.RepaymentMonth) & ",RepaymentYear=" & CInt(objLoanRepayment.RepaymentYear) & ",TotalAmount=" & CDbl(objLoanRepayment.TotalAmount) & ",IsAutoDeduct=" & CInt(objLoanRepayment.IsAutoDeduct) & ",Remarks=? where LoanRepaymentId=" & objLoanRepayment.LoanRepaymentId)
            objCommand.Parameters.AddWithValue("?", If(objLoanRepayment.Remarks, ""))

            DatabaseConnection.MyExecuteNonQuery(objCommand)
        Catch oExcep As Exception
            objError.Message = oExcep.Message
        Finally

            DatabaseConnection.UnloadDB(False)

        End Try
    End Sub

    ''' <summary>
    ''' Removes the row outright with a DELETE, rather than setting a status flag.
    ''' </summary>
    Public Shared Sub DeleteLoanRepayment(ByRef LoanRepaymentId As Integer, ByRef objError As ErrorObj)
        ' **************************************************************************************
        ' Procedure Name     : deleteLoanRepayment
        ' Description        : Deletes the LoanRepayment Detail from the LoanRepayment table
        ' Parameters         : LoanRepaymentId (int)
        '		             : Error (Error Object)
        ' Return Type        : None
        ' ***************************************************************************************

        Try
            DatabaseConnection.setupDB()

            Dim objCommand As OleDbCommand

            objCommand = New OleDbCommand("Delete from LoanRepayments where LoanRepaymentId=" & LoanRepaymentId)

            DatabaseConnection.MyExecuteNonQuery(objCommand)
        Catch oExcep As Exception
            objError.Message = oExcep.Message
        Finally

            DatabaseConnection.UnloadDB(False)

        End Try
    End Sub

    ''' <summary>
    ''' Returns every repayment of the given loan, in database order, as the DefaultView of a
    ''' freshly filled DataSet. A loan with no repayments yields an empty view, not an error.
    ''' </summary>
    Public Shared Sub GetLoanRepaymentsByLoanId(ByVal LoanId As Integer, ByRef ObjDataview As DataView, ByRef objError As ErrorObj)
        ' **************************************************************************************
        ' Procedure Name     : GetLoanRepaymentsByLoanId
        ' Description        : Retrieves all the LoanRepayment Detail based on LoanId from the LoanRepayment table
        ' Parameters         : LoanId (integer)
        ' 						ObjDataview (DataView)
        '   	                 Error (Error Object)
        ' Return Type        : None
        ' ***************************************************************************************

        Try

            DatabaseConnection.setupDB()
            Dim myCommand As New OleDbCommand
            myCommand.CommandText = "select * from LoanRepayments where LoanId=" & LoanId

            Dim dstloanRepayment As DataSet

            dstloanRepayment = New DataSet
            DatabaseConnection.MyFill(myCommand, dstloanRepayment)

            ObjDataview = dstloanRepayment.Tables(0).DefaultView

        Catch oExcep As Exception

            objError.Message = oExcep.Message
        Finally
            DatabaseConnection.UnloadDB(False)

        End Try
    End Sub

    ''' <summary>
    ''' Reads the row matching ObjLoanRepayment.LoanRepaymentId into the same object. A missing key
    ''' leaves its fields unchanged and sets no error.
    ''' </summary>
    Public Shared Sub GetLoanRepaymentDetailsById(ByRef ObjLoanRepayment As LoanRepayment, ByRef objError As ErrorObj)
        ' **************************************************************************************
        ' Procedure Name     : GetLoanRepaymentDetailsById 
        ' Description        : Retrieves all the LoanRepayment Detail for a particular LoanRepaymentId from the LoanRepayment table
        ' Parameters         : ObjLoanRepaymentId (LoanRepayment Object)
        '		         : Error (Error Object)
        ' Return Type        : None
        ' ***************************************************************************************

        Try
            DatabaseConnection.setupDB()

            Dim myCommand As New OleDbCommand
            myCommand.CommandText = "select * from LoanRepayments where LoanRepaymentId= " & ObjLoanRepayment.LoanRepaymentId
            Dim dtrReader As OleDbDataReader
            dtrReader = DatabaseConnection.MyExecuteReader(myCommand)

            If dtrReader.Read Then
                ' The value goes through text before becoming an integer, so 12 becomes "12" and
                ' then 12.
                ObjLoanRepayment.LoanId = CInt(CStr(dtrReader.Item("LoanId")))
                ObjLoanRepayment.Remarks = CStr(dtrReader.Item("Remarks"))
                ObjLoanRepayment.TotalAmount = CDbl(dtrReader.Item("TotalAmount"))
                ' Fields are assigned in order, so if a later conversion throws, the earlier
                ' fields keep their new values while objError gets the message.
                ObjLoanRepayment.RepaymentMonth = dtrReader.Item("RepaymentMonth")
                ObjLoanRepayment.RepaymentYear = dtrReader.Item("RepaymentYear")
                ObjLoanRepayment.IsAutoDeduct = dtrReader.Item("IsAutoDeduct")
            End If

        Catch oExcep As Exception
            objError.Message = oExcep.Message
        Finally
            DatabaseConnection.UnloadDB(False)
        End Try

    End Sub

    ''' <summary>
    ''' Only TotalAmount is checked: first for emptiness, then with ValidateNumeric. An empty string
    ''' result means the repayment may be saved.
    ''' </summary>
    Public Shared Function ValidateLoanRepayment(ByVal objLoanRepayment As LoanRepayment) As String
        ' **************************************************************************************
        ' Procedure Name     : ValidateLoanRepayment
        ' Description        : Validates the LoanRepayment
        ' Parameters         : ObjLoanRepayment (objLoanRepayment Object)
        ' Return Type        : String (Error string)
        ' ***************************************************************************************
        '-- Null LoanRepayment Amount field
        If objLoanRepayment.TotalAmount = "" Then
            ValidateLoanRepayment = "Please enter LoanRepayment Amount."
            Exit Function
        End If

        '-- Validate numeric Amount
        If Not CommonFunctions.ValidateNumeric(objLoanRepayment.TotalAmount) Then
            ValidateLoanRepayment = "LoanRepayment Amount should be Numeric only."
            Exit Function
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Wraps the vw_LoanRepayment text as a derived table aliased a and appends FilterExpression
    ''' after WHERE as raw SQL. For example, "LoanId=5" gives select * From ( view ) a where
    ''' LoanId=5. An empty expression leaves a bare WHERE, which the database rejects and which then
    ''' shows up in objError.
    ''' </summary>
    Public Shared Sub GetLoanRepaymentsWithFilterExpression(ByRef ObjDataview As DataView, ByVal FilterExpression As String, ByRef objError As ErrorObj)
        ' **************************************************************************************
        ' Procedure Name     : GetLoanRepaymentsWithFilterExpression 
        ' Description        : Retrieves all the LoanRepayment suiting the FilterExpression from the LoanRepayment table
        ' Parameters         : Error (Error Object)
        ' 	 					ObjDataview (DataView)
        ' 						FilterExpression (String)
        ' Return Type        : None
        ' ***************************************************************************************

        Try
            DatabaseConnection.setupDB()

            Dim myCommand As New OleDbCommand
            ' The filter may name only columns the view produces, since it is applied to the
            ' aliased derived table.
            myCommand.CommandText = "select *  From ( " & vw_LoanRepayment & " )  a where " & FilterExpression

            Dim dstloanRepayment As DataSet

            dstloanRepayment = New DataSet
            DatabaseConnection.MyFill(myCommand, dstloanRepayment)

            ' The view is the first table of the filled DataSet and stays usable after the
            ' connection is released.
            ObjDataview = dstloanRepayment.Tables(0).DefaultView
        Catch oExcep As Exception
            objError.Message = oExcep.Message
        Finally

            DatabaseConnection.UnloadDB(False)

        End Try
    End Sub

End Class

End Namespace
