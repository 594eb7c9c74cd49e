<%@ WebHandler Language="VB" Class="cdata" %>
