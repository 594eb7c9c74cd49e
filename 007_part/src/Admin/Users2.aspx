<%@ Page Language="VB" AutoEventWireup="false" Inherits="Admin_Users2" CodeBehind="../Users2.aspx.vb" %>

<%@ Register TagPrefix="obout" Namespace="Obout.Grid" Assembly="obout_Grid_NET" %>
<%@ Register Assembly="obout_Flyout2_NET" Namespace="OboutInc.Flyout2" TagPrefix="obout" %>
<%@ Register Src="~/header.ascx" TagPrefix="webUC" TagName="header" %>
<!doctype html>
<html>
<head>
    <title>System Users</title>
    <link href="../Styles/style.css" rel="stylesheet" type="text/css" />
    <script type="text/javascript" src="../Scripts/md5.js"></script>
    <script type="text/javascript">
        var rnumb = '<%= Session("rnumb") %>';
        function PermissionBoxes() {
            return document.getElementById('<%= div_tree.ClientID %>').getElementsByTagName('input');
        }
        function CheckAllPermissions(on) {
            var boxes = PermissionBoxes();
            for (var i = 0; i < boxes.length; i++) boxes[i].checked = on;
        }
        function SelectPermissions() {
            var ids = ',' + document.getElementById('<%= Hdn_PermissionsId.ClientID %>').value + ',', boxes = PermissionBoxes();
            for (var i = 0; i < boxes.length; i++) boxes[i].checked = boxes[i].name != '' && ids.indexOf(',' + boxes[i].name + ',') >= 0;
        }
        function onGridTemplateClick(grid, templateId, record, rowIndex) {
            if (templateId != 'Add' && templateId != 'tplEditBtn') return;
            document.getElementById('<%= Hdn_UserId.ClientID %>').value = record.UserId || '0';
            document.getElementById('<%= txt_Login.ClientID %>').value = record.LoginName || '';
            document.getElementById('<%= txt_Password.ClientID %>').value = '';
            document.getElementById('<%= txt_RoleName.ClientID %>').value = record.RoleName || '';
            document.getElementById('<%= chkIsAdmin.ClientID %>').checked = record.IsAdmin == '-1';
            document.getElementById('<%= Hdn_PermissionsId.ClientID %>').value = record.PermissionsIds || '';
            SelectPermissions();
            document.getElementById('<%= Flyout1.ClientID %>').Open(40, 40);
        }
        function CloseUser() {
            document.getElementById('<%= Flyout1.ClientID %>').Close();
        }
        function onGridBeforeDelete(grid, record, rowIndex) {
            document.getElementById('<%= Hdn_UserId.ClientID %>').value = record.UserId;
        }
        function SaveUser() {
            var ids = [], boxes = PermissionBoxes(), password = document.getElementById('<%= txt_Password.ClientID %>');
            for (var i = 0; i < boxes.length; i++) if (boxes[i].checked && /^\d+$/.test(boxes[i].name)) ids.push(boxes[i].name);
            document.getElementById('<%= Hdn_PermissionsId.ClientID %>').value = ids.join(',');
            if (password.value != '') password.value = rnumb + md5(password.value);
            grid_SystemUsers.insertRecord({});
        }
    </script>
</head>
<body>
    <form id="form1" runat="server">
    <webUC:header ID="MyHeader" runat="server" />
    <obout:Grid ID="grid_SystemUsers" runat="server" AllowAddingRecords="true" AllowRecordSelection="false"
        AllowPaging="true" PageSize="15" AutoGenerateColumns="false" OnInsertCommand="InsertRecord"
        OnDeleteCommand="DeleteRecord" OnRebind="RebindGrid" Width="100%">
        <Templates>
            <obout:GridTemplate runat="server" ID="tplEditBtn">
                <Template><a href="javascript:void(0)">Edit</a></Template>
            </obout:GridTemplate>
            <obout:GridTemplate runat="server" ID="tplDeleteBtn">
                <Template><a href="javascript:void(0)">Delete</a></Template>
            </obout:GridTemplate>
            <obout:GridTemplate runat="server" ID="tplAddBtn">
                <Template><a href="javascript:void(0)">Add New</a></Template>
            </obout:GridTemplate>
        </Templates>
        <Columns>
            <obout:Column ID="Column0" DataField="UserId" HeaderText="UserId" Visible="false" />
            <obout:Column ID="Column1" DataField="LoginName" HeaderText="Login Name" Width="200" />
            <obout:Column ID="Column2" DataField="RoleName" HeaderText="Role Name" Width="200" />
            <obout:Column ID="Column3" DataField="IsAdmin" HeaderText="IsAdmin" Visible="false" />
            <obout:Column ID="Column4" DataField="PermissionsIds" HeaderText="PermissionsIds" Visible="false" />
            <obout:Column ID="Column6" DataField="" HeaderText="Edit" TemplateId="tplEditBtn" Align="center" Width="60" />
            <obout:Column ID="Column7" DataField="" HeaderText="Delete" AllowDelete="true" Align="center" Width="60" />
        </Columns>
    </obout:Grid>
    <obout:Flyout ID="Flyout1" runat="server">
        <table>
            <tr>
                <td>Login Name</td>
                <td><asp:TextBox ID="txt_Login" runat="server" MaxLength="50"></asp:TextBox></td>
            </tr>
            <tr>
                <td>Password</td>
                <td><asp:TextBox ID="txt_Password" runat="server" TextMode="Password"></asp:TextBox></td>
            </tr>
            <tr>
                <td>Role Name</td>
                <td><asp:TextBox ID="txt_RoleName" runat="server" MaxLength="50"></asp:TextBox></td>
            </tr>
            <tr>
                <td>Is Admin</td>
                <td><asp:CheckBox ID="chkIsAdmin" runat="server" /></td>
            </tr>
            <tr>
                <td>Permissions</td>
                <td>
                    <asp:HyperLink ID="lnk_PermissionsSelectAll" runat="server" NavigateUrl="javascript:CheckAllPermissions(true)">Select All</asp:HyperLink>
                    <asp:HyperLink ID="lnk_PermissionsDeSelectAll" runat="server" NavigateUrl="javascript:CheckAllPermissions(false)">DeSelect All</asp:HyperLink>
                    <div id="div_tree" runat="server"><asp:Literal ID="TreeView" runat="server"></asp:Literal></div>
                    <select id="lst_Permissions" runat="server" multiple="true" style="display: none"></select>
                </td>
            </tr>
            <tr>
                <td></td>
                <td>
                    <input type="button" value="Save" onclick="SaveUser()" />
                    <input type="button" value="Cancel" onclick="CloseUser()" />
                </td>
            </tr>
        </table>
        <asp:Label ID="Lbl_InvalidError" runat="server" CssClass="error"></asp:Label>
    </obout:Flyout>
    <asp:HiddenField ID="Hdn_UserId" runat="server" Value="0" />
    <asp:HiddenField ID="Hdn_LoginUserId" runat="server" />
    <asp:HiddenField ID="Hdn_PermissionsId" runat="server" />
    <asp:HiddenField ID="Hdn_CompaniesId" runat="server" />
    </form>
</body>
</html>
