' Stand-in for the Obout grid control (assembly obout_Grid_NET), written from how this project's pages
' and markup use it. Grid: after DataBind it draws its Columns and the rows of its DataSource (DataView,
' DataTable or DataSet), a page at a time (AllowPaging, PageSize), with a check box per row
' (AllowRecordSelection, AllowMultiRecordSelection). It keeps its rows in ViewState, so on a post-back
' SelectedRecords (one Hashtable of the row's fields per ticked row) works without a new DataBind.
' Commands posted by its client script (obout_Grid.js, which documents the client API) raise
' InsertCommand, DeleteCommand, AddCommandExecute and Rebind; RowDataBound is raised for each data row
' as it is bound. The other markup attributes (CallbackMode, Serialize, FolderStyle, AllowFiltering,
' AllowGrouping, AllowSorting, AllowColumnResizing, AllowPageSizeSelection, LoadingTemplateId,
' AutoGenerateColumns) are accepted and have no effect here.

Namespace Obout.Grid

    <ParseChildren(True), PersistChildren(False)>
    Public Class Grid
        Inherits WebControl
        Implements IPostBackDataHandler, IPostBackEventHandler

        Public Event InsertCommand As GridRecordEventHandler
        Public Event DeleteCommand As GridRecordEventHandler
        Public Event AddCommandExecute As GridRecordEventHandler
        Public Event Rebind As EventHandler
        Public Event RowDataBound As GridRowEventHandler

        Public Property CallbackMode As Boolean
        Public Property Serialize As Boolean
        Public Property FolderStyle As String = ""
        Public Property AllowAddingRecords As Boolean = False
        Public Property AllowFiltering As Boolean
        Public Property AllowGrouping As Boolean
        Public Property AllowSorting As Boolean
        Public Property AllowColumnResizing As Boolean
        Public Property AllowPageSizeSelection As Boolean
        Public Property AllowPaging As Boolean = True
        Public Property AllowRecordSelection As Boolean = True
        Public Property AllowMultiRecordSelection As Boolean = True
        Public Property LoadingTemplateId As String = ""
        Public Property AutoGenerateColumns As Boolean

        Private mColumns As New ColumnCollection
        Private mTemplates As New GridTemplateCollection
        Private mDataSource As Object
        Private mSelected As New List(Of Integer)
        Private mSelectedRecords As ArrayList
        Private mMessage As String = ""
        Private mCellControls As New Hashtable

        <PersistenceMode(PersistenceMode.InnerProperty)>
        Public ReadOnly Property Columns() As ColumnCollection
            Get
                Return mColumns
            End Get
        End Property

        <PersistenceMode(PersistenceMode.InnerProperty)>
        Public ReadOnly Property Templates() As GridTemplateCollection
            Get
                Return mTemplates
            End Get
        End Property

        Public Property DataSource() As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal Value As Object)
                mDataSource = Value
            End Set
        End Property

        Public Property PageSize() As Integer
            Get
                If ViewState("PageSize") Is Nothing Then Return 10
                Return ViewState("PageSize")
            End Get
            Set(ByVal Value As Integer)
                ViewState("PageSize") = Value
            End Set
        End Property

        Public Property CurrentPageIndex() As Integer
            Get
                If ViewState("PageIndex") Is Nothing Then Return 0
                Return ViewState("PageIndex")
            End Get
            Set(ByVal Value As Integer)
                ViewState("PageIndex") = Value
            End Set
        End Property

        ''' <summary>One Hashtable (field name -> value as String) per ticked row; Nothing when none.</summary>
        Public ReadOnly Property SelectedRecords() As ArrayList
            Get
                Return mSelectedRecords
            End Get
        End Property

        Private ReadOnly Property Fields() As String()
            Get
                If ViewState("Fields") Is Nothing Then Return New String() {}
                Return ViewState("Fields")
            End Get
        End Property

        Private ReadOnly Property Rows() As ArrayList
            Get
                If ViewState("Rows") Is Nothing Then Return New ArrayList
                Return ViewState("Rows")
            End Get
        End Property

        Private ReadOnly Property CellTexts() As ArrayList
            Get
                If ViewState("Cells") Is Nothing Then Return New ArrayList
                Return ViewState("Cells")
            End Get
        End Property

        Private Function RecordOf(ByVal RowIndex As Integer) As Hashtable
            Dim Record As New Hashtable
            Dim Values As String() = Rows(RowIndex)
            For i As Integer = 0 To Fields.Length - 1
                Record(Fields(i)) = Values(i)
            Next
            Return Record
        End Function

        Public Overrides Sub DataBind()
            OnDataBinding(EventArgs.Empty)
            Dim View As DataView = Nothing
            If TypeOf mDataSource Is DataView Then
                View = mDataSource
            ElseIf TypeOf mDataSource Is DataTable Then
                View = CType(mDataSource, DataTable).DefaultView
            ElseIf TypeOf mDataSource Is DataSet AndAlso CType(mDataSource, DataSet).Tables.Count > 0 Then
                View = CType(mDataSource, DataSet).Tables(0).DefaultView
            End If

            ' The keys of the ticked rows, to tick the same rows again in the new data.
            Dim SelectedKeys As New List(Of String)
            For Each i As Integer In mSelected
                SelectedKeys.Add(String.Join(vbTab, CType(Rows(i), String())))
            Next
            mSelected.Clear()

            Dim NewFields As New List(Of String)
            Dim NewRows As New ArrayList
            Dim NewCells As New ArrayList
            If View IsNot Nothing AndAlso View.Table IsNot Nothing Then
                For Each DataCol As DataColumn In View.Table.Columns
                    NewFields.Add(DataCol.ColumnName)
                Next
                For Each RowView As DataRowView In View
                    Dim Values(NewFields.Count - 1) As String
                    For i As Integer = 0 To NewFields.Count - 1
                        Values(i) = RowView(i).ToString()
                    Next
                    Dim Row As New GridRow
                    For Each Col As Column In mColumns
                        Dim Cell As New GridCell
                        If Col.DataField <> "" AndAlso View.Table.Columns.Contains(Col.DataField) AndAlso Not IsDBNull(RowView(Col.DataField)) Then
                            If Col.DataFormatString <> "" Then
                                Cell.Text = String.Format(Col.DataFormatString, RowView(Col.DataField))
                            Else
                                Cell.Text = RowView(Col.DataField).ToString()
                            End If
                        End If
                        Row.Cells.Add(Cell)
                    Next
                    RaiseEvent RowDataBound(Me, New GridRowEventArgs(Row))
                    Dim Texts(Row.Cells.Count - 1) As String
                    For i As Integer = 0 To Row.Cells.Count - 1
                        Texts(i) = Row.Cells(i).Text
                    Next
                    If SelectedKeys.Contains(String.Join(vbTab, Values)) Then mSelected.Add(NewRows.Count)
                    NewRows.Add(Values)
                    NewCells.Add(Texts)
                Next
            End If
            ViewState("Fields") = NewFields.ToArray()
            ViewState("Rows") = NewRows
            ViewState("Cells") = NewCells
            If CurrentPageIndex * PageSize >= NewRows.Count Then CurrentPageIndex = 0
        End Sub

        Public Function LoadPostData(ByVal postDataKey As String, ByVal postCollection As Specialized.NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            mSelected.Clear()
            mSelectedRecords = Nothing
            Dim Posted As String = postCollection(postDataKey)
            If Posted Is Nothing Then Return False
            For Each Item As String In Posted.Split(","c)
                Dim i As Integer
                If Integer.TryParse(Item, i) AndAlso i >= 0 AndAlso i < Rows.Count AndAlso Not mSelected.Contains(i) Then mSelected.Add(i)
            Next
            If mSelected.Count > 0 Then
                mSelectedRecords = New ArrayList
                For Each i As Integer In mSelected
                    mSelectedRecords.Add(RecordOf(i))
                Next
            End If
            Return False
        End Function

        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
        End Sub

        Public Sub RaisePostBackEvent(ByVal eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            Dim Pos As Integer = eventArgument.IndexOf(":"c)
            If Pos < 0 Then Exit Sub
            Dim Command As String = eventArgument.Substring(0, Pos)
            Dim Data As String = eventArgument.Substring(Pos + 1)
            Dim e As GridRecordEventArgs = Nothing
            Select Case Command
                Case "page"
                    CurrentPageIndex = CInt(Data)
                    Exit Sub
                Case "insert"
                    e = New GridRecordEventArgs(ParseRecord(Data))
                    RaiseEvent InsertCommand(Me, e)
                Case "delete"
                    e = New GridRecordEventArgs(ParseRecord(Data))
                    RaiseEvent DeleteCommand(Me, e)
                Case "add"
                    e = New GridRecordEventArgs(ParseRecord(Data))
                    RaiseEvent AddCommandExecute(Me, e)
                Case "rebind"
                Case Else
                    Exit Sub
            End Select
            If e IsNot Nothing AndAlso e.Record("Error") IsNot Nothing Then mMessage = e.Record("Error").ToString()
            RaiseEvent Rebind(Me, EventArgs.Empty)
        End Sub

        Private Shared Function ParseRecord(ByVal Data As String) As Hashtable
            Dim Record As New Hashtable
            Dim Values As Specialized.NameValueCollection = HttpUtility.ParseQueryString(Data)
            For Each Key As String In Values.AllKeys
                If Key IsNot Nothing Then Record(Key) = Values(Key)
            Next
            Return Record
        End Function

        Private Function FindTemplate(ByVal Id As String) As GridTemplate
            For Each Template As GridTemplate In mTemplates
                If Template.ID = Id Then Return Template
            Next
            Return Nothing
        End Function

        Private Function PageRange(ByRef First As Integer, ByRef Last As Integer) As Integer
            Dim Size As Integer = If(AllowPaging AndAlso PageSize > 0, PageSize, Integer.MaxValue)
            First = Math.Min(CLng(CurrentPageIndex) * Size, Rows.Count)
            Last = Math.Min(CLng(First) + Size, Rows.Count) - 1
            Return Size
        End Function

        ' Cells drawn by a GridTemplate are built here, after the post-back events, as child controls.
        Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
            MyBase.OnPreRender(e)
            Page.ClientScript.GetPostBackEventReference(Me, "")
            Page.ClientScript.RegisterClientScriptBlock(GetType(Grid), "obout_Grid", "<script type=""text/javascript"">" & ScriptText() & "</script>")
            Controls.Clear()
            mCellControls.Clear()
            Dim First, Last As Integer
            PageRange(First, Last)
            For RowIndex As Integer = First To Last
                Dim Values As String() = Rows(RowIndex)
                For ColIndex As Integer = 0 To mColumns.Count - 1
                    Dim Template As GridTemplate = FindTemplate(mColumns(ColIndex).CellTemplateId)
                    If Template Is Nothing OrElse Template.Template Is Nothing Then Continue For
                    Dim FieldIndex As Integer = Array.IndexOf(Fields, mColumns(ColIndex).DataField)
                    Dim Container As New GridTemplateContainer(If(FieldIndex >= 0, Values(FieldIndex), ""))
                    Container.EnableViewState = False
                    Template.Template.InstantiateIn(Container)
                    Controls.Add(Container)
                    Container.DataBind()
                    mCellControls(RowIndex & "," & ColIndex) = Container
                Next
            Next
        End Sub

        Private Shared mScriptText As String

        Private Shared Function ScriptText() As String
            If mScriptText Is Nothing Then
                Using Reader As New IO.StreamReader(GetType(Grid).Assembly.GetManifestResourceStream("obout_Grid.js"))
                    mScriptText = Reader.ReadToEnd()
                End Using
            End If
            Return mScriptText
        End Function

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            Dim Id As String = ClientID
            Dim First, Last As Integer
            Dim Size As Integer = PageRange(First, Last)
            Dim Selected As New List(Of String)
            For Each i As Integer In mSelected
                Selected.Add(i.ToString())
            Next

            writer.Write("<div id=""" & Id & """ class=""ob_grid""" & If(Width.IsEmpty, "", " style=""width:" & Width.ToString() & """") & ">")
            writer.Write("<input type=""hidden"" id=""" & Id & "_sel"" name=""" & UniqueID & """ value=""" & String.Join(",", Selected) & """ />")
            If mMessage <> "" Then writer.Write("<div class=""ob_gMsg"" style=""color:red;padding:3px"">" & HttpUtility.HtmlEncode(mMessage) & "</div>")
            If AllowAddingRecords Then writer.Write("<div class=""ob_gAdd""><a href=""javascript:void(0)"" onclick=""ObGrid.tplClick('" & Id & "','Add',-1)"">Add New</a></div>")

            writer.Write("<table class=""ob_gTable"" style=""width:100%;border-collapse:collapse"" border=""1"" cellpadding=""3""><tr class=""ob_gHeader"">")
            If AllowRecordSelection Then
                writer.Write("<th style=""width:20px"">")
                If AllowMultiRecordSelection Then writer.Write("<input type=""checkbox"" onclick=""ObGrid.checkAll('" & Id & "',this.checked)"" />")
                writer.Write("</th>")
            End If
            For Each Col As Column In mColumns
                If Col.Visible Then writer.Write("<th" & CellStyle(Col) & ">" & HttpUtility.HtmlEncode(Col.HeaderText) & "</th>")
            Next
            writer.Write("</tr>")

            Dim ClientRows As New List(Of String)
            For RowIndex As Integer = First To Last
                Dim Values As String() = Rows(RowIndex)
                Dim Texts As String() = CellTexts(RowIndex)
                writer.Write("<tr class=""ob_gRow"" data-index=""" & RowIndex & """>")
                If AllowRecordSelection Then
                    writer.Write("<td><input type=""checkbox"" data-index=""" & RowIndex & """ onclick=""document.getElementById('" & Id & "').selectRecord(" & RowIndex & ",this.checked)""" & If(mSelected.Contains(RowIndex), " checked=""checked""", "") & " /></td>")
                End If
                For ColIndex As Integer = 0 To mColumns.Count - 1
                    Dim Col As Column = mColumns(ColIndex)
                    If Not Col.Visible Then Continue For
                    Dim Container As Control = mCellControls(RowIndex & "," & ColIndex)
                    If Container IsNot Nothing Then
                        writer.Write("<td" & CellStyle(Col) & " onclick=""ObGrid.tplClick('" & Id & "','" & HttpUtility.JavaScriptStringEncode(Col.CellTemplateId) & "'," & RowIndex & ")"">")
                        Container.RenderControl(writer)
                    ElseIf Col.AllowDelete Then
                        writer.Write("<td" & CellStyle(Col) & "><a href=""javascript:void(0)"" onclick=""ObGrid.del('" & Id & "'," & RowIndex & ")"">Delete</a>")
                    Else
                        writer.Write("<td" & CellStyle(Col) & ">" & HttpUtility.HtmlEncode(Texts(ColIndex)))
                    End If
                    writer.Write("</td>")
                Next
                writer.Write("</tr>")
                Dim Quoted As New List(Of String)
                For Each Value As String In Values
                    Quoted.Add(HttpUtility.JavaScriptStringEncode(Value, True))
                Next
                ClientRows.Add("""" & RowIndex & """:[" & String.Join(",", Quoted) & "]")
            Next
            writer.Write("</table>")

            If AllowPaging AndAlso Rows.Count > Size Then
                writer.Write("<div class=""ob_gPager"">Page ")
                For p As Integer = 0 To (Rows.Count - 1) \ Size
                    If p = CurrentPageIndex Then
                        writer.Write("<b>" & (p + 1) & "</b> ")
                    Else
                        writer.Write("<a href=""javascript:void(0)"" onclick=""document.getElementById('" & Id & "').goToPage(" & p & ")"">" & (p + 1) & "</a> ")
                    End If
                Next
                writer.Write(" (" & Rows.Count & " records)</div>")
            End If
            writer.Write("</div>")

            Dim QuotedFields As New List(Of String)
            For Each Field As String In Fields
                QuotedFields.Add(HttpUtility.JavaScriptStringEncode(Field, True))
            Next
            writer.Write("<script type=""text/javascript"">ObGrid.init('" & Id & "','" & UniqueID & "'," & If(AllowMultiRecordSelection, "true", "false") & ",[" & String.Join(",", QuotedFields) & "],{" & String.Join(",", ClientRows) & "});")
            If mMessage <> "" Then writer.Write("setTimeout(function(){alert(" & HttpUtility.JavaScriptStringEncode(mMessage, True) & ");},0);")
            writer.Write("</script>")
        End Sub

        Private Shared Function CellStyle(ByVal Col As Column) As String
            Dim Style As String = ""
            If Col.Width <> "" Then Style &= "width:" & Col.Width & If(IsNumeric(Col.Width), "px", "") & ";"
            If Col.Align <> "" Then Style &= "text-align:" & Col.Align & ";"
            If Not Col.Wrap Then Style &= "white-space:nowrap;"
            If Style = "" Then Return ""
            Return " style=""" & Style & """"
        End Function

    End Class

End Namespace
