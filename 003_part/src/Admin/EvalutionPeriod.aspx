<%@ Page Language="VB" AutoEventWireup="false" Inherits="Admin_EvalutionPeriod" CodeBehind="../EvalutionPeriod.aspx.vb" %>

<%@ Register Assembly="obout_Window_NET" Namespace="OboutInc.Window" TagPrefix="obout" %>
<!doctype html>
<html>
<head>
    <title>Evaluation Period</title>
</head>
<body>
    <form id="form1" runat="server">
    <obout:Dialog ID="wnd_EvalutionPeriodMessageWindow" runat="server" Title="Evaluation Period" IsModal="true">
        <asp:Label ID="lbl_Evalution" runat="server"></asp:Label><br />
        <asp:Label ID="Label3" runat="server" Text="Enter a license key in About to keep using the software."></asp:Label><br />
        <asp:Button ID="btn_EvalutionOk" runat="server" Text="OK" />
    </obout:Dialog>
    </form>
</body>
</html>
