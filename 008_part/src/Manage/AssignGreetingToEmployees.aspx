<%@ Page Language="VB" AutoEventWireup="false" Inherits="Manage_AssignGreetingToEmployees" CodeBehind="../AssignGreetingToEmployees.aspx.vb" %>

<%@ Register TagPrefix="obout" Namespace="Obout.Grid" Assembly="obout_Grid_NET" %>
<%@ Register Src="~/header.ascx" TagPrefix="webUC" TagName="header" %>
<!doctype html>
<html>
<head>
    <title>Assign Greeting To Employees</title>
    <link href="../Styles/style.css" rel="stylesheet" type="text/css" />
</head>
<body class="Allpages_body">
    <form id="form1" runat="server">
    <webUC:header ID="MyHeader" runat="server" />
    <h2>Assign Greeting To Employees</h2>
    <table>
        <tr><td>Content</td><td><asp:Label ID="lbl_Content" runat="server"></asp:Label></td></tr>
        <tr><td>Device</td><td><asp:Label ID="lbl_SerialNumber" runat="server"></asp:Label></td></tr>
        <tr><td>Start Time</td><td><asp:Label ID="lbl_StartTime" runat="server"></asp:Label></td></tr>
        <tr><td>Valid Minutes</td><td><asp:Label ID="lbl_ValidMinutes" runat="server"></asp:Label></td></tr>
    </table>
    <obout:Grid ID="Dg_Employees" runat="server" AutoGenerateColumns="false" AllowRecordSelection="true"
        AllowMultiRecordSelection="true" AllowPaging="true" PageSize="25">
        <Columns>
            <obout:Column DataField="EmployeeId" HeaderText="Id" Visible="false"></obout:Column>
            <obout:Column DataField="EmployeeCode" HeaderText="Employee Code"></obout:Column>
            <obout:Column DataField="EmployeeCodeInDevice" HeaderText="Code In Device"></obout:Column>
            <obout:Column DataField="EmployeeName" HeaderText="Employee Name"></obout:Column>
            <obout:Column DataField="CompanySName" HeaderText="Company"></obout:Column>
            <obout:Column DataField="DepartmentSName" HeaderText="Department"></obout:Column>
        </Columns>
    </obout:Grid>
    <p>
        <asp:Button ID="btn_Upload" runat="server" Text="Upload" />
    </p>
    </form>
</body>
</html>
