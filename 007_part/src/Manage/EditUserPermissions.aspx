<%@ Page Language="VB" AutoEventWireup="false" Inherits="Manage_EditUserPermissions" CodeBehind="../EditUserPermissions.aspx.vb" %>

<!doctype html>
<html>
<head>
    <title>Edit User Permissions</title>
    <link href="../Styles/style.css" rel="stylesheet" type="text/css" />
    <script type="text/javascript" src="../Scripts/md5.js"></script>
    <script type="text/javascript">
        var rnumb = '<%= Session("rnumb") %>';
        function PermissionBoxes() {
            return document.getElementById('<%= div_Edittree.ClientID %>').getElementsByTagName('input');
        }
        function CheckAllPermissions(on) {
            var boxes = PermissionBoxes();
            for (var i = 0; i < boxes.length; i++) boxes[i].checked = on;
        }
        function SelectPermissions() {
            var ids = ',' + document.getElementById('<%= Hdn_EditPermissionsId.ClientID %>').value + ',', boxes = PermissionBoxes();
            for (var i = 0; i < boxes.length; i++) boxes[i].checked = boxes[i].name != '' && ids.indexOf(',' + boxes[i].name + ',') >= 0;
        }
        function SaveUser() {
            var ids = [], boxes = PermissionBoxes(), password = document.getElementById('<%= txt_EditPassword.ClientID %>');
            for (var i = 0; i < boxes.length; i++) if (boxes[i].checked && /^\d+$/.test(boxes[i].name)) ids.push(boxes[i].name);
            document.getElementById('<%= Hdn_EditPermissionsId.ClientID %>').value = ids.join(',');
            if (password.value != '') password.value = rnumb + md5(password.value);
            return true;
        }
    </script>
</head>
<body>
    <form id="form1" runat="server">
    <table>
        <tr>
            <td>Login Name</td>
            <td><asp:TextBox ID="txt_EditLogin" runat="server" MaxLength="50"></asp:TextBox></td>
        </tr>
        <tr>
            <td>Password</td>
            <td><asp:TextBox ID="txt_EditPassword" runat="server" TextMode="Password"></asp:TextBox></td>
        </tr>
        <tr>
            <td>Role Name</td>
            <td><asp:TextBox ID="txt_EditRoleName" runat="server" MaxLength="50"></asp:TextBox></td>
        </tr>
        <tr>
            <td>Is Admin</td>
            <td><asp:CheckBox ID="chkEditIsAdmin" runat="server" /></td>
        </tr>
        <tr>
            <td>Permissions</td>
            <td>
                <asp:HyperLink ID="lnk_EditPermissionsSelectAll" runat="server" NavigateUrl="javascript:CheckAllPermissions(true)">Select All</asp:HyperLink>
                <asp:HyperLink ID="lnk_EditPermissionsDeSelectAll" runat="server" NavigateUrl="javascript:CheckAllPermissions(false)">DeSelect All</asp:HyperLink>
                <div id="div_Edittree" runat="server"><asp:Literal ID="EditTreeview" runat="server"></asp:Literal></div>
                <select id="lst_EditPermissions" runat="server" multiple="true" style="display: none"></select>
            </td>
        </tr>
        <tr>
            <td></td>
            <td><asp:Button ID="btnSave" runat="server" Text="Save" OnClientClick="return SaveUser();" /></td>
        </tr>
    </table>
    <asp:Label ID="Label1" runat="server" CssClass="error"></asp:Label>
    <asp:HiddenField ID="Hdn_EditUserId" runat="server" />
    <asp:HiddenField ID="Hdn_EditLoginUserId" runat="server" />
    <asp:HiddenField ID="Hdn_EditPermissionsId" runat="server" />
    <asp:HiddenField ID="Hdn_EditCompaniesId" runat="server" />
    </form>
</body>
</html>
