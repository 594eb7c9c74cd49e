<%@ Page Language="VB" AutoEventWireup="false" Inherits="Admin_ChangePassword" CodeBehind="../ChangePassword.aspx.vb" %>

<%@ Register Assembly="obout_Window_NET" Namespace="OboutInc.Window" TagPrefix="obout" %>
<%@ Register Src="~/header.ascx" TagPrefix="webUC" TagName="header" %>
<!doctype html>
<html>
<head>
    <title>Change Password</title>
    <link href="../Styles/style.css" rel="stylesheet" type="text/css" />
</head>
<body>
    <form id="form1" runat="server">
    <webUC:header ID="MyHeader" runat="server" />
    <obout:Window ID="ChangePassword" runat="server" Title="Change Password" VisibleOnLoad="true">
        <table>
            <tr>
                <td>New Password</td>
                <td><asp:TextBox ID="txt_NewPassword" runat="server" TextMode="Password"></asp:TextBox></td>
            </tr>
            <tr>
                <td>Confirm Password</td>
                <td><asp:TextBox ID="txt_ConfirmPassword" runat="server" TextMode="Password"></asp:TextBox></td>
            </tr>
            <tr>
                <td></td>
                <td><asp:Button ID="Btn_Save" runat="server" Text="Save" /></td>
            </tr>
        </table>
        <asp:Label ID="Lbl_Error" runat="server" CssClass="error"></asp:Label>
    </obout:Window>
    </form>
</body>
</html>
