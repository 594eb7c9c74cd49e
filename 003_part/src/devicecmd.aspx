<%@ Page Language="VB" AutoEventWireup="false" CodeBehind="devicecmd.aspx__1_.vb" Inherits="devicecmd" %>
<form id="form1" runat="server">
</form>
