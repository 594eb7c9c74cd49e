<%@ Page Language="VB" AutoEventWireup="false" Inherits="Manage_DeviceUsers" CodeBehind="../DeviceUsers.aspx.vb" %>

<%@ Register TagPrefix="obout" Namespace="Obout.Grid" Assembly="obout_Grid_NET" %>
<%@ Register Assembly="obout_EasyMenu_Pro" Namespace="OboutInc.EasyMenu_Pro" TagPrefix="obout" %>
<%@ Register Assembly="obout_Window_NET" Namespace="OboutInc.Window" TagPrefix="obout" %>
<%@ Register Src="~/header.ascx" TagPrefix="webUC" TagName="header" %>
<!doctype html>
<html>
<head>
    <title>Device Users</title>
    <link href="../Styles/style.css" rel="stylesheet" type="text/css" />
</head>
<body class="Allpages_body">
    <form id="form1" runat="server">
    <webUC:header ID="MyHeader" runat="server" />
    <h2>Device Users</h2>
    <obout:EasyMenu ID="EasyMenu1" runat="server">
        <obout:MenuItem ID="menuItem1">
            <Template><a onclick="document.getElementById('wnd_DeleteMessageWindow').Open()">Delete Users From Device</a></Template>
        </obout:MenuItem>
        <obout:MenuSeparator ID="menuSeparator1" />
        <obout:MenuItem ID="menuItem4">
            <Template><a onclick="document.getElementById('wnd_ChangePrivilege').Open()">Change Privilege</a></Template>
        </obout:MenuItem>
        <obout:MenuSeparator ID="menuSeparator2" />
    </obout:EasyMenu>
    <asp:Label ID="lbl_Error" runat="server" ForeColor="red" EnableViewState="false"></asp:Label>
    <asp:Label ID="lbl_DelError" runat="server" ForeColor="red" EnableViewState="false"></asp:Label>
    <obout:Grid ID="Dg_Employees" runat="server" AutoGenerateColumns="false" AllowRecordSelection="true"
        AllowMultiRecordSelection="true" AllowPaging="true" PageSize="25">
        <Templates>
            <obout:GridTemplate runat="server" ID="CheckTemplate">
                <Template></Template>
            </obout:GridTemplate>
            <obout:GridTemplate runat="server" ID="CheckAllTemplate">
                <Template></Template>
            </obout:GridTemplate>
        </Templates>
        <Columns>
            <obout:Column ID="Column10" DataField="EmployeeId" HeaderText="Id" Visible="false"></obout:Column>
            <obout:Column ID="Column2" DataField="EmployeeCode" HeaderText="Employee Code"></obout:Column>
            <obout:Column ID="Column1" DataField="EmployeeName" HeaderText="Employee Name"></obout:Column>
            <obout:Column ID="Column11" DataField="EmployeeCodeInDevice" HeaderText="Code In Device"></obout:Column>
            <obout:Column ID="Column7" DataField="EmployeeRFIDNumber" HeaderText="Card Number"></obout:Column>
            <obout:Column ID="Column3" DataField="Location" HeaderText="Location"></obout:Column>
            <obout:Column ID="Column4" DataField="EmployementType" HeaderText="Employment Type"></obout:Column>
            <obout:Column ID="Column5" DataField="EmployeesStatus" HeaderText="Status"></obout:Column>
            <obout:Column ID="Column6" DataField="DeviceLocation" HeaderText="Device Location"></obout:Column>
        </Columns>
    </obout:Grid>
    <obout:Window ID="wnd_ChangePrivilege" runat="server" Title="Change Privilege" IsModal="true" Width="300">
        Privilege
        <select id="drp_Privilage" runat="server">
            <option value="0">User</option>
            <option value="14">Administrator</option>
        </select>
        <asp:Button ID="btn_Save" runat="server" Text="Save" />
        <input type="hidden" id="Hdn_Satus" runat="server" />
        <asp:HiddenField ID="Hdn_LoginUserIds" runat="server" />
    </obout:Window>
    <obout:Window ID="wnd_DeleteMessageWindow" runat="server" Title="Delete Users" IsModal="true" Width="300">
        Delete the selected users from the device?
        <asp:Button ID="btn_DelYes" runat="server" Text="Yes" />
        <input type="button" id="Btn_DeleteNo" runat="server" value="No" onclick="document.getElementById('wnd_DeleteMessageWindow').Close()" />
    </obout:Window>
    </form>
</body>
</html>
