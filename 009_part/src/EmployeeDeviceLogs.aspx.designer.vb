Option Strict On
Option Explicit On


Partial Public Class Manage_EmployeeDeviceLogs

    '''<summary>
    '''Head1 control.
    '''</summary>
    Protected WithEvents Head1 As Global.System.Web.UI.HtmlControls.HtmlHead

    '''<summary>
    '''MyHeader control.
    '''</summary>
    Protected WithEvents MyHeader As Global.header

    '''<summary>
    '''drp_FilterDevice control.
    '''</summary>
    Protected WithEvents drp_FilterDevice As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''drp_SelectMonth control.
    '''</summary>
    Protected WithEvents drp_SelectMonth As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''txt_Year control.
    '''</summary>
    Protected WithEvents txt_Year As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btn_Go control.
    '''</summary>
    Protected WithEvents btn_Go As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''lblError control.
    '''</summary>
    Protected WithEvents lblError As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Column0 control.
    '''</summary>
    Protected Column0 As Global.Obout.Grid.Column

    '''<summary>
    '''Column1 control.
    '''</summary>
    Protected Column1 As Global.Obout.Grid.Column

    '''<summary>
    '''Column2 control.
    '''</summary>
    Protected Column2 As Global.Obout.Grid.Column

    '''<summary>
    '''Column3 control.
    '''</summary>
    Protected Column3 As Global.Obout.Grid.Column

    '''<summary>
    '''Column4 control.
    '''</summary>
    Protected Column4 As Global.Obout.Grid.Column

    '''<summary>
    '''Column5 control.
    '''</summary>
    Protected Column5 As Global.Obout.Grid.Column

    '''<summary>
    '''Column6 control.
    '''</summary>
    Protected Column6 As Global.Obout.Grid.Column

    '''<summary>
    '''Column7 control.
    '''</summary>
    Protected Column7 As Global.Obout.Grid.Column

    '''<summary>
    '''Column8 control.
    '''</summary>
    Protected Column8 As Global.Obout.Grid.Column

    '''<summary>
    '''Column9 control.
    '''</summary>
    Protected Column9 As Global.Obout.Grid.Column

    '''<summary>
    '''Column10 control.
    '''</summary>
    Protected Column10 As Global.Obout.Grid.Column

    '''<summary>
    '''Column11 control.
    '''</summary>
    Protected Column11 As Global.Obout.Grid.Column

    '''<summary>
    '''Column12 control.
    '''</summary>
    Protected Column12 As Global.Obout.Grid.Column

    '''<summary>
    '''Column13 control.
    '''</summary>
    Protected Column13 As Global.Obout.Grid.Column

    '''<summary>
    '''Column14 control.
    '''</summary>
    Protected Column14 As Global.Obout.Grid.Column

    '''<summary>
    '''C4 control.
    '''</summary>
    Protected C4 As Global.Obout.Grid.Column

    '''<summary>
    '''C5 control.
    '''</summary>
    Protected C5 As Global.Obout.Grid.Column

    '''<summary>
    '''TP_LogDateFormat control.
    '''</summary>
    Protected WithEvents TP_LogDateFormat As Global.Obout.Grid.GridTemplate

    '''<summary>
    '''tplEditActualLeavesBtn control.
    '''</summary>
    Protected WithEvents tplEditActualLeavesBtn As Global.Obout.Grid.GridTemplate

    '''<summary>
    '''tplAddBtn control.
    '''</summary>
    Protected WithEvents tplAddBtn As Global.Obout.Grid.GridTemplate

    '''<summary>
    '''Dg_EmployeeLogRecords control.
    '''</summary>
    Protected WithEvents Dg_EmployeeLogRecords As Global.Obout.Grid.Grid

    '''<summary>
    '''txt_EmployeeName control.
    '''</summary>
    Protected WithEvents txt_EmployeeName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txt_EmployeeCode control.
    '''</summary>
    Protected WithEvents txt_EmployeeCode As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''drp_WorkCode control.
    '''</summary>
    Protected WithEvents drp_WorkCode As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''drp_DeviceName control.
    '''</summary>
    Protected WithEvents drp_DeviceName As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''drp_Day control.
    '''</summary>
    Protected WithEvents drp_Day As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''drp_Month control.
    '''</summary>
    Protected WithEvents drp_Month As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''drp_Year control.
    '''</summary>
    Protected WithEvents drp_Year As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''drp_Hour control.
    '''</summary>
    Protected WithEvents drp_Hour As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''drp_Minuts control.
    '''</summary>
    Protected WithEvents drp_Minuts As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''drp_Direcion control.
    '''</summary>
    Protected WithEvents drp_Direcion As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''txtApprovedBy control.
    '''</summary>
    Protected WithEvents txtApprovedBy As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtStatus control.
    '''</summary>
    Protected WithEvents txtStatus As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Lbl_InvalidError control.
    '''</summary>
    Protected WithEvents Lbl_InvalidError As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''hdn_EmployeeManulEntryId control.
    '''</summary>
    Protected WithEvents hdn_EmployeeManulEntryId As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hdn_LogTableName control.
    '''</summary>
    Protected WithEvents hdn_LogTableName As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''Flyout1 control.
    '''</summary>
    Protected WithEvents Flyout1 As Global.OboutInc.Flyout2.Flyout

    '''<summary>
    '''form1 control.
    '''</summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
End Class
