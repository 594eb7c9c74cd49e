' Takes a device's plain-text report of command results from the POST body, one line per command
' such as ID=5&Return=0&CMD=DATA. Each line is recorded as Success or Failure, with the current
' time, through DeviceManagement.UpdateDeviceCommandStatus. Any exception stops the remaining
' lines. It is logged through AddDeviceErrorMessage with the SN query value and the raw body.
Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebParts
Imports System.Web.UI.HtmlControls
Imports System.Web.Configuration

Partial Class devicecmd
    Inherits System.Web.UI.Page
    Private Shared [Lock] As New Object()
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Tell the browser the content is Plaintext.
        Response.ContentType = "text/plain"
        Dim strPost As String

        Try
            Dim requestFromStream As System.IO.Stream
            Dim requestFromLength As Integer

            ' Create a Stream object.   
            requestFromStream = Request.InputStream
            ' Find number of bytes in stream.   
            requestFromLength = requestFromStream.Length
            ' Create a byte array. 
            Dim requestFromByteArray As Byte() = New Byte(requestFromLength) {}
            Dim arrayPos As Integer = 0
            ' Read from the input stream.
            While arrayPos < requestFromLength
                ' Read may return fewer bytes than asked for, so the position advances by what was
                ' actually read, at most 2048 bytes per call.
                arrayPos = arrayPos + requestFromStream.Read(requestFromByteArray, arrayPos, Math.Min(2048, requestFromLength - arrayPos))
            End While
            strPost = System.Text.Encoding.ASCII.GetString(requestFromByteArray)
            Dim objErr As New eBioServerLibrary.Data.Common.ErrorObj
            ' Here you can parse the response string to get how your device did to your query
            Dim pin As Integer
            Dim OutStr As String = ""
            ' Turns bare LF and CRLF endings both into CRLF without doubling CR: "a" LF "b" CRLF
            ' becomes "a" CRLF "b" CRLF.
            strPost = strPost.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)

            Dim lines As String() = strPost.Split(vbCrLf)
            Dim iloop As Integer
            ' The loop stops one short of the last piece, the text after the final line break.
            ' Each line drops any leftover LF before it is parsed.
            For iloop = 0 To lines.Length - 2
                lines(iloop) = lines(iloop).Replace(vbLf, "")
                ' Fields are taken by position, not by name. For "ID=5&Return=0&CMD=DATA", the ID
                ' 5 goes to UpdateDeviceCommandStatus and Return 0 gives "Success", while any
                ' other Return value gives "Failure". A non-numeric ID or Return throws to the
                ' catch, and later lines are left unrecorded.
                pin = CInt(lines(iloop).Split("&")(0).Replace("ID=", ""))
                If lines(iloop).Split("&")(1).Replace("Return=", "") = 0 Then
                    OutStr = "Success"
                    Dim strType As String = lines(iloop).Split("&")(2).Replace("CMD=", "")
                    If (strType = "DATA") Then

                    End If

                Else
                    OutStr = "Failure"
                End If

                Dim DeviceCommandStatusCaption As String = ""
                DeviceCommandStatusCaption = Now.ToString("yyyy-MM-dd HH:mm")
                eBioServerLibrary.Manage.DeviceManagement.UpdateDeviceCommandStatus(pin, OutStr, DeviceCommandStatusCaption, objErr)
            Next

        Catch ex As Exception
            Dim objErr As New eBioServerLibrary.Data.Common.ErrorObj
            ' Statuses already updated for earlier lines stay as they are; only the failure itself
            ' is logged here.
            eBioServerLibrary.Manage.DeviceManagement.AddDeviceErrorMessage(Request.QueryString("SN"), "from devicecmd:-" + ex.Message, strPost, Now.ToString("yyyy-MM-dd HH:mm"), objErr)
        End Try

    End Sub
    Public Sub DeleteEmployee(ByVal DeviceCommandId As Integer)
        Dim objErr As New eBioServerLibrary.Data.Common.ErrorObj
        Dim commandObj As New eBioServerLibrary.Data.Master.DeviceCommand

        commandObj.DeviceCommandId = DeviceCommandId
        eBioServerLibrary.Manage.DeviceManagement.GetDeviceCommandById(commandObj, objErr)
        If (objErr.Message = "") Then

            If (commandObj.Type = "Delete User") Then
                Dim UserName As String = Trim(commandObj.Title.Replace("Delete User", ""))
                objErr = New eBioServerLibrary.Data.Common.ErrorObj

            End If

        End If

    End Sub
End Class
