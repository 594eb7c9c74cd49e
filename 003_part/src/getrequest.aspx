<%@ Page Language="VB" AutoEventWireup="false" CodeBehind="getrequest.aspx.vb" Inherits="getrequest" %>
<form id="form1" runat="server">
</form>
