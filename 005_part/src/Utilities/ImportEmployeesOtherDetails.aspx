<%@ Page Language="VB" AutoEventWireup="false" Inherits="Utilities_ImportEmployeesOtherDetails" CodeBehind="../ImportEmployeesOtherDetails.aspx.vb" %>

<%@ Register Assembly="obout_Window_NET" Namespace="OboutInc.Window" TagPrefix="obout" %>
<%@ Register Assembly="obout_Flyout2_NET" Namespace="OboutInc.Flyout2" TagPrefix="obout" %>
<%@ Register Src="~/header.ascx" TagPrefix="webUC" TagName="header" %>
<!doctype html>
<html>
<head id="Head1" runat="server">
    <title>Import Employees</title>
    <link href="../Styles/style.css" rel="stylesheet" type="text/css" />
    <script type="text/javascript">
        function closeFly() {
            obFlyMenu.Close();
        }
    </script>
</head>
<body>
    <form id="form1" runat="server">
    <webUC:header ID="MyHeader" runat="server" />
    <obout:Window ID="wnd_AddUpdate" runat="server" VisibleOnLoad="true">
        <table>
            <tr>
                <td>File (CSV)</td>
                <td><asp:FileUpload ID="fleup_Employee" runat="server" />
                    <asp:LinkButton ID="lnk_FileFormat" runat="server" Text="File Format"></asp:LinkButton></td>
            </tr>
            <tr>
                <td></td>
                <td><asp:Button ID="btn_OK" runat="server" Text="OK" />
                    <asp:LinkButton ID="lnk_DisplayError" runat="server" Text="Display Error" Enabled="false"
                        OnClientClick="document.getElementById('Flyout1').Open(100, 60); return false;"></asp:LinkButton></td>
            </tr>
        </table>
        <asp:Label ID="lbl_Error" runat="server" CssClass="error"></asp:Label>
    </obout:Window>
    <obout:Flyout runat="server" ID="Flyout1">
        <asp:TextBox ID="lbl_DisplayError" runat="server" TextMode="MultiLine" ReadOnly="true" Rows="10" Columns="70"></asp:TextBox>
        <div><input type="button" value="Close" onclick="closeFly()" /></div>
    </obout:Flyout>
    </form>
</body>
</html>
