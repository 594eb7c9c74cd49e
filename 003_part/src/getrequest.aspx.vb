' Serves a device polling request: the device sends its serial number in the SN query value, its
' last-ping time is stamped, and its queued commands are written back as plain text, followed by
' an OK line. UpdateDeviceLastPing runs first, and any error message from it sends the request
' away before commands are read. Errors while reading commands are logged against the serial
' number.
Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebParts
Imports System.Web.UI.HtmlControls
Imports System.Web.Configuration
Imports System.Collections

Partial Class getrequest
    Inherits System.Web.UI.Page

    Private Shared [Lock] As New Object()
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Get all parameters sent by devices in the Post request
        Dim strSN As String = Request.QueryString("SN")
        ' Response.Redirect ends the request by default, so a failed ping update stops processing
        ' here.
        If (UpdateDeviceLastPing(strSN) = False) Then
            Response.Redirect("aaaaaaaaaaa.aspx")
        End If

        ' Tell the browser the content is Plaintext. 
        Response.ContentType = "text/plain"
        Response.ContentType = "text/plain"

        Try
            Dim objErr As New eBioServerLibrary.Data.Common.ErrorObj

            'Get commands from Database
            Dim strNow As String
            Dim commandList As New ArrayList()

            ' Uses server local time on a 24-hour clock, so 2:05:09 PM is written as 14:05:09.
            strNow = Now().ToString("yyyy-MM-dd HH:mm:ss")
            eBioServerLibrary.Manage.DeviceManagement.UpdateDeviceLastPingBySerialNumber(strSN, strNow, objErr)

            Dim dvcmd As New eBioServerLibrary.Data.Master.DeviceCommand

            eBioServerLibrary.Manage.DeviceManagement.GetDeviceCommandsBySerialNumber(strSN, commandList, objErr)

            For Each cmd As eBioServerLibrary.Data.Master.DeviceCommand In commandList
                ' Each command's UniqueId placeholder is replaced with that command's own id, and
                ' commands are written back to back with no separator added here.
                cmd.DeviceCommand = cmd.DeviceCommand.ToString.Replace("UniqueId", cmd.DeviceCommandId)
                Response.Write(cmd.DeviceCommand)
            Next

        Catch ex As Exception
            Dim objErr As New eBioServerLibrary.Data.Common.ErrorObj
            eBioServerLibrary.Manage.DeviceManagement.AddDeviceErrorMessage(Request.QueryString("SN"), "from getrequest:-" + ex.Message, ex.Message, Now().ToString("yyyy-MM-dd HH:mm"), objErr)
            ' Returning here skips the final OK line, so after a caught error the device gets only
            ' what was already written.
            Return
        End Try

        Response.Write("OK" + vbLf)
        Response.Flush()
        Response.End()
    End Sub
    Public Function UpdateDeviceLastPing(ByVal SerialNumber As String) As Boolean
        Dim objErr As New eBioServerLibrary.Data.Common.ErrorObj

        Dim strNow As String = Now().ToString("yyyy-MM-dd HH:mm:ss")
        eBioServerLibrary.Manage.DeviceManagement.UpdateDeviceLastPingBySerialNumber(SerialNumber, strNow, objErr)
        If objErr.Message <> "" Then
            Return False
        End If
        Return True
    End Function
End Class
