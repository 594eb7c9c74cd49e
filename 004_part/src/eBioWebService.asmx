<%@ WebService Language="VB" CodeBehind="eBioWebService.asmx.vb" Class="eBioWebService" %>
