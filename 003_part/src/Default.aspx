<%@ Page Language="VB" AutoEventWireup="false" Inherits="_Default" CodeBehind="Default.aspx.vb" %>

<!doctype html>
<html>
<head>
    <title>Log In</title>
    <link href="Styles/style.css" rel="stylesheet" type="text/css" />
</head>
<body>
    <form id="form1" runat="server">
    <table class="login">
        <tr>
            <td>Login Name</td>
            <td><asp:TextBox ID="txt_Login" runat="server" MaxLength="50"></asp:TextBox></td>
        </tr>
        <tr>
            <td>Password</td>
            <td><asp:TextBox ID="txt_Password" runat="server" TextMode="Password" MaxLength="50"></asp:TextBox></td>
        </tr>
        <tr>
            <td></td>
            <td><asp:Button ID="btn_Login" runat="server" Text="Log In" /></td>
        </tr>
    </table>
    <asp:Label ID="lbl_Error" runat="server" CssClass="error"></asp:Label>
    </form>
</body>
</html>
