<%@ Page Language="VB" AutoEventWireup="false" CodeBehind="devicecmd.aspx.vb" Inherits="devicecmd" %>
<form id="form1" runat="server">
</form>
