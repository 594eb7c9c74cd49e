<%@ Page Language="VB" AutoEventWireup="false" Inherits="Manage_UploadUsersToDevice" CodeBehind="../UploadUsersToDevice.aspx.vb" %>

<%@ Register TagPrefix="obout" Namespace="Obout.Grid" Assembly="obout_Grid_NET" %>
<%@ Register Src="~/header.ascx" TagPrefix="webUC" TagName="header" %>
<!doctype html>
<html>
<head>
    <title>Upload Users To Device</title>
    <link href="../Styles/style.css" rel="stylesheet" type="text/css" />
</head>
<body class="Allpages_body">
    <form id="form1" runat="server">
    <webUC:header ID="MyHeader" runat="server" />
    <h2>Upload Users To Device</h2>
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
