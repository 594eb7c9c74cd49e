<%@ Page Language="VB" AutoEventWireup="false" Inherits="Utilities_ImportLogs" CodeBehind="../ImportLogs.aspx.vb" %>

<%@ Register Assembly="obout_Flyout2_NET" Namespace="OboutInc.Flyout2" TagPrefix="obout" %>
<%@ Register Assembly="obout_Window_NET" Namespace="OboutInc.Window" TagPrefix="obout" %>
<%@ Register Src="~/header.ascx" TagPrefix="webUC" TagName="header" %>
<!doctype html>
<html>
<head id="Head1" runat="server">
    <title>Import Logs</title>
    <link href="../Styles/style.css" rel="stylesheet" type="text/css" />
</head>
<body>
    <form id="form1" runat="server">
    <webUC:header ID="MyHeader" runat="server" />
    <h2>Import Logs</h2>
    <table>
        <tr>
            <td>Device</td>
            <td><asp:DropDownList ID="drp_DeviceName" runat="server"></asp:DropDownList></td>
        </tr>
        <tr>
            <td>Log File</td>
            <td><asp:FileUpload ID="fleup_Employee" runat="server" />
                <a href="javascript:void(0)" onclick="document.getElementById('<%=Flyout1.ClientID%>').Open(this.getBoundingClientRect().right, this.getBoundingClientRect().top)">Format</a></td>
        </tr>
        <tr>
            <td></td>
            <td><asp:Button ID="btn_OK" runat="server" Text="Import" />
                <asp:LinkButton ID="lnk_DisplayError" runat="server" Enabled="false"
                    OnClientClick="document.getElementById('wnd_AddUpdate').Open(); return false;">Display Error</asp:LinkButton></td>
        </tr>
    </table>
    <asp:Label ID="lbl_Error" runat="server" CssClass="error"></asp:Label>
    <obout:Window ID="wnd_AddUpdate" runat="server" Title="Errors" Width="500" Height="300" IsModal="true">
        <asp:TextBox ID="lbl_DisplayError" runat="server" TextMode="MultiLine" ReadOnly="true" Width="480" Height="240"></asp:TextBox>
    </obout:Window>
    <obout:Flyout runat="server" ID="Flyout1">
        One punch a line, fields separated by tabs: code in device, date and time (yyyy-MM-dd HH:mm:ss),
        direction (0 in, otherwise out), verify mode, (not used), work code.
        <a href="javascript:void(0)" onclick="document.getElementById('<%=Flyout1.ClientID%>').Close()">Close</a>
    </obout:Flyout>
    </form>
</body>
</html>
