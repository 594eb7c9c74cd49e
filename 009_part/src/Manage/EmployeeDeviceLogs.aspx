<%@ Page Language="VB" AutoEventWireup="false" Inherits="Manage_EmployeeDeviceLogs" CodeBehind="../EmployeeDeviceLogs.aspx.vb" %>

<%@ Register TagPrefix="obout" Namespace="Obout.Grid" Assembly="obout_Grid_NET" %>
<%@ Register Assembly="obout_Flyout2_NET" Namespace="OboutInc.Flyout2" TagPrefix="obout" %>
<%@ Register Src="~/header.ascx" TagPrefix="webUC" TagName="header" %>
<!doctype html>
<html>
<head id="Head1" runat="server">
    <title>Device Logs</title>
    <link href="../Styles/style.css" rel="stylesheet" type="text/css" />
    <script type="text/javascript">
        function field(id) { return document.getElementById(id); }
        function two(n) { return ('0' + n).slice(-2); }
        function closeFly() { obFlyMenu.Close(); }
        // Edit: the punch in the form of Flyout1; Save posts the form back to InsertRecord.
        function onGridTemplateClick(grid, templateId, record, rowIndex) {
            if (templateId != 'tplEditActualLeavesBtn') return;
            var d = new Date(record.LogDate);
            field('<%=hdn_EmployeeManulEntryId.ClientID%>').value = record.DeviceLogId;
            field('<%=hdn_LogTableName.ClientID%>').value = record.LogTableName;
            field('<%=txt_EmployeeName.ClientID%>').value = record.EmployeeName;
            field('<%=txt_EmployeeCode.ClientID%>').value = record.UserId;
            field('<%=drp_WorkCode.ClientID%>').value = record.WorkCode;
            field('<%=drp_Year.ClientID%>').value = d.getFullYear();
            field('<%=drp_Month.ClientID%>').value = two(d.getMonth() + 1);
            field('<%=drp_Day.ClientID%>').value = two(d.getDate());
            field('<%=drp_Hour.ClientID%>').value = two(d.getHours());
            field('<%=drp_Minuts.ClientID%>').value = two(d.getMinutes());
            field('<%=drp_Direcion.ClientID%>').value = record.Direction;
            field('<%=txtApprovedBy.ClientID%>').value = record.C2;
            field('<%=txtStatus.ClientID%>').value = record.C3;
            field('<%=Flyout1.ClientID%>').Open(100, 60);
        }
        // Delete: DeleteRecord reads the punch's id and table from the hidden fields.
        function onGridBeforeDelete(grid, record, rowIndex) {
            field('<%=hdn_EmployeeManulEntryId.ClientID%>').value = record.DeviceLogId;
            field('<%=hdn_LogTableName.ClientID%>').value = record.LogTableName;
        }
    </script>
</head>
<body>
    <form id="form1" runat="server">
    <webUC:header ID="MyHeader" runat="server" />
    <h2>Device Logs</h2>
    <table>
        <tr>
            <td>Device</td>
            <td><asp:DropDownList ID="drp_FilterDevice" runat="server"></asp:DropDownList></td>
            <td>Month</td>
            <td>
                <asp:DropDownList ID="drp_SelectMonth" runat="server">
                    <asp:ListItem Value="1">January</asp:ListItem>
                    <asp:ListItem Value="2">February</asp:ListItem>
                    <asp:ListItem Value="3">March</asp:ListItem>
                    <asp:ListItem Value="4">April</asp:ListItem>
                    <asp:ListItem Value="5">May</asp:ListItem>
                    <asp:ListItem Value="6">June</asp:ListItem>
                    <asp:ListItem Value="7">July</asp:ListItem>
                    <asp:ListItem Value="8">August</asp:ListItem>
                    <asp:ListItem Value="9">September</asp:ListItem>
                    <asp:ListItem Value="10">October</asp:ListItem>
                    <asp:ListItem Value="11">November</asp:ListItem>
                    <asp:ListItem Value="12">December</asp:ListItem>
                </asp:DropDownList>
            </td>
            <td>Year</td>
            <td><asp:TextBox ID="txt_Year" runat="server" Width="50"></asp:TextBox></td>
            <td><asp:Button ID="btn_Go" runat="server" Text="Go" /></td>
        </tr>
    </table>
    <asp:Label ID="lblError" runat="server" CssClass="error"></asp:Label>
    <obout:Grid ID="Dg_EmployeeLogRecords" runat="server" AutoGenerateColumns="false" AllowAddingRecords="false"
        AllowRecordSelection="false" AllowPaging="true" PageSize="25" Width="100%"
        OnDeleteCommand="DeleteRecord" OnRebind="RebindGrid">
        <Templates>
            <obout:GridTemplate runat="server" ID="TP_LogDateFormat">
                <Template><%# CDate(Container.Value).ToString("yyyy-MM-dd HH:mm:ss") %></Template>
            </obout:GridTemplate>
            <obout:GridTemplate runat="server" ID="tplEditActualLeavesBtn">
                <Template><a href="javascript:void(0)">Edit</a></Template>
            </obout:GridTemplate>
            <obout:GridTemplate runat="server" ID="tplAddBtn">
                <Template><a href="javascript:void(0)">Add</a></Template>
            </obout:GridTemplate>
        </Templates>
        <Columns>
            <obout:Column ID="Column0" DataField="DeviceLogId" HeaderText="Log Id" Visible="false"></obout:Column>
            <obout:Column ID="Column1" DataField="EmployeeCode" HeaderText="Employee Code"></obout:Column>
            <obout:Column ID="Column2" DataField="EmployeeName" HeaderText="Employee Name" Wrap="true"></obout:Column>
            <obout:Column ID="Column3" DataField="UserId" HeaderText="Code In Device"></obout:Column>
            <obout:Column ID="Column4" DataField="LogDate" HeaderText="Log Date" TemplateId="TP_LogDateFormat"></obout:Column>
            <obout:Column ID="Column5" DataField="Direction" HeaderText="Direction"></obout:Column>
            <obout:Column ID="Column6" DataField="DeviceSName" HeaderText="Device"></obout:Column>
            <obout:Column ID="Column7" DataField="WorkCode" HeaderText="Work Code"></obout:Column>
            <obout:Column ID="Column8" DataField="C2" HeaderText="Entry By"></obout:Column>
            <obout:Column ID="Column9" DataField="C3" HeaderText="Entry Status"></obout:Column>
            <obout:Column ID="Column10" DataField="Downloaddate" HeaderText="Download Date" DataFormatString="{0:yyyy-MM-dd HH:mm:ss}"></obout:Column>
            <obout:Column ID="Column11" DataField="DeviceId" HeaderText="Device Id" Visible="false"></obout:Column>
            <obout:Column ID="Column12" DataField="LogTableName" HeaderText="Table" Visible="false"></obout:Column>
            <obout:Column ID="Column13" DataField="" HeaderText="Edit" TemplateId="tplEditActualLeavesBtn" Align="center"></obout:Column>
            <obout:Column ID="Column14" DataField="" HeaderText="Delete" AllowDelete="true" Align="center"></obout:Column>
            <obout:Column ID="Column15" DataField="EmployeeId" HeaderText="EmployeeId" Visible="false"></obout:Column>
            <obout:Column ID="Column16" DataField="DeviceFName" HeaderText="DeviceFName" Visible="false"></obout:Column>
            <obout:Column ID="Column17" DataField="AttDirection" HeaderText="AttDirection" Visible="false"></obout:Column>
            <obout:Column ID="Column18" DataField="SerialNumber" HeaderText="SerialNumber" Visible="false"></obout:Column>
            <obout:Column ID="Column19" DataField="DeviceLocation" HeaderText="DeviceLocation" Visible="false"></obout:Column>
            <obout:Column ID="C4" DataField="C4" HeaderText="Attendance State"></obout:Column>
            <obout:Column ID="C5" DataField="C5" HeaderText="Verify Mode"></obout:Column>
        </Columns>
    </obout:Grid>
    <obout:Flyout runat="server" ID="Flyout1">
        <table>
            <tr>
                <td>Employee Name</td>
                <td><asp:TextBox ID="txt_EmployeeName" runat="server" ReadOnly="true"></asp:TextBox></td>
            </tr>
            <tr>
                <td>Code In Device</td>
                <td><asp:TextBox ID="txt_EmployeeCode" runat="server"></asp:TextBox></td>
            </tr>
            <tr>
                <td>Work Code</td>
                <td><asp:DropDownList ID="drp_WorkCode" runat="server"></asp:DropDownList></td>
            </tr>
            <tr>
                <td>Device</td>
                <td><asp:DropDownList ID="drp_DeviceName" runat="server"></asp:DropDownList></td>
            </tr>
            <tr>
                <td>Date (dd mm yyyy)</td>
                <td>
                    <select id="drp_Day" runat="server"></select>
                    <select id="drp_Month" runat="server"></select>
                    <select id="drp_Year" runat="server"></select>
                </td>
            </tr>
            <tr>
                <td>Time (hh mm)</td>
                <td>
                    <asp:DropDownList ID="drp_Hour" runat="server"></asp:DropDownList>
                    <asp:DropDownList ID="drp_Minuts" runat="server"></asp:DropDownList>
                </td>
            </tr>
            <tr>
                <td>Direction</td>
                <td>
                    <select id="drp_Direcion" runat="server">
                        <option value="in">In</option>
                        <option value="out">Out</option>
                    </select>
                </td>
            </tr>
            <tr>
                <td>Entry By</td>
                <td><asp:TextBox ID="txtApprovedBy" runat="server"></asp:TextBox></td>
            </tr>
            <tr>
                <td>Entry Status</td>
                <td><asp:TextBox ID="txtStatus" runat="server"></asp:TextBox></td>
            </tr>
            <tr>
                <td></td>
                <td>
                    <input type="button" value="Save" onclick="document.getElementById('<%=Dg_EmployeeLogRecords.ClientID%>').insertRecord({})" />
                    <input type="button" value="Cancel" onclick="closeFly()" />
                </td>
            </tr>
        </table>
        <asp:Label ID="Lbl_InvalidError" runat="server" CssClass="error"></asp:Label>
        <asp:HiddenField ID="hdn_EmployeeManulEntryId" runat="server" Value="0" />
        <asp:HiddenField ID="hdn_LogTableName" runat="server" />
    </obout:Flyout>
    </form>
</body>
</html>
