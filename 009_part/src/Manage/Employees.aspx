<%@ Page Language="VB" AutoEventWireup="false" Inherits="Manage_Employees" CodeBehind="../Employees.aspx.vb" %>

<%@ Register TagPrefix="obout" Namespace="Obout.Grid" Assembly="obout_Grid_NET" %>
<%@ Register Assembly="obout_Flyout2_NET" Namespace="OboutInc.Flyout2" TagPrefix="obout" %>
<!doctype html>
<html>
<head id="Head1" runat="server">
    <title>Employees</title>
    <link href="../Styles/style.css" rel="stylesheet" type="text/css" />
    <script type="text/javascript">
        // Add New and EDIT open the employee's details; Save posts them with the grid's insert, which adds
        // the employee when Hdn_EmployeeId is 0 and updates it otherwise.
        function onGridTemplateClick(grid, templateId, record, rowIndex) {
            document.getElementById('<%=Hdn_EmployeeId.ClientID%>').value = record.EmployeeId || '0';
            document.getElementById('<%=txt_Employeecode.ClientID%>').value = record.EmployeeCode || '';
            document.getElementById('<%=txt_employeeName.ClientID%>').value = record.EmployeeName || '';
            document.getElementById('<%=txt_DeviceCode.ClientID%>').value = record.EmployeeCodeInDevice || '';
            document.getElementById('<%=txt_CardNumber.ClientID%>').value = record.EmployeeRFIDNumber || '';
            document.getElementById('<%=Flyout1.ClientID%>').Open(200, 80);
        }
        // DeleteRecord reads the employee's id from Hdn_EmployeeId.
        function onGridBeforeDelete(grid, record, rowIndex) {
            document.getElementById('<%=Hdn_EmployeeId.ClientID%>').value = record.EmployeeId;
        }
        function SaveEmployee() {
            Dg_Employee.insertRecord({});
        }
        function closeFly() {
            obFlyMenu.Close();
        }
    </script>
</head>
<body>
    <form id="form1" runat="server">
    <asp:Label ID="lblError" runat="server" CssClass="error"></asp:Label>
    <obout:Grid ID="Dg_Employee" runat="server" AllowAddingRecords="true" AllowRecordSelection="false"
        PageSize="50" OnInsertCommand="InsertRecord" OnDeleteCommand="DeleteRecord" OnRebind="RebindGrid">
        <Templates>
            <obout:GridTemplate runat="server" ID="tplEditBtn">
                <Template><a href="javascript:void(0)">EDIT</a></Template>
            </obout:GridTemplate>
            <obout:GridTemplate runat="server" ID="tplAddBtn">
                <Template><a href="javascript:void(0)">Add New</a></Template>
            </obout:GridTemplate>
        </Templates>
        <Columns>
            <obout:Column ID="Id" DataField="EmployeeId" HeaderText="Id" Visible="false"></obout:Column>
            <obout:Column ID="EmployeeCode" DataField="EmployeeCode" HeaderText="Employee Code" Width="120"></obout:Column>
            <obout:Column ID="EmployeeName" DataField="EmployeeName" HeaderText="Employee Name" Width="200"></obout:Column>
            <obout:Column DataField="EmployeeCodeInDevice" HeaderText="Device Code" Width="120"></obout:Column>
            <obout:Column DataField="EmployeeRFIDNumber" HeaderText="Card Number" Width="120"></obout:Column>
            <obout:Column ID="C5" DataField="" HeaderText="" TemplateId="tplEditBtn" Align="center" Width="50"></obout:Column>
            <obout:Column DataField="" HeaderText="" AllowDelete="true" Align="center" Width="50"></obout:Column>
        </Columns>
    </obout:Grid>
    <obout:Flyout runat="server" ID="Flyout1">
        <table>
            <tr>
                <td>Employee Code</td>
                <td><asp:TextBox ID="txt_Employeecode" runat="server"></asp:TextBox></td>
            </tr>
            <tr>
                <td>Employee Name</td>
                <td><asp:TextBox ID="txt_employeeName" runat="server"></asp:TextBox></td>
            </tr>
            <tr>
                <td>Device Code</td>
                <td><asp:TextBox ID="txt_DeviceCode" runat="server"></asp:TextBox></td>
            </tr>
            <tr>
                <td>Card Number</td>
                <td><asp:TextBox ID="txt_CardNumber" runat="server"></asp:TextBox></td>
            </tr>
            <tr>
                <td></td>
                <td><input type="button" value="Save" onclick="SaveEmployee()" />
                    <input type="button" value="Cancel" onclick="closeFly()" /></td>
            </tr>
        </table>
        <asp:HiddenField ID="Hdn_EmployeeId" runat="server" Value="0" />
        <asp:Label ID="Lbl_InvalidError" runat="server" CssClass="error"></asp:Label>
    </obout:Flyout>
    </form>
</body>
</html>
