<%@ Page Language="VB" AutoEventWireup="false" ValidateRequest="false" EnableEventValidation="false" Inherits="Manage_DeviceList"
    CodeBehind="../DeviceList.aspx.vb" %>

<%@ Register TagPrefix="obout" Namespace="Obout.Grid" Assembly="obout_Grid_NET" %>
<%@ Register Assembly="obout_Combobox_NET" Namespace="OboutInc.Combobox" TagPrefix="obout" %>
<%@ Register Assembly="obout_Flyout2_NET" Namespace="OboutInc.Flyout2" TagPrefix="obout" %>
<%@ Register Assembly="obout_EasyMenu_Pro" Namespace="OboutInc.EasyMenu_Pro" TagPrefix="obout" %>
<%@ Register Assembly="obout_Window_NET" Namespace="OboutInc.Window" TagPrefix="obout" %>
<%@ Register Src="~/header.ascx" TagPrefix="webUC" TagName="header" %>
<!doctype html>
<html>
<head id="Head1" runat="server">
    <script type="text/javascript" src="../Scripts/GACode.js"></script>

    <title>Device List</title>
    <link href="../Styles/style.css" rel="stylesheet" type="text/css" />
    <link href="../Scripts/jalert/jquery.alerts.css" rel="stylesheet" type="text/css" />
    <link href="../Scripts/Jquery/css/jquery-ui-1.8.4.custom.css" rel="stylesheet" type="text/css" />
    <!--[if lte IE 6]>
		<script type="text/javascript">
			$(function(){$('.login').bgIframe();});
		</script>
    <![endif]-->
    <script type="text/javascript">
        function closeFly() {
            var oFly = document.getElementById(obFlyMenu.id);
            oFly.Close(oFly);
        }

        function openFly(Flyid, flytile) {
            var oFly = document.getElementById(Flyid);
            obPos = oFly.getBoundingClientRect();
            oFly.Open(obPos.left, obPos.top + 61);
        }
        function highlight(div, original, hover, clickel) {  // only affects visuals, not links
            if (div != clickel && div != clickel.parentNode) {
                div.style.backgroundColor = hover;
                div.style.cursor = 'hand';
            }
        }
        function highlight2(div, original, hover, clickel) {  // only affects visuals, not links
            if (div != clickel && div != clickel.parentNode) {
                div.style.backgroundColor = original;
                div.style.cursor = 'hand';
            }
        }
        function OpenUploadDevice() {
            ShowWindow('Wnd_UploadDeviceDetails');
        }
        function OpenDeviceWindow() {
            ShowWindow('Wnd_DeviceDetails');
        }
        function OpenChangeDeviceDetailsWindow() {
            ShowWindow('Wnd_ChangeDeviceDetails');
        }
        function changeDetails(val) {
            document.getElementById("<%=lbl_ChangeName.clientId %>").innerHtml = val;
            document.getElementById("<%=lbl_ChangeName.clientId %>").innerText = val;
            document.getElementById("<%=hdn_DeviceComm.clientId %>").value = val;

        }

        function ddlAutoRefresh_client_SelectedIndexChanged(sender, item) {
            var value = item.get_value();
            if (value != null) {
                if (value != "") {
                    var millisec = document.getElementById("<%=ddlAutoRefresh.clientID%>").value;
                    setTimeout("location.reload(true);", millisec);
                }
            }
        }

    </script>

    <style type="text/css">
        .stockmenu a
        {
            display: block;
            cursor: pointer;
            /* Added for aesthetic purposes */
            padding: 12px 0 0 0px;
            height: 20px;
            border-bottom: 1px solid #blue;
            background-color: Transparent;
            text-decoration: none;
            color: #FFF;
            width: 200px;
            border-bottom: none;
        }
        .gridBtn
        {
            border: #ccccc solid 1px;
            display: inline !important;
            width: 70px;
            padding: 5px;
            color: #fff;
            background-color: #501425 !important;
            border: solid 1px #501425;
            height: 26px;
            overflow: hidden;
        }
        .gridText a
        {
            text-align: center;
            vertical-align: middle;
            cursor: pointer;
            padding: 5px 10px 0 10px;
            height: 11px;
            color: #Fff;
            display: block;
            width: 37px;
            text-decoration: none;
            font-weight: bold;
            display: table-cell;
            vertical-align: middle;
            text-align: center;
        }
    </style>
</head>
<body class="Allpages_body">
    <form id="form1" runat="server">
    <div class="page">
        <div>
            <webUC:header ID="MyHeader" runat="server" />
        </div>
        <div class="content clearfix">
            <div class="right-panel">
                <!-- right panel -->
                <div class="main_container" style="float: left;">
                    <br />
                    <div class="rightdiv_header_container_withmenu">
                        <div class="rightdiv_header">
                            <p>
                                <img src="./../images/main/Deviceicon.png" alt=""
                                    class="manage_manageuserheader" title="Device List" /></p>
                            <h2>
                                Device List</h2>
                            <div style="margin-top: 20px">
                                <table>
                                    <tr>
                                        <td style="width: 200px">
                                            <asp:DropDownList ID="drp_FilterLocation" runat="server" AutoPostBack="true">
                                            </asp:DropDownList>
                                        </td>
                                        <td style="width: 100px">
                                        </td>
                                        <td style="width: 600px">
                                            <asp:DropDownList ID="ddlAutoRefresh" runat="server" ToolTip="Auto Refresh">
                                                <asp:ListItem Text="Refresh Off" Value=""></asp:ListItem>
                                                <asp:ListItem Text="Refresh 1 Minute" Value="60000"></asp:ListItem>
                                                <asp:ListItem Text="Refresh 5 Minute" Value="300000"></asp:ListItem>
                                                <asp:ListItem Text="Refresh 10 Minute" Value="600000"></asp:ListItem>
                                                <asp:ListItem Text="Refresh 15 Minute" Value="900000"></asp:ListItem>
                                            </asp:DropDownList>
                                        </td>
                                        <td style="width: 100px">
                                            &nbsp; No of records in page
                                        </td>
                                        <td style="width: 200px">
                                            <asp:TextBox ID="txtPageSize" Text="25" Width="210px" runat="server"></asp:TextBox>
                                        </td>
                                    </tr>
                                </table>
                            </div>
                        </div>
                        <!-- Menu -->
                        <div id="container" style="float: left;">
                            <!-- MY MENU -->
                            <div style="margin-top: 5px;">
                                <asp:Button runat="server" Text="Upload Users In Device"
                                    OnClick="btn_UploadUsersToDevice_onserverclick" />
                            </div>
                            <obout:EasyMenu ID="EasyMenu1" runat="server" Skin="Midnightblue2">
                                <obout:MenuItem Text="  OPERATION" Width="300px" IconURL=" ">
                                    <TemplateSettings TemplateId="midnightTemplate" MainItemExpandedTemplateId="midnightTemplateExpandedRoot" />
                                    <obout:MenuItem Text="Ip Address" Width="215px" Height="20px" IconTop="-100">
                                        <TemplateSettings TemplateId="midnightTemplate" MainItemExpandedTemplateId="midnightTemplateExpandedItems" />
                                    </obout:MenuItem>
                                    <obout:MenuItem Text="SubnetMask" Width="215px" Height="20px" IconTop="-500">
                                        <TemplateSettings TemplateId="midnightTemplate" MainItemExpandedTemplateId="midnightTemplateExpandedItems" />
                                    </obout:MenuItem>
                                    <obout:MenuItem Text="Card Key" Width="215px" Height="20px" IconTop="-950">
                                        <TemplateSettings TemplateId="midnightTemplate" MainItemExpandedTemplateId="midnightTemplateExpandedItems" />
                                    </obout:MenuItem>
                                    <obout:MenuItem Text="GateWay" Width="215px" Height="20px">
                                        <TemplateSettings TemplateId="midnightTemplate" MainItemExpandedTemplateId="midnightTemplateExpandedItems" />
                                    </obout:MenuItem>
                                    <obout:MenuItem Text="WebServerIP" Width="215px" Height="20px" IconTop="-50">
                                        <TemplateSettings TemplateId="midnightTemplate" MainItemExpandedTemplateId="midnightTemplateExpandedItems" />
                                    </obout:MenuItem>
                                    <obout:MenuItem Text="WebServerPort" Width="215px" Height="20px" IconTop="-1350">
                                        <TemplateSettings TemplateId="midnightTemplate" MainItemExpandedTemplateId="midnightTemplateExpandedItems" />
                                    </obout:MenuItem>
                                    <obout:MenuItem ID="btn_ChangeIpAddress" Width="220px">
                                        <Template>
                                            <div style="padding: 0 0 0 0; width: 200px">
                                                <a onclick="changeDetails('Ip Address');openFly('Flyout1','Ip Address');" class="gridText">Change</a>
                                            </div>
                                        </Template>
                                        <TemplateSettings TemplateId="midnightTemplate" MainItemExpandedTemplateId="midnightTemplateExpandedItems" />
                                    </obout:MenuItem>
                                </obout:MenuItem>
                                <obout:MenuSeparator ID="menuSeparator1" />
                                <obout:MenuItem Text="  ADMINISTRATIVE" Width="300px" IconURL=" ">
                                    <TemplateSettings TemplateId="midnightTemplate" MainItemExpandedTemplateId="midnightTemplateExpandedRoot" />
                                    <obout:MenuItem ID="menuItem5" Width="215px" Height="20px" IconTop="-300">
                                        <Template>
                                            <a id="btn_ResetOpStamp" runat="server" onserverclick="btn_ResetOpStamp_onserverclick">Reset OpStamp</a>
                                        </Template>
                                        <TemplateSettings TemplateId="midnightTemplate" MainItemExpandedTemplateId="midnightTemplateExpandedItems" />
                                    </obout:MenuItem>
                                    <obout:MenuItem ID="menuItem4" Width="215px" Height="20px" IconTop="-1050">
                                        <Template>
                                            <a id="btn_ClearLogsFromDevice" runat="server" onserverclick="btn_ClearLogsFromDevice_onserverclick">Clear Logs</a>
                                        </Template>
                                        <TemplateSettings TemplateId="midnightTemplate" MainItemExpandedTemplateId="midnightTemplateExpandedItems" />
                                    </obout:MenuItem>
                                    <obout:MenuItem Text="Device Out of Office" Width="215px" Height="20px">
                                        <TemplateSettings TemplateId="midnightTemplate" MainItemExpandedTemplateId="midnightTemplateExpandedItems" />
                                    </obout:MenuItem>
                                    <obout:MenuItem ID="menuItem6" Width="215px" Height="20px" IconTop="-1150">
                                        <Template>
                                            <a id="A1" runat="server" onserverclick="btn_ClearAdminPrivilege_onserverclick">Clear Admin Privilege</a>
                                        </Template>
                                        <TemplateSettings TemplateId="midnightTemplate" MainItemExpandedTemplateId="midnightTemplateExpandedItems" />
                                    </obout:MenuItem>
                                    <obout:MenuItem ID="menuItem3" Width="215px" Height="20px" IconTop="-1250">
                                        <Template>
                                            <a id="btn_ResetTransactionStamp" runat="server" onserverclick="btn_ResetTransactionStamp_onserverclick">Reset Transaction Stamp</a>
                                        </Template>
                                        <TemplateSettings TemplateId="midnightTemplate" MainItemExpandedTemplateId="midnightTemplateExpandedItems" />
                                    </obout:MenuItem>
                                    <obout:MenuItem ID="menuItem8" Width="215px" Height="20px" IconTop="-1500">
                                        <Template>
                                            <a id="btn_RestartDevice" runat="server" onserverclick="btn_RestartDevice_onserverclick">Restart Device</a>
                                        </Template>
                                        <TemplateSettings TemplateId="midnightTemplate" MainItemExpandedTemplateId="midnightTemplateExpandedItems" />
                                    </obout:MenuItem>
                                </obout:MenuItem>
                                <obout:MenuSeparator ID="menuSeparator2" />
                                <obout:MenuItem Text=" DownloadLogs" Width="300" IconURL=" ">
                                    <TemplateSettings TemplateId="midnightTemplate" MainItemExpandedTemplateId="midnightTemplateExpandedRoot" />
                                </obout:MenuItem>
                            </obout:EasyMenu>
                        </div>
                        <!-- MY MENU END -->
                        <!-- Menu End -->
                    </div>

                    <div class="rightdiv_bottom_container_withmenu">
                        <div class="grid">
                            <obout:Grid ID="grid_Devices" CallbackMode="true" Serialize="true" FolderStyle="Scripts/styles/styles/premiere_blue"
                                AllowAddingRecords="true" AllowFiltering="true" AllowGrouping="false" AllowPaging="true"
                                AllowPageSizeSelection="true" AllowRecordSelection="true" runat="server" LoadingTemplateId="loadingTemplate"
                                OnInsertCommand="InsertRecord" OnDeleteCommand="DeleteRecord" OnRebind="RebindGrid"
                                AutoGenerateColumns="false" PageSize="15" AllowSorting="true"
                                AllowColumnResizing="true" AllowMultiRecordSelection="true" OnAddCommandExecute="AddDeviceCommand"
                                Width="100%">
                                <Templates>
                                    <obout:GridTemplate runat="server" ID="tplEditBtn">
                                        <Template>
                                            <div class="gridBtn">
                                                EDIT</div>
                                        </Template>
                                    </obout:GridTemplate>
                                    <obout:GridTemplate runat="server" ID="tplAddBtn">
                                        <Template>
                                            <div class="gridBtn">
                                                Add Command</div>
                                        </Template>
                                    </obout:GridTemplate>
                                    <obout:GridTemplate ID="tplViewUsersInDeviceBtn" runat="server">
                                        <Template>
                                            <div class="gridBtn">
                                                View Users</div>
                                        </Template>
                                    </obout:GridTemplate>
                                    <obout:GridTemplate ID="LastPing_Template" runat="server">
                                        <Template>
                                            <%# IIf(Container.Value <> DateTime.MinValue.ToString(), Container.Value, Container.Value)%>
                                        </Template>
                                    </obout:GridTemplate>
                                    <obout:GridTemplate ID="DeviceStatus_Template" runat="server">
                                        <Template>
                                            <div style="width: 5px; margin-top: 5px; margin-left: 2px; height: 5px; background-color: <%#IIF( Container.Value="Connected","GREEN",IIF( Container.Value  <>"Connected","Red",""))%>;">
                                            </div>
                                        </Template>
                                    </obout:GridTemplate>
                                </Templates>
                                <Columns>
                                    <obout:Column ID="Column2" DataField="" HeaderText="" Width="25">
                                        <TemplateSettings TemplateId="tplAddBtn" />
                                    </obout:Column>
                                    <obout:Column ID="Column1" DataField="DeviceFName" HeaderText="Device FullName" Width="130">
                                    </obout:Column>
                                    <obout:Column ID="Column3" DataField="DeviceSName" HeaderText="Device Short Name"
                                        Width="130">
                                    </obout:Column>
                                    <obout:Column ID="Column7" DataField="SerialNumber" HeaderText="Serial Number" Width="100">
                                    </obout:Column>
                                    <obout:Column ID="Column8" DataField="DeviceComm" HeaderText="Device Key" Width="80">
                                    </obout:Column>
                                    <obout:Column ID="Column4" DataField="IpAddress" HeaderText="Ip Address" Width="120">
                                    </obout:Column>
                                    <obout:Column ID="Column5" DataField="DeviceType" HeaderText="Device Function" Width="120">
                                    </obout:Column>
                                    <obout:Column ID="Column10" DataField="DeviceDirection" HeaderText="Device Direction"
                                        Width="120">
                                    </obout:Column>
                                    <obout:Column ID="Column11" DataField="DeviceLocation" HeaderText="Device Location"
                                        Width="120">
                                    </obout:Column>
                                    <obout:Column ID="Column9" DataField="DeviceStatus" HeaderText="Device Status" TemplateId="DeviceStatus_Template"
                                        Width="100">
                                    </obout:Column>
                                    <obout:Column ID="Column13" DataField="LastPing" HeaderText="Last Ping" TemplateId="LastPing_Template"
                                        Wrap="true" DataFormatString="{0:G}" Width="120">
                                    </obout:Column>
                                    <obout:Column ID="Column15" DataField="" HeaderText="" TemplateId="tplViewUsersInDeviceBtn"
                                        Wrap="true" Align="center" Width="100">
                                    </obout:Column>
                                    <obout:Column ID="Column14" DataField="" HeaderText="" AllowEdit="false" TemplateId="tplEditBtn"
                                        Align="center" Width="40">
                                    </obout:Column>
                                    <obout:Column ID="Column6" DataField="" HeaderText="" TemplateId="DeleteLink" Align="center"
                                        Width="30" AllowEdit="False" AllowDelete="true">
                                        <TemplateSettings TemplateId="DeleteConfirm" />
                                    </obout:Column>
                                    <obout:Column ID="Column12" DataField="Error" HeaderText="Error" Width="200">
                                    </obout:Column>
                                </Columns>
                            </obout:Grid>
                        </div>
                    </div>
                </div>
                <!-- right panel end -->
            </div>
        </div>
        <!-- Device Details -->
        <div id="Wnd_DeviceDetails" style="display: none">
            <table>
                <tr>
                    <td>Device Full Name</td>
                    <td><asp:TextBox ID="txt_DeviceFName" runat="server" CssClass="textbox" Width="150"></asp:TextBox></td>
                </tr>
                <tr>
                    <td>Device Short Name</td>
                    <td><asp:TextBox ID="txt_DeviceShortName" runat="server" CssClass="textbox" Width="150"></asp:TextBox></td>
                </tr>
                <tr>
                    <td>Serial Number</td>
                    <td><asp:TextBox ID="txt_SerialNo" runat="server" CssClass="textbox" Width="150"></asp:TextBox></td>
                </tr>
                <tr>
                    <td>Connection Type</td>
                    <td>
                        <select id="drp_ConnectionType" runat="server">
                            <option>Tcp/IP</option>
                            <option>Serial</option>
                        </select>
                    </td>
                </tr>
                <tr>
                    <td>Ip Address</td>
                    <td><asp:TextBox ID="txt_IpAddress" runat="server" CssClass="textbox" Width="150"></asp:TextBox></td>
                </tr>
                <tr>
                    <td>Location</td>
                    <td><obout:Combobox ID="drp_Location" runat="server" Width="150"></obout:Combobox></td>
                </tr>
                <tr>
                    <td>Time Zone</td>
                    <td><asp:TextBox ID="txt_TimeZone" runat="server" CssClass="textbox" Width="150"></asp:TextBox></td>
                </tr>
                <tr>
                    <td>Time Out</td>
                    <td><asp:TextBox ID="txt_TimeOut" runat="server" CssClass="textbox" Width="150"></asp:TextBox></td>
                </tr>
                <tr>
                    <td>Device Direction</td>
                    <td>
                        <select id="drp_DeviceDiretion" runat="server">
                            <option>In Device</option>
                            <option>Out Device</option>
                            <option>Alternate In/Out Device</option>
                            <option>System Direction(In/Out) Device</option>
                        </select>
                    </td>
                </tr>
                <tr>
                    <td>Device Function</td>
                    <td>
                        <asp:RadioButtonList ID="rbtn_DeviceType" runat="server" RepeatDirection="Horizontal">
                            <asp:ListItem Text="Time Attendance" Value="Time Attendance"></asp:ListItem>
                            <asp:ListItem Text="Access Control" Value="Access Control"></asp:ListItem>
                        </asp:RadioButtonList>
                    </td>
                </tr>
            </table>
            <input type="button" value="Save" onclick="SaveDevice()" />
            <input type="button" value="Close" onclick="CloseWindow('Wnd_DeviceDetails')" />
            <asp:Label ID="Lbl_InvalidError" runat="server" ForeColor="red"></asp:Label>
            <asp:HiddenField runat="server" ID="Hdn_DeviceId" Value="0" />
            <asp:HiddenField runat="server" ID="Hdn_SerialNumber" />
        </div>
        <!-- Device Details End -->
        <!-- Change Details -->
        <obout:Flyout runat="server" ID="Flyout1" Position="RightTop" MaxHeight="80" MaxWidth="200"
            ExpandEffect="FadeIn" CollapseEffect="FadeOut" ExpandDuration="800" ExpandOnMouseOver="false"
            MarginTop="-50" MarginLeft="-35" CollapseDuration="400">
            <div style="text-align: center">
                <asp:Label ID="lbl_ChangeName" runat="server"></asp:Label></div>
            <div style="text-align: center">
                <asp:TextBox ID="txt_ChangeIpAddress" runat="server" CssClass="textbox" Width="150"></asp:TextBox>
                <asp:HiddenField runat="server" ID="hdn_DeviceComm" />
            </div>
            <div style="text-align: center; padding-top: 2px">
                <asp:Button ID="btn_SaveChange" runat="server" CssClass="Login_button" />
            </div>
            <div style="text-align: center">
                <asp:Label ID="lbl_Error" runat="server" Text="Label" Visible="False" ForeColor="red"></asp:Label></div>
        </obout:Flyout>
        <!-- Change Details End -->
        <!-- Change Device Details -->
        <obout:Window ID="Wnd_ChangeDeviceDetails" runat="server" Width="500" Height="400"
            Status="" Left="0" Top="0" IsModal="true" ClientEvents-OnClientClose="ResetImageAddUserDet"
            StyleFolder="../scripts/obout/Window/wdstyles/dhtmlwindow/Aqua">
            <ClientEvents OnClientClose="BindGrid" />
        </obout:Window>
        <!-- Change Device Details End -->
    </div>
    <div class="footer">
        This site is best viewed in IE8; all rights reserved to
        Northwind Devices Inc.
    </div>
    </form>
</body>
</html>
