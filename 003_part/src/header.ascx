<%@ Control Language="VB" AutoEventWireup="false" Inherits="header" CodeBehind="header.ascx.vb" %>
<div class="header"></div>
