/*
 * obout_Grid.js - client script of the stand-in for the Obout Grid (assembly obout_Grid_NET).
 * The Grid control writes this script into the page once, then one ObGrid.init(...) call per grid.
 *
 * A grid on the client is the <div> whose id is the grid's ClientID (e.g. grid_Devices); a global
 * variable of that name refers to it. Its methods:
 *   grid.insertRecord(record)    record: {Field: 'value', ...}. Posts back; the server raises
 *                                InsertCommand with e.Record = these fields (as strings), then Rebind.
 *   grid.deleteRecord(rowIndex)  Calls the page hook onGridBeforeDelete (if any), then posts back the
 *                                fields of that row (a row of the current page); the server raises
 *                                DeleteCommand with e.Record = those fields, then Rebind.
 *   grid.addCommand(record)      e.g. {Action: 'ClearLogs'}. Posts back; the server raises
 *                                AddCommandExecute with e.Record = these fields, then Rebind.
 *   grid.refresh()               Posts back; the server raises Rebind.
 *   grid.goToPage(pageIndex)     Posts back and shows that page (0-based).
 *   grid.getRecord(rowIndex)     The fields of a row of the current page, as {Field: 'value', ...}.
 *   grid.getSelectedIndexes()    The rowIndex of every ticked row (on any page), as numbers.
 *   grid.selectRecord(rowIndex, checked)  Ticks or clears a row.
 * rowIndex is the row's position in the grid's data (0-based, counted across pages); each data row
 * <tr> carries it in its data-index attribute.
 * Every post-back of the page carries the ticked rows; on the server they are grid.SelectedRecords.
 * After a command, the text its handler put in e.Record("Error") is shown above the grid and in an alert.
 *
 * Page hooks (optional global functions the page may define):
 *   onGridTemplateClick(grid, templateId, record, rowIndex)
 *       Called on a click inside a cell drawn by a GridTemplate; templateId is the column's template
 *       id (e.g. 'tplEditBtn'), record the row's fields. Also called by the "Add New" link that a grid
 *       with AllowAddingRecords="true" shows, with templateId 'Add', record {} and rowIndex -1.
 *   onGridBeforeDelete(grid, record, rowIndex)
 *       Called by deleteRecord before it posts back; return false to cancel.
 */
var ObGrid = {
    init: function (id, uid, multi, fields, rows) {
        var g = document.getElementById(id);
        g.uid = uid;
        g.multi = multi;
        g.fields = fields;
        g.rows = rows;
        g.sel = document.getElementById(id + '_sel');
        g.getRecord = function (i) {
            var r = {}, v = g.rows[i];
            if (!v) return null;
            for (var k = 0; k < g.fields.length; k++) r[g.fields[k]] = v[k];
            return r;
        };
        g.getSelectedIndexes = function () {
            var s = g.sel.value ? g.sel.value.split(',') : [], n = [];
            for (var k = 0; k < s.length; k++) n.push(parseInt(s[k], 10));
            return n;
        };
        g.selectRecord = function (i, on) {
            var s = on && !g.multi ? [] : g.getSelectedIndexes(), boxes = g.getElementsByTagName('input');
            for (var k = s.length - 1; k >= 0; k--) if (s[k] == i) s.splice(k, 1);
            if (on) s.push(i);
            g.sel.value = s.join(',');
            for (k = 0; k < boxes.length; k++) {
                var b = boxes[k].getAttribute('data-index');
                if (b !== null) boxes[k].checked = s.indexOf(parseInt(b, 10)) >= 0;
            }
        };
        g.post = function (cmd, data) { __doPostBack(g.uid, cmd + ':' + data); };
        g.insertRecord = function (rec) { g.post('insert', ObGrid.encode(rec)); };
        g.addCommand = function (rec) { g.post('add', ObGrid.encode(rec)); };
        g.deleteRecord = function (i) {
            if (typeof onGridBeforeDelete == 'function' && onGridBeforeDelete(g, g.getRecord(i), i) === false) return;
            g.post('delete', ObGrid.encode(g.getRecord(i)));
        };
        g.refresh = function () { g.post('rebind', ''); };
        g.goToPage = function (p) { g.post('page', p); };
        window[id] = g;
    },
    encode: function (rec) {
        var s = [];
        for (var k in rec) s.push(encodeURIComponent(k) + '=' + encodeURIComponent(rec[k] == null ? '' : rec[k]));
        return s.join('&');
    },
    checkAll: function (id, on) {
        var g = document.getElementById(id);
        for (var i in g.rows) g.selectRecord(parseInt(i, 10), on);
    },
    tplClick: function (id, templateId, i) {
        var g = document.getElementById(id);
        if (typeof onGridTemplateClick == 'function') onGridTemplateClick(g, templateId, i < 0 ? {} : g.getRecord(i), i);
    },
    del: function (id, i) {
        if (confirm('Delete this record?')) document.getElementById(id).deleteRecord(i);
    }
};
