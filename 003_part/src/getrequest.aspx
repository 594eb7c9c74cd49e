<%@ Page Language="VB" AutoEventWireup="false" CodeBehind="getrequest.aspx__1_.vb" Inherits="getrequest" %>
<form id="form1" runat="server">
</form>
