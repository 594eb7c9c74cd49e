<%@ Page Language="VB" AutoEventWireup="false" Inherits="Manage_DeviceErrorMessages" CodeBehind="../Manage_DeviceErrorMessages.aspx.vb" %>

<%@ Register TagPrefix="obout" Namespace="Obout.Grid" Assembly="obout_Grid_NET" %>
<!doctype html>
<html>
<head>
    <title>Device Error Messages</title>
    <link href="../Styles/style.css" rel="stylesheet" type="text/css" />
</head>
<body class="Allpages_body">
    <form id="form1" runat="server">
    <h2>Device Error Messages</h2>
    Device <asp:DropDownList ID="drp_Devices" runat="server" AutoPostBack="true"></asp:DropDownList>
    <obout:Grid ID="Dg_DeviceErrorMessages" runat="server" AutoGenerateColumns="false" AllowRecordSelection="false"
        AllowPaging="true" PageSize="25">
        <Columns>
            <obout:Column ID="Id" DataField="DeviceErrorMessageId" HeaderText="Id" Visible="false"></obout:Column>
            <obout:Column ID="Column2" DataField="DeviceSName" HeaderText="Device"></obout:Column>
            <obout:Column ID="Column1" DataField="ErrorMessage" HeaderText="Error Message" Wrap="true"></obout:Column>
            <obout:Column ID="Column3" DataField="LogStream" HeaderText="Data" Wrap="true"></obout:Column>
            <obout:Column ID="Column5" DataField="CreatedDate" HeaderText="Date"></obout:Column>
        </Columns>
    </obout:Grid>
    </form>
</body>
</html>
