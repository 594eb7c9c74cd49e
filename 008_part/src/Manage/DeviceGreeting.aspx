<%@ Page Language="VB" AutoEventWireup="false" Inherits="Manage_DeviceGreeting" CodeBehind="../Manage_WorkCode.aspx.vb" %>

<%@ Register TagPrefix="obout" Namespace="Obout.Grid" Assembly="obout_Grid_NET" %>
<%@ Register Assembly="obout_Flyout2_NET" Namespace="OboutInc.Flyout2" TagPrefix="obout" %>
<%@ Register Assembly="obout_EasyMenu_Pro" Namespace="OboutInc.EasyMenu_Pro" TagPrefix="obout" %>
<%@ Register Src="~/header.ascx" TagPrefix="webUC" TagName="header" %>
<!doctype html>
<html>
<head id="Head1" runat="server">
    <title>Device Greetings</title>
    <link href="../Styles/style.css" rel="stylesheet" type="text/css" />
    <script type="text/javascript">
        function field(id) { return document.getElementById(id); }
        function two(n) { return ('0' + n).slice(-2); }
        function closeFly() { obFlyMenu.Close(); }
        // Add New and Edit: the greeting in the form of Flyout1; Save posts it back to InsertRecord,
        // which adds when Hdn_DeviceGreetingId is 0 and updates otherwise.
        function onGridTemplateClick(grid, templateId, record, rowIndex) {
            if (templateId != 'Add' && templateId != 'tplEditBtn') return;
            var add = templateId == 'Add', d = add ? new Date() : new Date(record.StartTime);
            field('<%=Hdn_DeviceGreetingId.ClientID%>').value = add ? '0' : record.DeviceGreetingId;
            if (!add) {
                field('<%=drp_GreetingType.ClientID%>').value = record.GreetingType;
                field('<%=drp_Device.ClientID%>').value = record.DeviceId;
            }
            field('<%=txt_Content.ClientID%>').value = add ? '' : record.Content;
            field('<%=txt_ValidMins.ClientID%>').value = add ? '' : record.ValidMinutes;
            field('<%=drp_ToDateYear.ClientID%>').value = d.getFullYear();
            field('<%=drp_ToDatemonth.ClientID%>').value = two(d.getMonth() + 1);
            field('<%=drp_ToDateday.ClientID%>').value = two(d.getDate());
            field('<%=msktxt_HHBeginTime.ClientID%>').value = two(d.getHours());
            field('<%=msktxt_mmBeginTime.ClientID%>').value = two(d.getMinutes());
            field('<%=Flyout1.ClientID%>').Open(100, 60);
        }
        // Delete: DeleteRecord reads the greeting's id from Hdn_DeviceGreetingId.
        function onGridBeforeDelete(grid, record, rowIndex) {
            field('<%=Hdn_DeviceGreetingId.ClientID%>').value = record.DeviceGreetingId;
        }
    </script>
</head>
<body>
    <form id="form1" runat="server">
    <webUC:header ID="MyHeader" runat="server" />
    <h2>Device Greetings</h2>
    <obout:EasyMenu ID="EasyMenu1" runat="server">
        <obout:MenuItem ID="menuItem6">
            <Template><a id="A1" runat="server" onserverclick="btn_UploadGreetingToEmployees_onserverclick">Upload Greeting To Employees</a></Template>
        </obout:MenuItem>
        <obout:MenuSeparator ID="menuSeparator6" />
    </obout:EasyMenu>
    <obout:Grid ID="Dg_DeviceGreeting" runat="server" AutoGenerateColumns="false" AllowAddingRecords="true"
        AllowRecordSelection="true" AllowMultiRecordSelection="false" AllowPaging="true" PageSize="25" Width="100%"
        OnInsertCommand="InsertRecord" OnDeleteCommand="DeleteRecord" OnRebind="RebindGrid">
        <Templates>
            <obout:GridTemplate runat="server" ID="tplEditBtn">
                <Template><a href="javascript:void(0)">Edit</a></Template>
            </obout:GridTemplate>
            <obout:GridTemplate runat="server" ID="tplAddBtn">
                <Template><a href="javascript:void(0)">Add New</a></Template>
            </obout:GridTemplate>
        </Templates>
        <Columns>
            <obout:Column ID="Column0" DataField="GreetingType" HeaderText="Type"></obout:Column>
            <obout:Column ID="Column1" DataField="Content" HeaderText="Content" Wrap="true"></obout:Column>
            <obout:Column ID="Column2" DataField="StartTime" HeaderText="Start Time" DataFormatString="{0:yyyy-MM-dd HH:mm}"></obout:Column>
            <obout:Column ID="Column3" DataField="ValidMinutes" HeaderText="Valid Minutes"></obout:Column>
            <obout:Column ID="Column4" DataField="DeviceSName" HeaderText="Device"></obout:Column>
            <obout:Column ID="Column5" DataField="" HeaderText="" TemplateId="tplEditBtn" Align="center"></obout:Column>
            <obout:Column ID="Column6" DataField="" HeaderText="" AllowDelete="true" Align="center"></obout:Column>
        </Columns>
    </obout:Grid>
    <obout:Flyout runat="server" ID="Flyout1">
        <table>
            <tr>
                <td>Type</td>
                <td>
                    <asp:DropDownList ID="drp_GreetingType" runat="server">
                        <asp:ListItem>Public</asp:ListItem>
                        <asp:ListItem>Personal</asp:ListItem>
                    </asp:DropDownList>
                </td>
            </tr>
            <tr>
                <td>Content</td>
                <td><asp:TextBox ID="txt_Content" runat="server"></asp:TextBox></td>
            </tr>
            <tr>
                <td>Start Date (dd mm yyyy)</td>
                <td>
                    <asp:DropDownList ID="drp_ToDateday" runat="server"></asp:DropDownList>
                    <asp:DropDownList ID="drp_ToDatemonth" runat="server"></asp:DropDownList>
                    <asp:DropDownList ID="drp_ToDateYear" runat="server"></asp:DropDownList>
                </td>
            </tr>
            <tr>
                <td>Start Time (hh mm)</td>
                <td>
                    <asp:DropDownList ID="msktxt_HHBeginTime" runat="server"></asp:DropDownList>
                    <asp:DropDownList ID="msktxt_mmBeginTime" runat="server"></asp:DropDownList>
                </td>
            </tr>
            <tr>
                <td>Valid Minutes</td>
                <td><asp:TextBox ID="txt_ValidMins" runat="server"></asp:TextBox></td>
            </tr>
            <tr>
                <td>Device</td>
                <td><asp:DropDownList ID="drp_Device" runat="server"></asp:DropDownList></td>
            </tr>
            <tr>
                <td></td>
                <td>
                    <input type="button" value="Save" onclick="document.getElementById('<%=Dg_DeviceGreeting.ClientID%>').insertRecord({})" />
                    <input type="button" value="Cancel" onclick="closeFly()" />
                </td>
            </tr>
        </table>
        <asp:Label ID="Lbl_InvalidError" runat="server" CssClass="error"></asp:Label>
        <asp:HiddenField ID="Hdn_DeviceGreetingId" runat="server" Value="0" />
    </obout:Flyout>
    </form>
</body>
</html>
