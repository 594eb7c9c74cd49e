/*
 * GACode.js - client functions of the pages: windows (ShowWindow, CloseWindow, BindGrid), and the Device
 * List's hooks for its grid grid_Devices (see the grid's obout_Grid.js): EDIT fills the device window
 * with the row, "Add New" opens it empty, its Save posts the device, Delete fills Hdn_DeviceId,
 * "Add Command" queues a command for the row's device, "View Users" opens DeviceUsers.aspx; the device
 * settings of the OPERATION menu open the flyout that changes them; a new page size shows the grid again.
 */

// Shows a window: an Obout window opens itself, a hidden block of the page is drawn as a box over it.
function ShowWindow(id) {
    var w = document.getElementById(id);
    if (!w) return;
    if (w.Open) { w.Open(); return; }
    w.style.cssText = 'display:block;position:fixed;left:50%;top:50%;transform:translate(-50%,-50%);z-index:1001;background:#fff;border:1px solid #4a6a9a;padding:8px';
}

function CloseWindow(id) {
    var w = document.getElementById(id);
    if (w.Close) w.Close(); else w.style.display = 'none';
}

// Called when the change-device-details window closes: the grid shows the devices again.
function BindGrid() {
    grid_Devices.refresh();
}

var DeviceDirections = { 'in': 'In Device', 'out': 'Out Device', 'altinout': 'Alternate In/Out Device', 'inout': 'System Direction(In/Out) Device' };
var DeviceSettings = ['Ip Address', 'SubnetMask', 'Card Key', 'GateWay', 'WebServerIP', 'WebServerPort'];
var DeviceCommands = ['ClearLogs', 'RestartDevice', 'ResetOpStamp', 'ResetTransactionStamp', 'ClearAdminPrivilege',
    'Ip Address', 'SubNetMask', 'GateWay', 'Card Key', 'WebServerIP', 'WebServerPort'];

// Puts a device's fields (a grid record; {} for a new device) in the device window.
function FillDeviceDetails(record) {
    var value = function (name) { return record[name] == null ? '' : record[name]; };
    document.getElementById('txt_DeviceFName').value = value('DeviceFName');
    document.getElementById('txt_DeviceShortName').value = value('DeviceSName');
    document.getElementById('txt_SerialNo').value = value('SerialNumber');
    document.getElementById('drp_ConnectionType').value = value('ConnectionType') || 'Tcp/IP';
    document.getElementById('txt_IpAddress').value = value('IpAddress');
    document.getElementById('drp_Location').value = value('DeviceLocation');
    document.getElementById('txt_TimeZone').value = value('TimeZone');
    document.getElementById('txt_TimeOut').value = value('TimeOut');
    document.getElementById('drp_DeviceDiretion').value = DeviceDirections[value('DeviceDirection')] || 'In Device';
    var types = document.getElementsByName('rbtn_DeviceType');
    for (var i = 0; i < types.length; i++) types[i].checked = types[i].value == (value('DeviceType') || 'Time Attendance');
    document.getElementById('Hdn_DeviceId').value = value('DeviceId') || '0';
    document.getElementById('Hdn_SerialNumber').value = value('SerialNumber');
}

// The Save button of the device window: adds the device (Hdn_DeviceId 0) or saves the one edited.
function SaveDevice() {
    var type = '', types = document.getElementsByName('rbtn_DeviceType');
    for (var i = 0; i < types.length; i++) if (types[i].checked) type = types[i].value;
    grid_Devices.insertRecord({ Location: document.getElementById('drp_Location').value, ShiftType: type });
}

function onGridTemplateClick(grid, templateId, record, rowIndex) {
    if (templateId == 'Add' || templateId == 'tplEditBtn') {
        FillDeviceDetails(record);
        OpenDeviceWindow();
    } else if (templateId == 'tplViewUsersInDeviceBtn') {
        location.href = 'DeviceUsers.aspx?DeviceId=' + encodeURIComponent(record.DeviceId) + '&SerialNumber=' + encodeURIComponent(record.SerialNumber);
    } else if (templateId == 'tplAddBtn') {
        var action = prompt('Command for ' + record.DeviceSName + ':\n' + DeviceCommands.join(', '), DeviceCommands[0]);
        if (action == null) return;
        if (DeviceCommands.indexOf(action) >= 5) {
            var setting = prompt(action + ':', '');
            if (setting == null) return;
            document.getElementById('txt_ChangeIpAddress').value = setting;
        }
        var selected = grid.getSelectedIndexes();
        for (var i = 0; i < selected.length; i++) grid.selectRecord(selected[i], false);
        grid.selectRecord(rowIndex, true);
        grid.addCommand({ Action: action });
    }
}

function onGridBeforeDelete(grid, record, rowIndex) {
    document.getElementById('Hdn_DeviceId').value = record.DeviceId;
}

window.addEventListener('load', function () {
    var menu = document.getElementById('EasyMenu1'), pageSize = document.getElementById('txtPageSize');
    if (!menu || !window.grid_Devices) return;
    var items = menu.getElementsByTagName('li');
    for (var i = 0; i < items.length; i++) {
        var name = items[i].firstChild ? items[i].firstChild.nodeValue : null;
        if (DeviceSettings.indexOf(name) >= 0) items[i].onclick = (function (name) {
            return function () { changeDetails(name); openFly('Flyout1', name); };
        })(name);
    }
    if (pageSize) pageSize.onchange = function () { grid_Devices.refresh(); };
});
