<%@ Page Language="VB" AutoEventWireup="false" Inherits="Manage_WorkCode" CodeBehind="../WorkCode.aspx.vb" %>

<%@ Register TagPrefix="obout" Namespace="Obout.Grid" Assembly="obout_Grid_NET" %>
<%@ Register Assembly="obout_Flyout2_NET" Namespace="OboutInc.Flyout2" TagPrefix="obout" %>
<%@ Register Src="~/header.ascx" TagPrefix="webUC" TagName="header" %>
<!doctype html>
<html>
<head id="Head1" runat="server">
    <title>Work Codes</title>
    <link href="../Styles/style.css" rel="stylesheet" type="text/css" />
    <script type="text/javascript">
        function field(id) { return document.getElementById(id); }
        function closeFly() { obFlyMenu.Close(); }
        // Add New and Edit: the work code in the form of Flyout1; Save posts it back to InsertRecord,
        // which adds when Hdn_WorkCodeId is empty and updates otherwise.
        function onGridTemplateClick(grid, templateId, record, rowIndex) {
            if (templateId != 'Add' && templateId != 'tplEditBtn') return;
            field('<%=Hdn_WorkCodeId.ClientID%>').value = templateId == 'Add' ? '' : record.WorkCode;
            field('<%=drp_WorkCode.ClientID%>').value = templateId == 'Add' ? '0' : record.WorkCode;
            field('<%=txt_WorkCodeName.ClientID%>').value = templateId == 'Add' ? '' : record.WorkCodeName;
            field('<%=txt_Description.ClientID%>').value = templateId == 'Add' ? '' : record.Description;
            field('<%=Flyout1.ClientID%>').Open(100, 60);
        }
        // Delete: DeleteRecord reads the code from Hdn_WorkCodeId.
        function onGridBeforeDelete(grid, record, rowIndex) {
            field('<%=Hdn_WorkCodeId.ClientID%>').value = record.WorkCode;
        }
    </script>
</head>
<body>
    <form id="form1" runat="server">
    <webUC:header ID="MyHeader" runat="server" />
    <h2>Work Codes</h2>
    <obout:Grid ID="Dg_WorkCode" runat="server" AutoGenerateColumns="false" AllowAddingRecords="true"
        AllowRecordSelection="false" AllowPaging="true" PageSize="25" Width="600"
        OnInsertCommand="InsertRecord" OnDeleteCommand="DeleteRecord" OnRebind="RebindGrid">
        <Templates>
            <obout:GridTemplate runat="server" ID="tplEditBtn">
                <Template><a href="javascript:void(0)">Edit</a></Template>
            </obout:GridTemplate>
            <obout:GridTemplate runat="server" ID="tplAddBtn">
                <Template><a href="javascript:void(0)">Add New</a></Template>
            </obout:GridTemplate>
        </Templates>
        <Columns>
            <obout:Column ID="Column2" DataField="WorkCode" HeaderText="Work Code"></obout:Column>
            <obout:Column ID="Column1" DataField="WorkCodeName" HeaderText="Name"></obout:Column>
            <obout:Column ID="Column7" DataField="Description" HeaderText="Description" Wrap="true"></obout:Column>
            <obout:Column DataField="" HeaderText="" TemplateId="tplEditBtn" Align="center"></obout:Column>
            <obout:Column DataField="" HeaderText="" AllowDelete="true" Align="center"></obout:Column>
        </Columns>
    </obout:Grid>
    <obout:Flyout runat="server" ID="Flyout1">
        <table>
            <tr>
                <td>Work Code</td>
                <td><asp:DropDownList ID="drp_WorkCode" runat="server"></asp:DropDownList></td>
            </tr>
            <tr>
                <td>Name</td>
                <td><asp:TextBox ID="txt_WorkCodeName" runat="server"></asp:TextBox></td>
            </tr>
            <tr>
                <td>Description</td>
                <td><asp:TextBox ID="txt_Description" runat="server" TextMode="MultiLine"></asp:TextBox></td>
            </tr>
            <tr>
                <td></td>
                <td>
                    <input type="button" value="Save" onclick="document.getElementById('<%=Dg_WorkCode.ClientID%>').insertRecord({})" />
                    <input type="button" value="Cancel" onclick="closeFly()" />
                </td>
            </tr>
        </table>
        <asp:Label ID="Lbl_InvalidError" runat="server" CssClass="error"></asp:Label>
        <asp:HiddenField ID="Hdn_WorkCodeId" runat="server" />
    </obout:Flyout>
    </form>
</body>
</html>
