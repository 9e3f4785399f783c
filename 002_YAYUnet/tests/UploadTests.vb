Imports System.Net
Imports System.Threading
Imports Xunit
Imports YAYU.net

''' <summary>
''' Each test reaches the upload through the shared module tables StgHT and URLs and the
''' application's default form instances, so every Upload call first resets that state and points
''' APPDATA at a fresh settings file.
''' </summary>
Public Class UploadTests
    ''' <summary>
    ''' Template for a readonly text field as the reply page has it: {0} is the field name, {1} its
    ''' value.
    ''' </summary>
    Private Const Input As String = "<input name=""{0}"" type=""text"" class=""TextField"" size=""64"" onfocus=""this.select()"" value=""{1}"" readonly=""readonly"" />"
    ''' <summary>
    ''' The page has no thumbnail field, so txtBBThumb is expected to show "N/A", and the &amp;quot;
    ''' entities in the BB file link are expected to come back as plain quotes.
    ''' </summary>
    Private ReadOnly SuccessPage As String = "<p>Datei erfolgreich hochgeladen</p>" &
        "<span class=""Notice"">Direktlink</span>" & String.Format(Input, "url", "http://host/files/bild.png") &
        "<span class=""Notice"">BB-Bildcode</span>" & String.Format(Input, "bb-url", "[img]http://host/files/bild.png[/img]") &
        "<span class=""Notice"">BB-Dateilink</span>" & String.Format(Input, "bb-url", "[url=http://host/files/bild.png]bild &quot;1&quot;[/url]") &
        "<span class=""Notice"">L&ouml;schlink</span>" & String.Format(Input, "del_link", "http://host/index.php?del=42")
    ''' <summary>
    ''' These are the same My.Forms default instances that LoadSettings reaches through FormUpload.
    ''' </summary>
    Private ReadOnly Forms As YAYU.net.My.MyProject.MyForms = YAYU.net.My.MyProject.Forms
    ''' <summary>
    ''' Random temporary folder whose name holds a space; it becomes APPDATA, so LoadSettings reads
    ''' Dir\YAYU\Einstellungen.stg.
    ''' </summary>
    Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "YAYU " & Path.GetRandomFileName())
    ''' <summary>
    ''' Filled by the server thread with the raw URL, the content type and the body, joined by
    ''' single spaces.
    ''' </summary>
    Private Request As String

    ''' <summary>
    ''' Runs one upload as FormUpload_Load starts it: the settings file points at a loopback
    ''' listener that answers with the given page (none: no listener, the host is unreachable).
    ''' Started: YAYUnet.exe runs on its own with the path, which holds a space, as its argument.
    ''' </summary>
    Private Sub Upload(ByVal page As String, Optional ByVal closeDirect As String = "0", Optional ByVal started As Boolean = False)
        ' Binding to port 0 lets the system pick a free port, which is released again so that
        ' HttpListener can take it.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim url As String = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
        probe.Stop()
        Directory.CreateDirectory(Path.Combine(Dir, "YAYU"))
        ' The three lines come in the order LoadSettings reads them: the address, CloseDirect ("1"
        ' becomes True), then CloseCopy.
        File.WriteAllText(Path.Combine(Dir, "YAYU", "Einstellungen.stg"), url & vbCrLf & closeDirect & vbCrLf & "0")
        File.WriteAllText(Path.Combine(Dir, "bild.png"), "PNG-Daten")
        Environment.SetEnvironmentVariable("APPDATA", Dir)
        StgHT.Clear()
        URLs.Clear()
        ' Disposing FormDone makes My.Forms create a new instance on next access, so no text from
        ' an earlier run remains.
        Forms.FormDone.Dispose()
        ' Stands in for the path that normally arrives on the command line.
        StgHT.Add("file", Path.Combine(Dir, "bild.png"))

        Dim listener As New HttpListener()
        Dim server As Thread = Nothing
        ' With no page there is no listener, so the connection to the freed port is refused.
        If page IsNot Nothing Then
            listener.Prefixes.Add(url)
            listener.Start()
            server = New Thread(Sub()
                                    ' GetContext blocks until one request arrives; the thread
                                    ' answers that single request and then ends, which lets the
                                    ' later Join return.
                                    Dim context As HttpListenerContext = listener.GetContext()
                                    Using reader As New StreamReader(context.Request.InputStream)
                                        Request = context.Request.RawUrl & " " & context.Request.ContentType & " " & reader.ReadToEnd()
                                    End Using
                                    Dim reply As Byte() = Text.Encoding.UTF8.GetBytes(page)
                                    context.Response.OutputStream.Write(reply, 0, reply.Length)
                                    context.Response.Close()
                                End Sub)
            server.Start()
        End If
        If started Then
            ' Needs a page, because it joins the server thread. The path is quoted because Dir
            ' holds a space.
            Dim yayu As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", String.Format("""{0}"" ""{1}""", GetType(FormUpload).Assembly.Location, StgHT.Item("file"))) With {.UseShellExecute = False})
            Dim served As Boolean = server.Join(30000)
            ' The process is killed whether or not the request arrived within 30 seconds.
            yayu.Kill()
            Assert.True(served, "Die Datei kam nicht an.")
            listener.Close()
            Return
        End If
        ' A BackgroundWorker posts its completion to the context current when it starts, so the
        ' DoEvents loop below runs that completion on this thread.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        LoadSettings()
        ' Checked right away, before the worker has finished.
        Assert.EndsWith("bild.png wird hochgeladen...", Forms.FormUpload.lblStatus.Text)
        Dim deadline As Date = Now.AddSeconds(30)
        Do While Forms.FormUpload.UploadWorker.IsBusy And Now < deadline
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        ' Joining ensures that Request is set before the assertions read it.
        If server IsNot Nothing Then server.Join()
        listener.Close()
    End Sub

    <Fact>
    Public Sub ASuccessReplyFillsTheFiveLinks()
        Upload(SuccessPage)
        ' \1 requires that the body opens with "--" plus the same boundary as in the header; \r?\n
        ' accepts either line ending.
        Assert.Matches("^/index.php multipart/form-data; boundary=(\S+) --\1\r?\nContent-Disposition: form-data; name=""upload"";filename=""bild.png""\r?\n", Request)
        Assert.Contains(vbLf & "PNG-Daten" & vbCrLf & "--", Request)
        Assert.True(Forms.FormDone.Visible)
        Assert.Equal("Upload erfolgreich", Forms.FormDone.lblTitle.Text)
        Assert.Equal("http://host/files/bild.png", Forms.FormDone.txtDirekt.Text)
        Assert.Equal("[img]http://host/files/bild.png[/img]", Forms.FormDone.txtBBBild.Text)
        Assert.Equal("N/A", Forms.FormDone.txtBBThumb.Text)
        Assert.Equal("[url=http://host/files/bild.png]bild ""1""[/url]", Forms.FormDone.txtBBLink.Text)
        Assert.Equal("http://host/index.php?del=42", Forms.FormDone.txtDel.Text)
        ' Second pass: the built executable runs as its own process, and only the arrival of the
        ' file is checked.
        Upload(SuccessPage, "0", True)
        Assert.Contains("filename=""bild.png""", Request)
    End Sub

    <Fact>
    Public Sub WithCloseDirectTheDirectLinkGoesToTheClipboard()
        ' With CloseDirect on, FormDone stays hidden and the direct link is expected on the
        ' clipboard.
        Upload(SuccessPage, "1")
        Assert.False(Forms.FormDone.Visible)
        Assert.Equal("http://host/files/bild.png", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub ErrorRepliesShowTheirText()
        Upload("<p>Datei bereits hochgeladen</p>")
        Assert.Equal("Upload fehlgeschlagen", Forms.FormDone.lblTitle.Text)
        Assert.Equal("Die hochgeladene Datei liegt bereits auf dem Server!", Forms.FormDone.lblErrorTxt.Text)
        Upload("<p>Die hochgeladene Datei ist leer</p>")
        Assert.Equal("Die hochgeladene Datei ist leer.", Forms.FormDone.lblErrorTxt.Text)
        Upload("<p>Wartungsarbeiten</p>")
        Assert.Equal("Unbekannter Programmfehler 1!", Forms.FormDone.lblErrorTxt.Text)
        ' With no listener, error 2 is expected, followed by a line break and further text.
        Upload(Nothing)
        Assert.True(Forms.FormDone.Visible)
        Assert.StartsWith("Unbekannter Programmfehler 2!" & vbCrLf, Forms.FormDone.lblErrorTxt.Text)
    End Sub

    <Fact>
    Public Sub KopierenCopiesTheLinkBesideIt()
        StgHT.Clear()
        Forms.FormDone.txtBBBild.Text = "[img]http://host/files/bild.png[/img]"
        ' OnClick is protected on Control, so reflection raises Click on the link label as a
        ' user's click would.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Forms.FormDone.lnkBBBild, New Object() {EventArgs.Empty})
        Assert.Equal("[img]http://host/files/bild.png[/img]", Clipboard.GetText())
    End Sub
End Class
