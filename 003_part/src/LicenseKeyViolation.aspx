<%@ Page Language="VB" AutoEventWireup="false" Inherits="LicenseKeyViolation" CodeBehind="LicenseKeyViolation.aspx.vb" %>

<%@ Register Assembly="obout_Window_NET" Namespace="OboutInc.Window" TagPrefix="obout" %>
<!doctype html>
<html>
<head>
    <title>License</title>
</head>
<body>
    <form id="form1" runat="server">
    <obout:Window ID="UserPermissionsWindow" runat="server" Title="License" VisibleOnLoad="true">
        <asp:Label ID="lblPermission" runat="server" Text="The evaluation period has expired or the licensed number of employees or devices is exceeded."></asp:Label>
        <a href="AboutUs.aspx">Enter a license key</a>
    </obout:Window>
    </form>
</body>
</html>
