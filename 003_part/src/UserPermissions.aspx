<%@ Page Language="VB" AutoEventWireup="false" Inherits="UserPermissions" CodeBehind="UserPermissions.aspx.vb" %>

<%@ Register Assembly="obout_Window_NET" Namespace="OboutInc.Window" TagPrefix="obout" %>
<!doctype html>
<html>
<head>
    <title>User Permissions</title>
</head>
<body>
    <form id="form1" runat="server">
    <obout:Window ID="UserPermissionsWindow" runat="server" Title="User Permissions" VisibleOnLoad="true">
        <asp:Label ID="lblPermission" runat="server" Text="You do not have permission to open this page."></asp:Label>
    </obout:Window>
    </form>
</body>
</html>
