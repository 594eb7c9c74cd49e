<%@ Page Language="VB" AutoEventWireup="false" Inherits="Main" CodeBehind="Main.aspx.vb" %>

<%@ Register Assembly="obout_EasyMenu_Pro" Namespace="OboutInc.EasyMenu_Pro" TagPrefix="obout" %>
<%@ Register Assembly="obout_Window_NET" Namespace="OboutInc.Window" TagPrefix="obout" %>
<!doctype html>
<html>
<head id="Head1" runat="server">
    <title>Main</title>
    <link href="Styles/style.css" rel="stylesheet" type="text/css" />
</head>
<body>
    <form id="form1" runat="server">
    <obout:EasyMenu ID="EasymenuMain" runat="server">
        <obout:MenuSeparator ID="mainMenuSeparator1" />
        <obout:MenuItem ID="DeviceManagement">
            <Template>
                Device Management
                <obout:EasyMenu ID="Easymenu4" runat="server">
                    <obout:MenuItem ID="MenuItem17"><Template><a href="Manage/DeviceList.aspx" target="frm_Main">Devices</a></Template></obout:MenuItem>
                    <obout:MenuItem ID="MenuItem19"><Template><a href="Manage/UploadUsersToMultipleDevice.aspx" target="frm_Main">Upload Users To Devices</a></Template></obout:MenuItem>
                    <obout:MenuItem ID="MenuItem74"><Template><a href="Manage/Employees.aspx" target="frm_Main">Employees</a></Template></obout:MenuItem>
                    <obout:MenuItem ID="MenuItem75"><Template><a href="Manage/EmployeeDeviceLogs.aspx" target="frm_Main">Device Logs</a></Template></obout:MenuItem>
                    <obout:MenuItem ID="MenuItem2"><Template><a href="Manage/WorkCode.aspx" target="frm_Main">Work Codes</a></Template></obout:MenuItem>
                    <obout:MenuItem ID="MenuItem96"><Template><a href="Manage/DeviceGreeting.aspx" target="frm_Main">Device Greetings</a></Template></obout:MenuItem>
                </obout:EasyMenu>
            </Template>
        </obout:MenuItem>
        <obout:MenuSeparator ID="MenuSeparator27" />
        <obout:MenuItem ID="Admin_SystemUser">
            <Template><a href="Admin/Users2.aspx" target="frm_Main">System Users</a></Template>
        </obout:MenuItem>
        <obout:MenuSeparator ID="MenuSeparator4" />
        <obout:MenuItem ID="Utilities">
            <Template>
                Utilities
                <obout:EasyMenu ID="Easymenu5" runat="server">
                    <obout:MenuItem ID="MenuItem20"><Template><a href="Utilities/ImportEmployeesOtherDetails.aspx" target="frm_Main">Import Employees</a></Template></obout:MenuItem>
                    <obout:MenuItem ID="MenuItem22"><Template><a href="Utilities/ExportEmployeesDetails.aspx?1" target="frm_Main">Export Employees</a></Template></obout:MenuItem>
                    <obout:MenuItem ID="MenuItem77"><Template><a href="Utilities/ImportLogs.aspx" target="frm_Main">Import Logs</a></Template></obout:MenuItem>
                    <obout:MenuItem ID="MenuItem25"><Template><a href="Manage/DeviceErrorMessages.aspx" target="frm_Main">Device Error Messages</a></Template></obout:MenuItem>
                </obout:EasyMenu>
            </Template>
        </obout:MenuItem>
        <obout:MenuSeparator ID="MenuSeparator2" />
        <obout:MenuItem ID="MenuItem26">
            <Template><a href="AboutUs.aspx" target="frm_Main">About</a></Template>
        </obout:MenuItem>
        <obout:MenuSeparator ID="MenuSeparator6" />
        <obout:MenuItem ID="Admin_ChangePassword">
            <Template><a href="Admin/ChangePassword.aspx" target="frm_Main">Change Password</a></Template>
        </obout:MenuItem>
        <obout:MenuSeparator ID="MenuSeparator1" />
        <obout:MenuItem ID="LogOff1">
            <Template><a href="LogOut.aspx" target="_top">Log Off</a></Template>
        </obout:MenuItem>
        <obout:MenuSeparator ID="MenuSeparator3" />
    </obout:EasyMenu>
    <obout:EasyMenu ID="Easymenu9" runat="server">
    </obout:EasyMenu>
    <script type="text/javascript">
        // The session ends Session.Timeout minutes after the last page shown in the frame.
        var SessionTimer;
        function StartSessionTimer() {
            clearTimeout(SessionTimer);
            SessionTimer = setTimeout(function () { document.getElementById('<%=mySessionTimeOutWindow.ClientID%>').Open(); }, <%=Session.Timeout%> * 60000);
        }
        function SessionTimeOut() { window.location.href = 'LogOut.aspx'; }
    </script>
    <iframe name="frm_Main" id="frm_Main" src="Blank.aspx" class="main_frame" onload="StartSessionTimer()"></iframe>
    <obout:Window ID="mySessionTimeOutWindow" runat="server" Title="Session" IsModal="true" ClientEvents-OnClientClose="SessionTimeOut">
        <asp:Label ID="lblSession" runat="server" Text="Your session has expired. Please log in again."></asp:Label>
    </obout:Window>
    </form>
</body>
</html>
