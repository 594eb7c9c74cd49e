<%@ Page Language="VB" AutoEventWireup="false" Inherits="Manage_UploadUsersToMultipleDevice" CodeBehind="../UploadUsersToMultipleDevice.aspx.vb" %>

<%@ Register TagPrefix="obout" Namespace="Obout.Grid" Assembly="obout_Grid_NET" %>
<%@ Register Src="~/header.ascx" TagPrefix="webUC" TagName="header" %>
<!doctype html>
<html>
<head>
    <title>Upload Users To Devices</title>
    <link href="../Styles/style.css" rel="stylesheet" type="text/css" />
</head>
<body class="Allpages_body">
    <form id="form1" runat="server">
    <webUC:header ID="MyHeader" runat="server" />
    <h2>Upload Users To Devices</h2>
    <table>
        <tr>
            <td id="Td1" runat="server" style="vertical-align: top">
                <asp:CheckBox ID="Chk_ListEmpWithBioDetails" runat="server" Text="List only employees with biometric details" AutoPostBack="true" />
                <obout:Grid ID="Dg_Employees" runat="server" AutoGenerateColumns="false" AllowRecordSelection="true"
                    AllowMultiRecordSelection="true" AllowPaging="true" PageSize="25">
                    <Templates>
                        <obout:GridTemplate runat="server" ID="CheckTemplate">
                            <Template></Template>
                        </obout:GridTemplate>
                        <obout:GridTemplate runat="server" ID="CheckAllTemplate">
                            <Template></Template>
                        </obout:GridTemplate>
                        <obout:GridTemplate runat="server" ID="DevicePassword_Template">
                            <Template><%# New String("*"c, Container.Value.Length) %></Template>
                        </obout:GridTemplate>
                    </Templates>
                    <Columns>
                        <obout:Column ID="Column10" DataField="EmployeeId" HeaderText="Id" Visible="false"></obout:Column>
                        <obout:Column ID="Column2" DataField="EmployeeCode" HeaderText="Employee Code"></obout:Column>
                        <obout:Column ID="Column11" DataField="EmployeeCodeInDevice" HeaderText="Code In Device"></obout:Column>
                        <obout:Column ID="Column1" DataField="EmployeeName" HeaderText="Employee Name"></obout:Column>
                        <obout:Column ID="Column7" DataField="EmployeeRFIDNumber" HeaderText="Card Number"></obout:Column>
                        <obout:Column ID="Column3" DataField="DevicePassword" HeaderText="Password" TemplateId="DevicePassword_Template"></obout:Column>
                        <obout:Column ID="Column4" DataField="EmployeeDeviceGroup" HeaderText="Group"></obout:Column>
                        <obout:Column ID="Column5" DataField="CompanySName" HeaderText="Company"></obout:Column>
                        <obout:Column ID="Column6" DataField="DepartmentSName" HeaderText="Department"></obout:Column>
                        <obout:Column ID="Column8" DataField="CompanyId" HeaderText="CompanyId" Visible="false"></obout:Column>
                        <obout:Column ID="Column9" DataField="StringCode" HeaderText="StringCode" Visible="false"></obout:Column>
                        <obout:Column ID="Column12" DataField="NumericCode" HeaderText="NumericCode" Visible="false"></obout:Column>
                    </Columns>
                </obout:Grid>
            </td>
            <td style="vertical-align: top">
                <asp:DropDownList ID="drp_FilterLocation" runat="server" AutoPostBack="true"></asp:DropDownList>
                <obout:Grid ID="grid_Devices" runat="server" AutoGenerateColumns="false" AllowRecordSelection="true"
                    AllowMultiRecordSelection="true" AllowPaging="true" PageSize="25" OnRebind="RebindGrid">
                    <Templates>
                        <obout:GridTemplate runat="server" ID="TemplateWithCheckbox">
                            <Template></Template>
                        </obout:GridTemplate>
                        <obout:GridTemplate runat="server" ID="GridDivHeaderTemplate">
                            <Template></Template>
                        </obout:GridTemplate>
                        <obout:GridTemplate ID="LastPing_Template" runat="server">
                            <Template><%# Container.Value %></Template>
                        </obout:GridTemplate>
                        <obout:GridTemplate ID="DeviceStatus_Template" runat="server">
                            <Template>
                                <div style="width: 5px; height: 5px; background-color: <%# IIf(Container.Value = "Connected", "GREEN", "Red") %>;"></div>
                            </Template>
                        </obout:GridTemplate>
                    </Templates>
                    <Columns>
                        <obout:Column ID="Column28" DataField="DeviceId" HeaderText="Id" Visible="false"></obout:Column>
                        <obout:Column ID="Column13" DataField="DeviceFName" HeaderText="Device FullName"></obout:Column>
                        <obout:Column ID="Column14" DataField="DeviceSName" HeaderText="Device Short Name"></obout:Column>
                        <obout:Column ID="Column15" DataField="SerialNumber" HeaderText="Serial Number"></obout:Column>
                        <obout:Column ID="Column16" DataField="IpAddress" HeaderText="Ip Address"></obout:Column>
                        <obout:Column ID="Column17" DataField="DeviceLocation" HeaderText="Device Location"></obout:Column>
                        <obout:Column ID="Column18" DataField="DeviceStatus" HeaderText="Device Status" TemplateId="DeviceStatus_Template"></obout:Column>
                        <obout:Column ID="Column19" DataField="LastPing" HeaderText="Last Ping" TemplateId="LastPing_Template"></obout:Column>
                    </Columns>
                </obout:Grid>
            </td>
        </tr>
    </table>
    <p>
        <asp:DropDownList ID="drp_ToGroup" runat="server"></asp:DropDownList>
        <asp:CheckBox ID="Chk_UserInfo" runat="server" Text="User Info" Checked="true" Enabled="false" />
        <asp:CheckBox ID="chk_Card" runat="server" Text="Card" />
        <asp:CheckBox ID="chk_Password" runat="server" Text="Password" />
        <asp:CheckBox ID="chk_FingerPrints" runat="server" Text="Fingerprints" />
        <asp:Button ID="btn_Upload" runat="server" Text="Upload" />
    </p>
    </form>
</body>
</html>
