<%@ Page Language="VB" AutoEventWireup="false" Inherits="Utilities_ExportEmployeesDetails" CodeBehind="../ExportEmployeesDetails.aspx.vb" %>

<%@ Register Src="~/header.ascx" TagPrefix="webUC" TagName="header" %>
<!doctype html>
<html>
<head>
    <title>Export Employees</title>
</head>
<body>
    <form id="form1" runat="server">
    <webUC:header ID="MyHeader" runat="server" />
    </form>
</body>
</html>
