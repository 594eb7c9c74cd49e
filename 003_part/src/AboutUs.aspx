<%@ Page Language="VB" AutoEventWireup="false" Inherits="AboutUs" CodeBehind="AboutUs.aspx.vb" %>

<%@ Register Assembly="obout_Window_NET" Namespace="OboutInc.Window" TagPrefix="obout" %>
<!doctype html>
<html>
<head id="Head1" runat="server">
    <title>About</title>
</head>
<body>
    <form id="form1" runat="server">
    <obout:Window ID="AboutUsDialog" runat="server" Title="About">
        <table>
            <tr>
                <td>Version</td>
                <td><asp:Label ID="lbl_SoftwareVersion" runat="server"></asp:Label></td>
            </tr>
            <tr>
                <td>Activation Code</td>
                <td><asp:TextBox ID="lbl_ActivationCode" runat="server" ReadOnly="true"></asp:TextBox></td>
            </tr>
            <tr>
                <td>License Key</td>
                <td><asp:TextBox ID="txt_LicenceKey" runat="server"></asp:TextBox>
                    <input type="button" id="lnk_EditLicense" runat="server" value="Update" onserverclick="lnk_EditLicense_onServerClick" /></td>
            </tr>
            <tr>
                <td>Licensed</td>
                <td><asp:Label ID="lbl_Noofemployee" runat="server"></asp:Label> <asp:Label ID="lbl_NoofDevice" runat="server"></asp:Label></td>
            </tr>
        </table>
        <asp:Label ID="lbl_Message" runat="server" CssClass="error"></asp:Label>
    </obout:Window>
    </form>
</body>
</html>
