''' <summary>
''' Serves as the HTTP endpoint that attendance devices poll and push to, with each device
''' identified by the SN query value. Every request first records a ping for that serial number. A
''' GET then answers with the device's option block, built from the stamps the library returns for
''' it. A POST, because IsWebServiceOrApplication is set to "Web Service" on each request, saves the
''' raw body into the DeviceInfo folder as a .txt file named after the Stamp or OpStamp value.
''' UpdateLogs and UpdateOperations parse a body into attendance rows, operation log rows and user
''' or fingerprint records through the eBioServerLibrary DeviceManagement calls, and each stamp they
''' update is written after the rows it covers have been stored. The Shared fields are common to all
''' requests in the application domain, and responses end with Response.End or a redirect, so code
''' after those calls in the same method does not run.
''' </summary>
Public Class cdata
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Shared, so one instance serves every request in the application domain. Page_Load replaces
    ''' it with an empty ParallelDatabaseDetails on each request, GetParallelDatabaseExportDetails
    ''' fills it from the library, and AddMonthwiseDeviceLogs passes it to the monthwise insert
    ''' call.
    ''' </summary>
    Shared oParallelDatabaseDetails As eBioServerLibrary.Data.Master.ParallelDatabaseDetails
    ''' <summary>
    ''' Holds the library error message from the last GetParallelDatabaseExportDetails call; it
    ''' stays empty when the settings loaded without error.
    ''' </summary>
    Shared ErrorMessage As String = ""
    Private Shared [Lock] As New Object()
    ''' <summary>
    ''' Busy flag shared across requests. It is set while an upload is parsed in the Web Application
    ''' path and cleared on every exit from UpdateLogs and UpdateOperations, and WorkingTime records
    ''' when it was set so a flag left on by an aborted request can be expired.
    ''' </summary>
    Shared Working As Boolean = False
    ''' <summary>
    ''' Starts far in the past, so the first request always finds the flag stale and clears it.
    ''' </summary>
    Shared WorkingTime As DateTime = CDate("1900-01-01")
    Shared IsWebServiceOrApplication As String = ""

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim Transsucces As Boolean
        Dim objerr As New eBioServerLibrary.Data.Common.ErrorObj

        IsWebServiceOrApplication = "Web Service"
        ' Expires a busy flag older than two minutes. With WorkingTime 10:00 and Now 10:03 the
        ' difference is 3, which exceeds 2, so Working is cleared; Math.Abs also expires it if the
        ' clock moved backwards.
        If Math.Abs(DateDiff(DateInterval.Minute, WorkingTime, Now)) > 2 Then
            Working = False
        End If
        ' Each request resets the Shared settings to a new empty object, so settings loaded during
        ' an earlier request do not carry over into this one.
        oParallelDatabaseDetails = New eBioServerLibrary.Data.Master.ParallelDatabaseDetails()
        If Not IsPostBack Then
        End If

        Try
            ' Makes sure DeviceInfo exists before any POST body is written there. Any exception is
            ' ignored, and a later write failure is handled by the file-writing fallback further
            ' down.
            If Not System.IO.Directory.Exists(AppDomain.CurrentDomain.BaseDirectory + "\" + "DeviceInfo") Then
                System.IO.Directory.CreateDirectory((AppDomain.CurrentDomain.BaseDirectory + "\" + "DeviceInfo"))

            End If
        Catch ex As Exception
        End Try



        Response.ContentType = "text/plain"
        objerr = New eBioServerLibrary.Data.Common.ErrorObj()

        ' SN keys everything that follows: the ping, the stamps, the device id lookup and error
        ' logging.
        Dim serialNumber As String = Request.QueryString("SN")

        Transsucces = True
        objerr = New eBioServerLibrary.Data.Common.ErrorObj()

        If Transsucces Then

            ' A failed ping update redirects before anything else is read, so a serial whose ping
            ' update fails gets no options and has no body stored.
            If Not UpdateDeviceLastPing(serialNumber) Then
                Response.Redirect("aaaaaaaaaaa.aspx")
            End If

            '' If HTTP method GET is used then first you have to provide the device setting. 
            '' Refer the below line where device setting is provided.
            If Request.HttpMethod = "GET" Then

                Dim pushver As String = ""
                If Request.QueryString("pushver") IsNot Nothing Then
                    pushver = Request.QueryString("pushver")
                End If
                ' pushver selects which of the two option layouts SendOptionsToDevice writes; an
                ' absent value leaves it empty, which selects the plain layout.
                SendOptionsToDevice(serialNumber, pushver)

            ElseIf Request.HttpMethod = "POST" Then
                '' If HTTP method POST is used then we need to read the data send from the device.
                '' Refer the below line where data send by the device is read based on HTTP content 
                '' length.

                If IsWebServiceOrApplication = "Web Application" Then
                    ' Only one upload is parsed at a time in this path; a second request that
                    ' arrives while the flag is fresh is redirected instead of being processed.
                    If Working Then

                        Response.Redirect("aaaaaaaaaaa.aspx")


                    Else
                        Working = True
                        WorkingTime = Now
                        Dim received_buf As String = ""
                        Dim buf_len As Integer = Request.InputStream.Length
                        ' A body that is not fully buffered to the declared Content-Length is
                        ' refused with a plain error line. Working is cleared first because
                        ' Response.End stops the request here.
                        If Not (Request.InputStream.Length = Request.ContentLength) Then

                            Working = False
                            Response.Write("Error Occured" + vbCr)
                            Response.Flush()
                            Response.[End]()

                        End If
                        Dim filename As String = ""
                        If Request.QueryString("Stamp") IsNot Nothing Then
                            filename = AppDomain.CurrentDomain.BaseDirectory & "\DeviceInfo\stamp_" + Request.QueryString("Stamp").ToString() & "_" & serialNumber & "_" & Now.ToString("yyyy_MM_dd_HH_mm_ss_fffffff") & ".txt"

                            ' UpdateLogs ends the response itself after parsing, so the lines
                            ' after this If run only when it returns early on an empty body.
                            UpdateLogs()
                        ElseIf Request.QueryString("OpStamp") IsNot Nothing Then

                            filename = AppDomain.CurrentDomain.BaseDirectory & "\DeviceInfo\opstamp_" + Request.QueryString("OpStamp").ToString() & "_" & serialNumber & "_" & Now.ToString("yyyy_MM_dd_HH_mm_ss_fffffff") & ".txt"

                            ' UpdateOperations likewise ends the response on success and returns
                            ' here only when the body is empty.
                            UpdateOperations()

                        End If
                        Working = False
                        Response.Write("OK" + vbCr)
                        Response.Flush()
                        Response.[End]()
                    End If
                Else

                    Dim received_buf As String = ""
                    Dim buf_len As Integer = Request.InputStream.Length
                    If Not (Request.InputStream.Length = Request.ContentLength) Then
                        Response.Write("Error Occured" + vbCr)
                        Response.Flush()
                        Response.[End]()
                    End If

                    ' New Byte(buf_len) declares an upper bound, giving buf_len + 1 elements; the
                    ' read fills the first buf_len, so the decoded string carries one trailing
                    ' zero character after the device's last line. Each Read asks for at most 2048
                    ' bytes and never more than what remains, and the offset advances by what Read
                    ' returned.
                    Dim byteView As Byte() = New [Byte](buf_len) {}
                    Dim nBytesRead As Integer = 0
                    While (nBytesRead < buf_len)
                        nBytesRead += Request.InputStream.Read(byteView, nBytesRead, Math.Min(2048, buf_len - nBytesRead))
                    End While
                    Dim ContentLength As Integer = Request.ContentLength


                    ' Encoding.ASCII turns any byte above 127 into '?', so non-ASCII text in the
                    ' body is not kept in the saved file.
                    Dim strBody As String = System.Text.Encoding.ASCII.GetString(byteView)

                    Dim filename As String = ""
                    If Request.QueryString("Stamp") IsNot Nothing Then
                        ' The name pattern is stamp_<Stamp>_<SN>_<local time to 100 ns>.txt, or
                        ' opstamp_ for operation uploads. The fine-grained time keeps two uploads
                        ' from one device within the same second apart.
                        filename = AppDomain.CurrentDomain.BaseDirectory & "\DeviceInfo\stamp_" + Request.QueryString("Stamp").ToString() & "_" & serialNumber & "_" & Now.ToString("yyyy_MM_dd_HH_mm_ss_fffffff") & ".txt"
                    ElseIf Request.QueryString("OpStamp") IsNot Nothing Then

                        filename = AppDomain.CurrentDomain.BaseDirectory & "\DeviceInfo\opstamp_" + Request.QueryString("OpStamp").ToString() & "_" & serialNumber & "_" & Now.ToString("yyyy_MM_dd_HH_mm_ss_fffffff") & ".txt"

                    End If

                    ' Stamp, OpStamp and SN come straight from the query string, so the built path
                    ' is normalised and must resolve inside DeviceInfo. A value with .. segments
                    ' that climbs out of the folder makes the request redirect before anything is
                    ' written.
                    If filename <> "" AndAlso Not IsPathInsideFolder(filename, AppDomain.CurrentDomain.BaseDirectory & "\DeviceInfo") Then
                        Response.Redirect("aaaaaaaaaaa.aspx")
                    End If


                    Try
                        ' If the name is taken, suffixes are appended until a free name is found.
                        ' Replace works on the already-suffixed name, so the tries run x_0.txt,
                        ' then x_0_1.txt, then x_0_1_2.txt, rather than x_1.txt.
                        If System.IO.File.Exists(filename) Then
                            Dim i As Integer = 0
                            While True
                                filename = filename.Replace(".txt", "_" & i & ".txt")
                                If Not System.IO.File.Exists(filename) Then
                                    Exit While
                                End If
                                i += 1
                            End While
                        End If

                        ' Written under another name and renamed once complete: the import loop takes every
                        ' *.txt, and Mono lets it read (and delete) a file that is still being written.
                        Dim sw As System.IO.StreamWriter = System.IO.File.CreateText(filename & ".part")

                        sw.Write(strBody)
                        sw.Flush()
                        sw.Close()
                        System.IO.File.Move(filename & ".part", filename)

                    Catch ioex As Exception
                        Try
                            ' Any failure in the first attempt, including a name clash on the
                            ' move, is retried once under a _111 suffix. A second failure
                            ' redirects, so the device never receives OK for a body that was not
                            ' stored.
                            filename = filename.Replace(".txt", "_111.txt")
                            Dim sw As System.IO.StreamWriter = System.IO.File.CreateText(filename & ".part")

                            sw.Write(strBody)
                            sw.Flush()
                            sw.Close()
                            System.IO.File.Move(filename & ".part", filename)

                        Catch ioex2 As Exception
                            Response.Redirect("aaaaaaaaaaa.aspx")
                        End Try

                    End Try

                    ' OK followed by CR is the acknowledgement written back to the device; it is
                    ' sent only after the file is in place.
                    Response.Write("OK" + vbCr)
                    Response.Flush()
                    Response.[End]()


                End If
            End If
        End If


    End Sub
    ''' <summary>
    ''' Parses an upload body directly instead of saving it, choosing by the table query value:
    ''' ATTLOG bodies become attendance rows and OPERLOG bodies become operation log rows. It clears
    ''' Working on each exit and ends the response itself, so it returns to Page_Load only when the
    ''' body is empty.
    ''' </summary>
    Sub UpdateLogs()
        Dim serialNumber As String = Request.QueryString("SN")
        Dim objerr As New eBioServerLibrary.Data.Common.ErrorObj


        If True Then

            Dim received_buf As String = ""
            Dim buf_len As Integer = Request.InputStream.Length
            If Not (Request.InputStream.Length = Request.ContentLength) Then

                Working = False
                Response.Write("Error Occured" + vbCr)
                Response.Flush()
                Response.[End]()

            End If

            Dim byteView As Byte() = New [Byte](buf_len) {}
            Dim nBytesRead As Integer = 0
            Dim nRead As Integer = 1
            ' The loop also stops when Read returns 0, so a stream that is shorter than expected
            ' ends the loop instead of spinning.
            While (nBytesRead < buf_len And nRead <> 0)
                nRead = Request.InputStream.Read(byteView, nBytesRead, 2048)
                nBytesRead += nRead
            End While
            ' An empty body is not treated as an error: Working is cleared and control returns to
            ' Page_Load, which then writes OK.
            If nBytesRead = 0 Then
                Working = False
                Return
            End If

            Dim ContentLength As Integer = Request.ContentLength


            Dim strBody As String = System.Text.Encoding.ASCII.GetString(byteView)


            Dim strKey As String = Request.QueryString.GetKey(1)
            Dim strTable As String = Request.QueryString("table")

            ' ATTLOG bodies are handed to the library whole, but the device id must resolve first;
            ' a failed lookup redirects.
            If strTable = "ATTLOG" Then
                Dim strStamp As String = Request.QueryString("Stamp")
                Dim IsSuccess, IsDirty As Boolean
                IsSuccess = False
                objerr = New eBioServerLibrary.Data.Common.ErrorObj()
                Dim DeviceId As Integer = 0
                If GetDeviceIdBySerialNumber(serialNumber, DeviceId) Then
                    ' A lookup that succeeds with DeviceId 0 skips storage but still answers OK
                    ' below.
                    If DeviceId > 0 Then
                        ' AddMonthwiseDeviceLogs treats a PRIMARY KEY error as success, so a
                        ' resent batch of rows that are already stored still counts as stored.
                        If AddMonthwiseDeviceLogs(DeviceId, strBody, IsDirty, IsSuccess, serialNumber) Then
                            'ATTLOG Data - updating log record parsed so that next record can be read
                            If IsDirty Then
                                ' The stamp written is the Stamp query value sent with this
                                ' upload; a failed stamp update redirects so the device does not
                                ' get OK.
                                If Not UpdateDeviceTransactionStamp(serialNumber, strStamp) Then
                                    Working = False
                                    Response.Redirect("aaaaaaaaaaa.aspx")
                                End If

                            End If
                        Else
                            Working = False
                            Response.Redirect("aaaaaaaaaaa.aspx")
                        End If

                    End If
                Else

                    Working = False
                    Response.Redirect("aaaaaaaaaaa.aspx")
                End If


                received_buf = "OK:1" + vbCr


            ElseIf strTable = "OPERLOG" Then

                Dim strOpStamp As String = Request.QueryString("OpStamp")

                ' OPERLOG rows arriving through this path are only logged. User and fingerprint
                ' records in the body are not applied here and no OpStamp is updated, unlike in
                ' UpdateOperations.
                If Not AddDeviceOperationLogs(strBody, serialNumber) Then
                    Working = False
                    Response.Redirect("aaaaaaaaaaa.aspx")
                End If


                received_buf = "OK:1" + vbCr


            End If


            ' Reached for both tables and for any other table value, which gets OK without
            ' anything being stored.
            Working = False
            Response.Write("OK" + vbCr)
            Response.Flush()
            Response.[End]()


        End If
    End Sub
    ''' <summary>
    ''' Handles an OpStamp upload in three steps in a fixed order: store each OPLOG line, apply
    ''' user, fingerprint and delete records through ExecuteOperation, then advance the device's
    ''' OpStamp. Any failed step clears Working and redirects. Because the stamp update comes last,
    ''' a failed batch leaves the stored OpStamp, which SendOptionsToDevice reads back for the
    ''' device, where it was.
    ''' </summary>
    Sub UpdateOperations()

        Dim serialNumber As String = Request.QueryString("SN")
        Dim objerr As New eBioServerLibrary.Data.Common.ErrorObj


        If True Then

            Dim received_buf As String = ""
            Dim buf_len As Integer = Request.InputStream.Length
            If Not (Request.InputStream.Length = Request.ContentLength) Then

                Working = False
                Response.Write("Error Occured" + vbCr)
                Response.Flush()
                Response.[End]()

            End If

            Dim byteView As Byte() = New [Byte](buf_len) {}
            Dim nBytesRead As Integer = 0
            Dim nRead As Integer = 1
            While (nBytesRead < buf_len And nRead <> 0)
                nRead = Request.InputStream.Read(byteView, nBytesRead, 2048)
                nBytesRead += nRead
            End While
            If nBytesRead = 0 Then
                Working = False
                Return
            End If

            Dim ContentLength As Integer = Request.ContentLength


            Dim strBody As String = System.Text.Encoding.ASCII.GetString(byteView)


            Dim strKey As String = Request.QueryString.GetKey(1)


            Dim strOpStamp As String = Request.QueryString("OpStamp")

            If Not AddDeviceOperationLogs(strBody, serialNumber) Then
                Working = False
                Response.Redirect("aaaaaaaaaaa.aspx")
            End If


            Dim strEmployeeData As String = Mid(strBody, 1, 8)


            If Not ExecuteOperation(serialNumber, strBody) Then
                Working = False
                Response.Redirect("aaaaaaaaaaa.aspx")
            End If

            objerr = New eBioServerLibrary.Data.Common.ErrorObj()

            ' The stamp written is the OpStamp query value that arrived with this upload.
            If UpdateDeviceOpStamp(serialNumber, strOpStamp) Then

            Else
                Working = False
                Response.Redirect("aaaaaaaaaaa.aspx")
            End If
            received_buf = "OK:1" + vbCr
            Working = False
            Response.Write("OK" + vbCr)
            Response.Flush()
            Response.[End]()


        End If
    End Sub

    ''' <summary>
    ''' Normalises both paths with GetFullPath, which resolves . and .. segments, then checks a
    ''' case-insensitive prefix. The folder gets exactly one trailing separator, so
    ''' C:\app\DeviceInfoX\a.txt does not count as inside C:\app\DeviceInfo. Any exception from an
    ''' invalid path yields False, which the caller treats as outside.
    ''' </summary>
    Private Function IsPathInsideFolder(ByVal path As String, ByVal folder As String) As Boolean
        Try
            Dim fullFolder As String = System.IO.Path.GetFullPath(folder).TrimEnd("\"c, "/"c) & System.IO.Path.DirectorySeparatorChar
            Dim fullPath As String = System.IO.Path.GetFullPath(path)
            Return fullPath.StartsWith(fullFolder, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the bytes as code page 936 text and returns a .NET string; the round trip through
    ''' UTF-8 bytes yields the same text as decoding with code page 936 directly.
    ''' </summary>
    Public Function GB2312ToUTF8(ByVal toConv As Byte()) As String


        '创建UTF-8文字编码对象
        Dim utf8 As System.Text.Encoding = System.Text.Encoding.UTF8
        '创建gb2312的文字编码对象
        Dim gb2312 As System.Text.Encoding = System.Text.Encoding.GetEncoding(936)

        '把信息从gb2312编码转后utf-8编码
        Dim utf8Bytes As Byte() = System.Text.Encoding.Convert(gb2312, utf8, toConv)

        Dim utf8String As String = System.Text.Encoding.UTF8.GetString(utf8Bytes)


        Return utf8String

    End Function

    ''' <summary>
    ''' Stores one operation log row per line whose first tab field contains OPLOG. For a line
    ''' starting with OPLOG 9, LogType becomes 9 through an implicit String to Integer conversion,
    ''' and the third field is parsed as the time and reformatted to yyyy-MM-dd HH:mm:ss. Other
    ''' lines are skipped, and the first library error logs the line with the whole body and returns
    ''' False.
    ''' </summary>
    Public Function AddDeviceOperationLogs(ByVal strdata As String, ByVal SerialNo As String) As Boolean
        Dim lines As String()
        Dim line As String() = Nothing

        Dim objerr As New eBioServerLibrary.Data.Common.ErrorObj()

        Dim LogType As Integer = 0
        Dim LogDate As String = ""
        Dim LogTime As String = ""


        Dim i As Integer = 0


        ' Lines may end in LF or CRLF. Turning every LF into CRLF and splitting on CR leaves each
        ' later line starting with an LF, and CRLF endings also produce empty pieces, which fail
        ' the OPLOG test. The last piece is whatever follows the final line break, and the loop
        ' skips it by stopping at Length - 2: for a LF b LF the pieces are "a", LF+"b" and a final
        ' LF, so only the first two are processed.
        strdata = strdata.Replace(vbLf, vbCrLf)

        lines = strdata.Split(vbCr)
        For i = 0 To lines.Length - 2

            line = lines(i).Split(vbTab)
            If line(0).Contains("OPLOG") Then
                LogType = line(0).Replace("OPLOG ", "")

                LogDate = CDate(line(2)).ToString("yyyy-MM-dd HH:mm:ss")


                eBioServerLibrary.Manage.DeviceManagement.AddDeviceOperationLogs(LogType, LogDate, SerialNo, objerr)

                If ErrorOccured(objerr, lines(i) & "/" & strdata) Then
                    Return False
                End If

            End If

        Next
        Return True

    End Function


    ''' <summary>
    ''' Writes the current server time, formatted yyyy-MM-dd HH:mm:ss, as the device's last ping,
    ''' and reports success as an empty error message.
    ''' </summary>
    Public Function UpdateDeviceLastPing(ByVal SerialNumber As String) As Boolean
        Dim IsUpdated As Boolean
        Dim objerr As New eBioServerLibrary.Data.Common.ErrorObj
        Dim strStartDate As String = Now.ToString("yyyy-MM-dd HH:mm:ss")

        eBioServerLibrary.Manage.DeviceManagement.UpdateDeviceLastPingBySerialNumber(SerialNumber, strStartDate, objerr)

        If Not objerr.Message = "" Then

            IsUpdated = False
        Else
            IsUpdated = True
        End If

        Return IsUpdated

    End Function
    ''' <summary>
    ''' Success means the library left objerr.Message empty; any message, including a PRIMARY KEY
    ''' one, counts as failure here, unlike in ErrorOccured.
    ''' </summary>
    Public Function UpdateDeviceTransactionStamp(ByVal SerialNumber As String, ByVal TransactionStamp As String) As Boolean
        Dim IsUpdated As Boolean
        Dim objerr As New eBioServerLibrary.Data.Common.ErrorObj


        eBioServerLibrary.Manage.DeviceManagement.UpdateDeviceTransactionStampBySerialNumber(SerialNumber, TransactionStamp, objerr)

        If Not objerr.Message = "" Then

            IsUpdated = False
        Else
            IsUpdated = True
        End If

        Return IsUpdated

    End Function


    ''' <summary>
    ''' Uses the same empty-message test as UpdateDeviceTransactionStamp, applied to the operation
    ''' stamp.
    ''' </summary>
    Public Function UpdateDeviceOpStamp(ByVal SerialNumber As String, ByVal OpStamp As String) As Boolean
        Dim IsUpdated As Boolean
        Dim objerr As New eBioServerLibrary.Data.Common.ErrorObj


        eBioServerLibrary.Manage.DeviceManagement.UpdateDeviceOpStampBySerialNumber(SerialNumber, OpStamp, objerr)

        If Not objerr.Message = "" Then

            IsUpdated = False
        Else
            IsUpdated = True
        End If

        Return IsUpdated

    End Function

    ''' <summary>
    ''' DeviceId is passed to the library lookup and returned ByRef. True only means that no error
    ''' message came back, so the caller still checks DeviceId &gt; 0.
    ''' </summary>
    Public Function GetDeviceIdBySerialNumber(ByVal SerialNumber As String, ByRef DeviceId As Integer) As Boolean
        Dim IsSuccess As Boolean


        Dim objerr As New eBioServerLibrary.Data.Common.ErrorObj

        eBioServerLibrary.Manage.DeviceManagement.GetDeviceIdBySerialNumber(SerialNumber, DeviceId, objerr)

        If Not objerr.Message = "" Then

            IsSuccess = False
        Else
            IsSuccess = True
        End If

        Return IsSuccess

    End Function

    ''' <summary>
    ''' Stores attendance lines one by one. The tab fields are employee code, time and punch type,
    ''' with the work code in the fifth field; type 0 maps to in and anything else to out. After
    ''' each row it looks up the employee and, when the parallel export is enabled in ViewState and
    ''' no export error has been recorded yet, copies the row out through
    ''' UploadLogsToParallelDatabase. Any exception logs the current line and returns False.
    ''' </summary>
    Public Function AddDeviceLogs(ByVal DeviceId As Integer, ByVal strData As String, ByRef IsErrorOccured As Boolean) As Boolean


        Dim lines As String()
        Dim line As String() = Nothing


        Dim objdevlogs As eBioServerLibrary.Data.Master.DeviceLogs


        Dim objerr As eBioServerLibrary.Data.Common.ErrorObj


        Dim LogType As String = ""

        Dim i As Integer = 0


        strData = strData.Replace(vbLf, vbCrLf)

        lines = strData.Split(vbCr)
        Try
            For i = 0 To lines.Length - 2
                Dim IsDublicate As Boolean = False
                lines(i) = lines(i).Replace(vbTab, vbTab)
                line = lines(i).Split(vbTab)

                objdevlogs = New eBioServerLibrary.Data.Master.DeviceLogs
                objerr = New eBioServerLibrary.Data.Common.ErrorObj

                objdevlogs.DeviceEmpCode = Trim(line(0))
                objdevlogs.DeviceEmpCode = objdevlogs.DeviceEmpCode.Replace(vbLf, "")
                objdevlogs.LogDateInString = CDate(line(1)).ToString("yyyy-MM-dd HH:mm:ss")
                LogType = line(2)
                objdevlogs.PunchDirectionId = LogType
                If LogType = "0" Then
                    objdevlogs.DeviceDirection = "in"
                Else
                    objdevlogs.DeviceDirection = "out"
                End If
                ' A line with fewer than five fields throws on line(4), and the catch gives such a
                ' row work code 0.
                Try
                    objdevlogs.WorkCode = Trim(line(4))
                Catch ex As Exception
                    objdevlogs.WorkCode = "0"
                End Try


                objdevlogs.DeviceId = DeviceId

                ' DownloadDate records server time to the minute, separately from the punch time.
                objdevlogs.DownloadDate = Now.ToString("yyyy-MM-dd HH:mm")

                eBioServerLibrary.Manage.DeviceManagement.AddDeviceLogsForWeb(objdevlogs, objerr)

                If ErrorOccured(objerr, lines(i) & "/" & strData) Then
                    Return False
                End If

                If objerr.Message = "duplicate" Then
                    IsDublicate = True
                End If

                objerr = New eBioServerLibrary.Data.Common.ErrorObj
                Dim Employee As Integer
                Dim empcode As String = objdevlogs.DeviceEmpCode


                Dim AliasName As String = ""
                Dim ExtCode As Integer = 0

                eBioServerLibrary.Manage.DeviceManagement.getEmployeeIdbyDeviceCodeForWeb(empcode, 1, Employee, objerr, AliasName, ExtCode)

                If Not objerr.Message = "" Then
                    Return False
                End If

                ' ViewState("ErrorMessage") is Nothing until the first upload, and Nothing = "" is
                ' True in VB, so the first row is exported. Once an upload stores a non-empty
                ' message, later rows in the same call skip the export.
                If DirectCast(ViewState("oParallelDatabaseDetails"), eBioServerLibrary.Data.Master.ParallelDatabaseDetails).IsParallelDatabaseDowload <> 0 AndAlso ViewState("ErrorMessage") = "" Then
                    '' If Employee exists AND Data is New then export to parallel dabase
                    UploadLogsToParallelDatabase(objdevlogs)
                End If


            Next
        Catch ex As Exception
            objerr = New eBioServerLibrary.Data.Common.ErrorObj()
            objerr.Message = "AddDeviceLogsToDB: " & ex.Message
            ErrorOccured(objerr, lines(i) & "/" & strData)
            Return False
        End Try
        Return True


    End Function


    ''' <summary>
    ''' Passes the whole ATTLOG body to the library's monthwise insert together with the Shared
    ''' parallel export settings; isDirty is handed to that call and returned ByRef. A PRIMARY KEY
    ''' message counts as success and ErrorOccured does not log it either, so duplicate rows are
    ''' neither reported nor treated as failure. Any other message is logged with the body and
    ''' returns False.
    ''' </summary>
    Public Function AddMonthwiseDeviceLogs(ByVal DeviceId As Integer, ByVal strData As String, ByRef isDirty As Boolean, ByRef IsErrorOccured As Boolean, ByVal SerialNo As String) As Boolean


        Dim objerr As New eBioServerLibrary.Data.Common.ErrorObj

        eBioServerLibrary.Manage.DeviceManagement.AddDeviceLogsForWebMonthwise(DeviceId, strData, isDirty, objerr, oParallelDatabaseDetails, SerialNo)

        If Not objerr.Message = "" Then
            ErrorOccured(objerr, strData)
            If objerr.Message.Contains("PRIMARY KEY") Then
                Return True
            Else
                Return False
            End If
        Else
            Return True
        End If

    End Function
    ''' <summary>
    ''' Loads the export settings into a new object and publishes both it and its error message to
    ''' the Shared fields; an exception leaves both fields as they were.
    ''' </summary>
    Public Sub GetParallelDatabaseExportDetails()
        Dim objpdb As New eBioServerLibrary.Data.Master.ParallelDatabaseDetails()
        Dim objerr As New eBioServerLibrary.Data.Common.ErrorObj

        Try
            eBioServerLibrary.Manage.DeviceManagement.GetParallelDatabaseDetailsForWeb(objpdb, objerr)
            oParallelDatabaseDetails = objpdb
            ErrorMessage = objerr.Message
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Builds an INSERT and an existence SELECT for the configured external table from the column
    ''' names in the ViewState settings, then hands both to the library with the employee code as
    ''' the one bound parameter. Only the employee code goes through a ? placeholder; dates,
    ''' direction values, work code and reserved values are written into the text. Errors are kept
    ''' in ViewState("ErrorMessage") for AddDeviceLogs to check.
    ''' </summary>
    Public Sub UploadLogsToParallelDatabase(ByVal objDeviceLogs As eBioServerLibrary.Data.Master.DeviceLogs)
        ViewState("ErrorMessage") = ""
        Dim strInsertQuery As String = ""
        Dim strSelectQuery As String

        Dim strConnectionString As String
        Dim strProviderName As String
        Dim strPassword As String

        Dim strDataSource As Object
        Dim objerr As eBioServerLibrary.Data.Common.ErrorObj

        Dim Direction As String
        Dim strEmployeeCode As String = Nothing

        ' A nine-character device code loses its first character, so 012345678 becomes 12345678;
        ' codes of other lengths pass unchanged.
        If objDeviceLogs.DeviceEmpCode.Length = 9 Then
            objDeviceLogs.DeviceEmpCode = objDeviceLogs.DeviceEmpCode.Substring(1)
        End If
        ' This local hides the Shared field of the same name, so the export uses the settings kept
        ' in ViewState, not the Shared object.
        Dim oParallelDatabaseDetails As eBioServerLibrary.Data.Master.ParallelDatabaseDetails = DirectCast(ViewState("oParallelDatabaseDetails"), eBioServerLibrary.Data.Master.ParallelDatabaseDetails)

        Try
            strInsertQuery = "Insert Into " & oParallelDatabaseDetails.TableName & "("

            strSelectQuery = "Select 1 from " & oParallelDatabaseDetails.TableName

            objerr = New eBioServerLibrary.Data.Common.ErrorObj()
            ' Each configured column adds its name to the INSERT list and, for the key columns, a
            ' condition to the SELECT. The value list below follows the same order of checks so
            ' that names and values line up.
            If oParallelDatabaseDetails.EmployeeCode <> "" Then
                strInsertQuery &= oParallelDatabaseDetails.EmployeeCode & ","

                strSelectQuery &= " where " & oParallelDatabaseDetails.EmployeeCode & "=?"
                strEmployeeCode = objDeviceLogs.DeviceEmpCode
            End If
            If oParallelDatabaseDetails.LogDateTime <> "" Then
                strInsertQuery &= oParallelDatabaseDetails.LogDateTime & ","
                ' The date, datetime and time conditions all reuse the stored punch time,
                ' reformatted with that column's own format string and quoted as text.
                strSelectQuery &= " and " & oParallelDatabaseDetails.LogDateTime & "='" & CDate(objDeviceLogs.LogDateInString).ToString(oParallelDatabaseDetails.LogDateTimeFormat) & "'"
            End If


            If oParallelDatabaseDetails.LogDate <> "" Then
                strInsertQuery &= oParallelDatabaseDetails.LogDate & ","
                strSelectQuery &= " and " & oParallelDatabaseDetails.LogDate & "='" & CDate(objDeviceLogs.LogDateInString).ToString(oParallelDatabaseDetails.LogDateFormat) & "'"
            End If
            If oParallelDatabaseDetails.LogTime <> "" Then
                strInsertQuery &= oParallelDatabaseDetails.LogTime & ","
                strSelectQuery &= " and " & oParallelDatabaseDetails.LogTime & "='" & CDate(objDeviceLogs.LogDateInString).ToString(oParallelDatabaseDetails.LogTimeFormat) & "'"
            End If
            If oParallelDatabaseDetails.Direction <> "" Then
                strInsertQuery &= oParallelDatabaseDetails.Direction & ","

            End If
            If oParallelDatabaseDetails.WorkCode <> "" Then
                strInsertQuery &= oParallelDatabaseDetails.WorkCode & ","
            End If
            If oParallelDatabaseDetails.IsReservedField1 <> 0 AndAlso oParallelDatabaseDetails.ReservedField1 <> "" Then
                strInsertQuery &= oParallelDatabaseDetails.ReservedField1 & ","
            End If
            If oParallelDatabaseDetails.IsReservedField2 <> 0 AndAlso oParallelDatabaseDetails.ReservedField2 <> "" Then
                strInsertQuery &= oParallelDatabaseDetails.ReservedField2 & ","
            End If
            ' Every branch appends a trailing comma, so the last one is cut before the list is
            ' closed. With EmployeeCode EmpNo, LogDateTime PunchAt and Direction Dir, the result
            ' is Insert Into T(EmpNo,PunchAt,Dir) Values(?,'<formatted time>','<InValue or
            ' OutValue>').
            strInsertQuery = strInsertQuery.Remove(strInsertQuery.LastIndexOf(","))
            strInsertQuery &= ") "
            strInsertQuery &= "Values("
            If oParallelDatabaseDetails.EmployeeCode <> "" Then
                strInsertQuery &= "?,"
            End If
            If oParallelDatabaseDetails.LogDateTime <> "" Then
                strInsertQuery &= "'" & CDate(objDeviceLogs.LogDateInString).ToString(oParallelDatabaseDetails.LogDateTimeFormat) & "',"
            End If
            If oParallelDatabaseDetails.LogDate <> "" Then
                strInsertQuery &= "'" & CDate(objDeviceLogs.LogDateInString).ToString(oParallelDatabaseDetails.LogDateFormat) & "',"
            End If
            If oParallelDatabaseDetails.LogTime <> "" Then
                strInsertQuery &= "'" & CDate(objDeviceLogs.LogDateInString).ToString(oParallelDatabaseDetails.LogTimeFormat) & "',"
            End If
            If oParallelDatabaseDetails.Direction <> "" Then
                Direction = ""
                ' IIf picks InValue for rows marked in and OutValue for everything else, matching
                ' the 0-or-other mapping in AddDeviceLogs.
                strInsertQuery = strInsertQuery + "'" + IIf(objDeviceLogs.DeviceDirection = "in", oParallelDatabaseDetails.InValue, oParallelDatabaseDetails.OutValue) + "',"
            End If
            If oParallelDatabaseDetails.WorkCode <> "" Then

                ' The work code and reserved values are appended without quotes, so they enter the
                ' statement exactly as stored.
                strInsertQuery &= objDeviceLogs.WorkCode & ","
            End If
            If oParallelDatabaseDetails.IsReservedField1 <> 0 AndAlso oParallelDatabaseDetails.ReservedField1 <> "" Then
                strInsertQuery &= oParallelDatabaseDetails.ReservedField1Value & ","
            End If
            If oParallelDatabaseDetails.IsReservedField2 <> 0 AndAlso oParallelDatabaseDetails.ReservedField2 <> "" Then

                strInsertQuery &= oParallelDatabaseDetails.ReservedField2Value & ","
            End If
            strInsertQuery = strInsertQuery.Remove(strInsertQuery.LastIndexOf(","))
            strInsertQuery &= ") "

            strConnectionString = ""
            strProviderName = ""

            ' Decrypts the stored password with the library's Encryption64 helper before it is
            ' placed in the connection string.
            strPassword = eBioServerLibrary.Utilities.Encryption64.Decrypt(oParallelDatabaseDetails.DatabasePassword, "YOUR_ENCRYPTION_KEY")
            ' The connection string depends on DatabaseType. Oracle uses the OraOLEDB provider
            ' with an inline descriptor built from server, port and service. MS SQL Server uses
            ' sqloledb with a SQL login when a user name is set and integrated security otherwise.
            ' My Sql uses the MySQL ODBC 5.1 driver, and any other type leaves the string empty.
            If oParallelDatabaseDetails.DatabaseType = "Oracle" Then
                strProviderName = "OraOLEDB.Oracle"
                strDataSource = "(DESCRIPTION=(ADDRESS_LIST=(ADDRESS=(PROTOCOL=TCP)(HOST=" & oParallelDatabaseDetails.ServerName & ")(PORT=" & oParallelDatabaseDetails.Port & ")))(CONNECT_DATA=(SERVICE_NAME=" & oParallelDatabaseDetails.Service & ")))"
                strConnectionString = "Provider=" + strProviderName + ";" + "User ID= " + Trim(oParallelDatabaseDetails.DatabaseUserName) + ";" + "password= " + strPassword + ";" + "Data Source= " + strDataSource

            ElseIf oParallelDatabaseDetails.DatabaseType = "MS SQL Server" Then
                ' IIf only decides which branch builds the string; both branches then set the
                ' provider to sqloledb.
                strProviderName = IIf(oParallelDatabaseDetails.DatabaseUserName = "", "Windows Authentication", "SQL Server Authentication")

                If strProviderName <> "Windows Authentication" Then
                    strProviderName = "sqloledb"
                    strConnectionString = "Provider=" & strProviderName & ";" & "Server=" & oParallelDatabaseDetails.ServerName & ";" & "database=" & oParallelDatabaseDetails.DatabaseName & ";" & "uid=" & oParallelDatabaseDetails.DatabaseUserName & ";" & "password=" & strPassword
                Else
                    strProviderName = "sqloledb"
                    strConnectionString = "Provider=" & strProviderName & ";" & "Server=" & oParallelDatabaseDetails.ServerName & ";" & "database=" & oParallelDatabaseDetails.DatabaseName & ";" & "Integrated Security  = true;Integrated Security  = sspi"
                End If


            ElseIf oParallelDatabaseDetails.DatabaseType = "My Sql" Then
                'ODBC
                strConnectionString = "DRIVER={MySQL ODBC 5.1 Driver};" & "SERVER=" & oParallelDatabaseDetails.ServerName & ";" & "Port=" & oParallelDatabaseDetails.Port & ";" & "DATABASE=" & oParallelDatabaseDetails.DatabaseName & ";" & "UID=" & oParallelDatabaseDetails.DatabaseUserName & ";" & "PASSWORD=" & strPassword & ";"

            End If

            objerr.Message = ""

            ' MySQL goes through a separate library call; every other type, Oracle and SQL Server
            ' included, uses the OLE DB call.
            If oParallelDatabaseDetails.DatabaseType = "My Sql" Then

                eBioServerLibrary.Manage.DeviceManagement.AddDeviceLogsToParallelMySqlDatabase(strInsertQuery, strSelectQuery, strConnectionString, objerr, strEmployeeCode)
            Else
                eBioServerLibrary.Manage.DeviceManagement.AddDeviceLogsToParallelDatabase(strInsertQuery, strSelectQuery, strConnectionString, objerr, strEmployeeCode)
            End If

            ViewState("ErrorMessage") = objerr.Message

        Catch ex As Exception
            ' An exception while building or sending the statements is stored for AddDeviceLogs to
            ' see, and it is logged against the SN together with the INSERT text built so far.
            ViewState("ErrorMessage") = ex.Message
            Dim objErrorLog As New eBioServerLibrary.Data.Common.ErrorObj()
            eBioServerLibrary.Manage.DeviceManagement.AddDeviceErrorMessage(Request.QueryString("SN"), "Parallel Database export Error:- " & ex.Message, strInsertQuery, Now.ToString("yyyy-MM-dd HH:mm"), objErrorLog)

        End Try

    End Sub
    ''' <summary>
    ''' Answers a device's GET with key=value lines separated by CR and ending in a blank line,
    ''' where Stamp and OpStamp carry the stamps read back from the library. A lookup error
    ''' redirects instead. There are two layouts: a plain one when PushVersion is empty, and a
    ''' versioned one with per-table ATTLOGStamp and OPERLOGStamp keys, followed by ok, when it is
    ''' set.
    ''' </summary>
    Public Sub SendOptionsToDevice(ByVal SerialNumber As String, ByVal PushVersion As String)
        Dim objerr As New eBioServerLibrary.Data.Common.ErrorObj
        Dim objDevice As New eBioServerLibrary.Data.Master.Device()
        Dim LogStamp As String = ""
        Dim OpLogStamp As String = ""
        Dim Textwritten As String

        ' This default is kept when the lookup leaves TimeZone unchanged, and it is written as the
        ' TimeZone option.
        Dim TimeZone As String = "330"


        eBioServerLibrary.Manage.DeviceManagement.GetDeviceTransactionStampAndOpStampAndTimeZoneBySerialNumber(SerialNumber, LogStamp, TimeZone, OpLogStamp, objerr)

        If ErrorOccured(objerr, "") Then
            Response.Redirect("aaaaaaaaaaa.aspx")

        End If

        Textwritten = "GET OPTION FROM: " & SerialNumber & vbCr

        ' An OpStamp of 0 forces the plain layout even when the device sent pushver.
        If OpLogStamp = "0" Then
            PushVersion = ""
        End If

        If PushVersion = "" Then
            Response.Write("Stamp=" & LogStamp & vbCr)
            Response.Write("OpStamp=" & OpLogStamp & vbCr)
            Response.Write("PhotoStamp=" & OpLogStamp & vbCr)
            Response.Write("ErrorDelay=60" & vbCr)
            Response.Write("Delay=30" & vbCr)
            Response.Write("TransTimes=18:20;18:25" & vbCr)
            Response.Write("TransInterval=1" & vbCr)
            Response.Write("TransFlag=111111100000" & vbCr)
            Response.Write("Realtime=1" & vbCr) 'could be (0 or 1) 2012-10-04
            Response.Write("TimeOut=60" & vbCr)
            Response.Write("TimeZone=" & TimeZone & vbCr)
            Response.Write("Encrypt=0" & vbCr & vbCr)
        Else
            ' In the versioned layout, a LogStamp of 0 sends 0 for the ATTLOG keys and 9999 for
            ' OpStamp and OPERLOGStamp. Otherwise Stamp and OpStamp carry the stored values and
            ' OPERLOGStamp stays 9999.
            If LogStamp = "0" Then
                Response.Write("Stamp=" & LogStamp & vbCr)

                Response.Write("ATTLOGStamp=" & LogStamp & vbCr)
                Response.Write("OpStamp=9999" & vbCr)
                Response.Write("OPERLOGStamp=9999" & vbCr)
            ElseIf OpLogStamp = "0" Then
                Response.Write("Stamp=9999" & vbCr)

                Response.Write("ATTLOGStamp=9999" & vbCr)
                Response.Write("OpStamp=" & OpLogStamp & vbCr)
                Response.Write("OPERLOGStamp=9999" & vbCr)
            Else
                Response.Write("Stamp=" & LogStamp & vbCr)

                Response.Write("ATTLOGStamp=" & LogStamp & vbCr)
                Response.Write("OpStamp=" & OpLogStamp & vbCr)
                Response.Write("OPERLOGStamp=9999" & vbCr)
            End If
            Response.Write("ATTPHOTOStamp=9999" & vbCr)
            Response.Write("ErrorDelay=60" & vbCr)
            Response.Write("Delay=30" & vbCr)
            Response.Write("TransTimes=18:20;18:30" & vbCr)
            Response.Write("TransInterval=1" & vbCr)
            Response.Write("TransFlag=111111100000" & vbCr)
            Response.Write("TimeOut=60" & vbCr)
            Response.Write("TimeZone=" & TimeZone & vbCr)
            Response.Write("Realtime=1" & vbCr) 'could be (0 or 1) 2012-10-04
            Response.Write("Encrypt=0" & vbCr & vbCr)
            Response.Write("ok")
        End If

        ' Response.End stops the request here, so Page_Load does nothing after calling this
        ' method.
        Response.Flush()
        Response.[End]()
    End Sub


    ''' <summary>
    ''' Returns True when objErrorObj carries a non-empty message, and logs that message with the
    ''' SN, the given data and the server time to the minute. Messages containing PRIMARY KEY return
    ''' False without logging, so duplicate-key failures are treated as if nothing went wrong. The
    ''' same ErrorObj is handed to the logging call.
    ''' </summary>
    Public Function ErrorOccured(ByVal objErrorObj As eBioServerLibrary.Data.Common.ErrorObj, ByVal StrData As String) As Boolean
        If objErrorObj.Message.Contains("PRIMARY KEY") Then
            Return False
        End If


        If Not objErrorObj.Message = "" Then
            eBioServerLibrary.Manage.DeviceManagement.AddDeviceErrorMessage(Request.QueryString("SN"), objErrorObj.Message, StrData, Now.ToString("yyyy-MM-dd HH:mm"), objErrorObj)

            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Applies an operation upload line by line, choosing the handler from the first tab field:
    ''' USER PIN lines save employee details, FP PIN lines save a fingerprint template, OPLOG 9
    ''' lines go to DeleteUsersByUserpin and OPLOG 13 lines go to DeleteAllUsers. Other lines are
    ''' ignored, and the first handler that returns False stops the loop with False. Lines are split
    ''' as in AddDeviceOperationLogs, so the last piece is skipped.
    ''' </summary>
    Public Function ExecuteOperation(ByVal SerialNumber As String, ByVal strData As String) As Boolean
        Dim lines As String()
        Dim strDeviceOperation As String()


        Dim i As Integer = 0

        strData = strData.Replace(vbLf, vbCrLf)

        lines = strData.Split(vbCr)
        For i = 0 To lines.Length - 2
            strDeviceOperation = lines(i).Split(vbTab)
            If strDeviceOperation(0).Contains("USER PIN") Then
                If Not AddUsers(SerialNumber, lines(i)) Then
                    Return False
                End If
            ElseIf strDeviceOperation(0).Contains("FP PIN") Then
                If Not AddUserFPs(lines(i)) Then
                    Return False
                End If
            ElseIf strDeviceOperation(0).Contains("OPLOG 9") Then
                If Not DeleteUsersByUserpin(lines(i)) Then
                    Return False
                End If

            ElseIf strDeviceOperation(0).Contains("OPLOG 13") Then
                If Not DeleteAllUsers() Then
                    Return False
                End If
            End If




        Next
        Return True
    End Function


    ''' <summary>
    ''' Makes no library call; its result comes only from a freshly created ErrorObj passed to
    ''' ErrorOccured.
    ''' </summary>
    Public Function DeleteAllUsers() As Boolean
        Dim objerr As eBioServerLibrary.Data.Common.ErrorObj

        objerr = New eBioServerLibrary.Data.Common.ErrorObj()

        If ErrorOccured(objerr, "") Then
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Turns a USER PIN record into an employee bio save. The PIN becomes the device code, the
    ''' second tab field becomes the name, and Passwd, Card, Grp and Pri are picked out by key
    ''' wherever they appear among the fields. The employee id is looked up by device code and
    ''' passed to SaveEmployeeBioForWeb with an empty template list, BioVer 9 and -1 as the last
    ''' argument. Any exception is logged with the current piece and the whole record and returns
    ''' False.
    ''' </summary>
    Public Function AddUsers(ByVal SerialNo As String, ByVal strData As String) As Boolean

        Dim strUserData As String()
        Dim strEmployeeData As String()


        Dim objEmp As eBioServerLibrary.Data.Master.Employee

        Dim objerr As eBioServerLibrary.Data.Common.ErrorObj

        Dim Password As String = ""
        Dim Privilege As String = ""
        Dim Cardnumber As String = ""
        Dim GroupId As String = ""
        Dim Face As String = ""
        Dim BioVer As String
        Dim arrFP As ArrayList
        Dim i As Integer

        BioVer = "9"
        arrFP = New ArrayList


        strData = strData.Replace(vbLf, vbCrLf)

        strUserData = strData.Split(vbCr)

        ''Data Format 

        ''USER PIN=1<TAB>Name=User1</T>Passwd=<T>Card=1970954</T>Grp=1</T>TZ=0000000000000000<T>Pri=0

        Try

            While (i < strUserData.Length)
                ' The split on = only tests whether the piece starts a user record; the real
                ' fields come from the tab split below.
                strEmployeeData = strUserData(i).Split("=")
                If strEmployeeData(0).Contains("USER PIN") Then
                    strUserData(i) = strUserData(i).Replace(vbTab, vbTab)

                    strEmployeeData = strUserData(i).Split(vbTab)


                    objEmp = New eBioServerLibrary.Data.Master.Employee

                    objerr = New eBioServerLibrary.Data.Common.ErrorObj

                    ' For the sample line the device code becomes 1 and the name User1. The LF
                    ' stripped here is the one the CR split leaves in front of a line.
                    objEmp.DeviceCode = strEmployeeData(0).Replace("USER PIN=", "")
                    objEmp.DeviceCode = Trim(objEmp.DeviceCode.Replace(vbLf, ""))


                    objEmp.EmployeeName = Trim(strEmployeeData(1).Replace("Name=", ""))

                    Dim j As Integer = 0
                    Try
                        ' Keys are tested with Contains in the order Passwd, Card, Grp, Pri, and
                        ' the first match decides what a field is taken as.
                        While j < strEmployeeData.Length
                            If strEmployeeData(j).Contains("Passwd=") Then
                                Password = strEmployeeData(j).Replace("Passwd=", "")
                            ElseIf strEmployeeData(j).Contains("Card=") Then
                                Cardnumber = strEmployeeData(j).Replace("Card=", "")
                            ElseIf strEmployeeData(j).Contains("Grp=") Then
                                GroupId = strEmployeeData(j).Replace("Grp=", "")
                            ElseIf strEmployeeData(j).Contains("Pri=") Then
                                Privilege = strEmployeeData(j).Replace("Pri=", "")
                            End If
                            j += 1
                        End While
                    Catch ex As Exception
                    End Try
                    Dim Employee As Integer = 0
                    ' Employee stays 0 if the lookup finds nothing. The lookup's own error object
                    ' is then replaced, so only the outcome of the save is checked.
                    eBioServerLibrary.Manage.DeviceManagement.getEmployeeIdbyDeviceCodeForWeb(objEmp.DeviceCode, 1, Employee, objerr, "", 0)

                    objerr = New eBioServerLibrary.Data.Common.ErrorObj

                    '' If Employee exists OR New employee is saved THEN try add Userfp
                    eBioServerLibrary.Manage.DeviceManagement.SaveEmployeeBioForWeb(Employee, objEmp.EmployeeName, Password, Cardnumber, GroupId, arrFP, Face, BioVer, objerr, -1)

                    If ErrorOccured(objerr, strUserData(i) & "/" & strData) Then
                        Return False
                    End If
                End If

                i += 1
            End While

        Catch ex As Exception
            objerr = New eBioServerLibrary.Data.Common.ErrorObj()
            objerr.Message = "AddUser: " & ex.Message
            ErrorOccured(objerr, strUserData(i) & "/" & strData)
            Return False
        End Try
        Return True


    End Function

    Public Function AddUserFPs(ByVal strData As String) As Boolean

        Dim strUserData As String()
        Dim strEmployeeData As String()


        Dim objEmp As eBioServerLibrary.Data.Master.Employee

        Dim objerr As New eBioServerLibrary.Data.Common.ErrorObj()

        Dim Password As String = ""
        Dim FidType As String = ""
        Dim Cardnumber As String = ""
        Dim GroupId As Integer = 0
        Dim Face As String = ""
        Dim BioVer As String = "9"
        Dim arrFP As ArrayList
        Dim Size As Integer
        Dim TEMPLATE As String = ""
        Size = 0
        Dim fid As String = ""
        Dim i As Integer = 0

        strData = strData.Replace(vbLf, vbCrLf)

        strUserData = strData.Split(vbCr)

        ''Data Format 

        ''FP PIN=101<TAB>FID=8<TAB>Size=1336<TAB>Valid=1<TAB>TMP=adfasfasdfas

        Try

            While (i < strUserData.Length)
                strEmployeeData = strUserData(i).Split("=")
                If strEmployeeData(0).Contains("FP PIN") Then

                    arrFP = New ArrayList
                    objEmp = New eBioServerLibrary.Data.Master.Employee

                    objerr = New eBioServerLibrary.Data.Common.ErrorObj

                    strUserData(i) = strUserData(i).Replace(vbTab, vbTab)

                    strEmployeeData = strUserData(i).Split(vbTab)


                    objEmp.DeviceCode = strEmployeeData(0).Replace("FP PIN=", "")
                    objEmp.DeviceCode = Trim(objEmp.DeviceCode.Replace(vbLf, ""))


                    fid = strEmployeeData(1).Replace("FID=", "")

                    ' Size is converted from text to Integer implicitly; a non-numeric value
                    ' throws and lands in the catch below.
                    Size = strEmployeeData(2).Replace("Size=", "")

                    ' The template size selects the BioVer passed to the save: below 700 gives 9,
                    ' so the sample Size=1336 gives 10.
                    If Size < 700 Then
                        BioVer = "9"
                    Else
                        BioVer = "10"
                    End If

                    ' The template comes from the fifth tab field, after Valid, and is the only
                    ' entry in a fresh list for this record.
                    TEMPLATE = strEmployeeData(4).Replace("TMP=", "")

                    arrFP.Add(TEMPLATE)

                    Dim Employee As Integer = 0

                    ' The employee is found by the PIN alone. The save below passes fid as its
                    ' last argument, where AddUsers passes -1, and leaves the name, password and
                    ' card empty.
                    eBioServerLibrary.Manage.DeviceManagement.getEmployeeIdbyDeviceCodeForWeb(objEmp.DeviceCode, 1, Employee, objerr, "", 0)

                    objerr = New eBioServerLibrary.Data.Common.ErrorObj

                    Dim EmployeeName As String = ""

                    ''If Employee exists OR New employee is saved THEN try add Userfp
                    eBioServerLibrary.Manage.DeviceManagement.SaveEmployeeBioForWeb(Employee, EmployeeName, Password, Cardnumber, GroupId, arrFP, Face, BioVer, objerr, fid)


                    If ErrorOccured(objerr, strUserData(i) & "/" & strData) Then
                        Return False
                    End If

                End If

                i += 1
            End While

        Catch ex As Exception
            objerr = New eBioServerLibrary.Data.Common.ErrorObj()
            objerr.Message = "AddUserFPs: " & ex.Message
            ErrorOccured(objerr, strUserData(i) & "/" & strData)
            Return False
        End Try
        Return True


    End Function

    ''' <summary>
    ''' For each non-empty piece of an OPLOG 9 line, takes the fourth tab field as the user id and
    ''' looks up the matching employee id. A piece with fewer than four fields throws at
    ''' strEmployeeData(3). The result is then decided by a fresh ErrorObj, as in DeleteAllUsers.
    ''' </summary>
    Public Function DeleteUsersByUserpin(ByVal strData As String) As Boolean
        Dim strUserData As String()
        Dim strEmployeeData As String()
        Dim objerr As eBioServerLibrary.Data.Common.ErrorObj

        Dim UserId As String
        Dim EmployeeId As Integer
        Dim i As Integer = 0

        strData = strData.Replace(vbLf, vbCrLf)

        strUserData = strData.Split(vbCr)

        For i = 0 To strUserData.Length - 1

            strEmployeeData = strUserData(i).Split(vbTab)
            If Not (strEmployeeData(0) = "") Then
                objerr = New eBioServerLibrary.Data.Common.ErrorObj()
                UserId = Trim(strEmployeeData(3))
                EmployeeId = 0
                eBioServerLibrary.Manage.DeviceManagement.getEmployeeIdbyDeviceCodeForWeb(UserId, 1, EmployeeId, objerr, "", 0)
                objerr = New eBioServerLibrary.Data.Common.ErrorObj()
                If ErrorOccured(objerr, strUserData(i) & "/" & strData) Then
                    Return False
                End If
            End If
        Next
        Return True
    End Function

End Class
