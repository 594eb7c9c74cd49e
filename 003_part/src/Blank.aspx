<%@ Page Language="VB" AutoEventWireup="false" Inherits="Blank" CodeBehind="Blank.aspx.vb" %>

<!doctype html>
<html>
<head>
    <title></title>
</head>
<body>
    <form id="form1" runat="server">
    </form>
</body>
</html>
