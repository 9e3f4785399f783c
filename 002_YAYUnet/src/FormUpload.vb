' Uploads the file named on the command line to a web upload page as a multipart POST and reports
' the outcome. The load handler stores the path in StgHT and calls LoadSettings. ExecTheUpload
' sets the status label and starts UploadWorker. DoWork sends the request on a worker thread,
' fills URLs with links cut from the HTML reply and sets StatusID to a code. RunWorkerCompleted
' turns that code into a FormDone message or a clipboard entry, then resets StatusID and closes
' the form.
Imports System.ComponentModel
Imports System.Net
Imports System.Text
Imports System.IO
Public Class FormUpload

    Private Sub FormUpload_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Command() holds the whole argument string, so it is taken as one path. With no argument
        ' it is an empty string, which VB treats as equal to Nothing, so the Else branch runs.
        If Command() <> Nothing Then
            ' A path with spaces arrives in quotes, which are no part of the path.
            StgHT.Add("file", Replace(Command, """", ""))
            LoadSettings()
        Else
            MessageBox.Show("Es wurde keine Datei zum hochladen angegeben." & vbCrLf & "Ziehen Sie die Datei entweder auf das Icon dieses Programms, oder nutzen Sie das Kontextmenü", "YAYU.net", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If
    End Sub
    Public Sub ExecTheUpload()
        ' The label shows only the part after the last backslash. For example, "C:\Bilder\a b.png"
        ' becomes "a b.png wird hochgeladen...".
        lblStatus.Text = Replace(Split(StgHT.Item("file"), "\")(Split(StgHT.Item("file"), "\").Length - 1), """", "") & " wird hochgeladen..."
        ' The upload runs on the worker so the form stays responsive. DoWork must not touch
        ' controls; only the completed handler does.
        UploadWorker.RunWorkerAsync()
    End Sub

    Private Sub UploadWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles UploadWorker.DoWork

        '1. Einstellungen speichern
        Dim filePath As String = StgHT.Item("file")
        ' The stored URL must end with a slash for "index.php" to form a valid address.
        Dim url As String = StgHT.Item("url") & "index.php"
        '1.5 Muss wohl noch ein boundary erzeugen
        Dim boundary As String = Path.GetRandomFileName()

        '2. Request erzeugen
        Dim contpreamble As New StringBuilder()
        ' AppendLine ends each line with Environment.NewLine, which is CRLF on Windows as
        ' multipart needs. The part starts with "--" plus the same boundary given in the
        ' Content-Type header.
        contpreamble.AppendLine("--" & boundary)
        contpreamble.Append("Content-Disposition: form-data; name=""upload"";")
        contpreamble.AppendFormat("filename=""{0}""", Path.GetFileName(filePath))
        contpreamble.AppendLine()
        contpreamble.AppendLine("Content-Type: application/octet-stream")
        contpreamble.AppendLine()

        Dim contpreambleBytes As Byte() = Encoding.UTF8.GetBytes(contpreamble.ToString())
        ' The closing boundary has "--" on both sides. GetRandomFileName gives a 12-character
        ' name, so this is 2+2+12+2+2 = 20 bytes.
        Dim contpostamble As Byte() = Encoding.ASCII.GetBytes(vbCrLf & "--" & boundary & "--" & vbCrLf)

        '3. HTTP-Request-Header erzeugen
        Dim req As HttpWebRequest = WebRequest.Create(url)
        req.UserAgent = "YAYU.net for Windows"
        req.ContentType = "multipart/form-data; boundary=" & boundary
        ' ContentLength must equal the bytes written below and must be set before
        ' GetRequestStream. For a 150-byte preamble and a 1000-byte file it is 150+1000+20 = 1170.
        req.ContentLength = contpreambleBytes.Length + (New FileInfo(filePath)).Length + contpostamble.Length
        req.Method = "POST"
        ' The timeout is one hour in milliseconds, enough for large files on slow links.
        req.Timeout = 3600000

        '4. Datei lesen
        Dim contbytes As Byte() = My.Computer.FileSystem.ReadAllBytes(filePath)

        'Und als krönchen auf dem Hügel Boundaires das er all das hochlädt.
        Dim postStream As Stream = req.GetRequestStream()
        postStream.Write(contpreambleBytes, 0, contpreambleBytes.Length)
        postStream.Write(contbytes, 0, contbytes.Length)
        postStream.Write(contpostamble, 0, contpostamble.Length)
        postStream.Close()


        ' The reply is read as HTML; its text, not the HTTP status, decides the outcome below.
        Dim res As HttpWebResponse = req.GetResponse()
        Dim streamReader As New StreamReader(res.GetResponseStream())
        Dim downloadedString As String = streamReader.ReadToEnd()
        streamReader.Close()

        ' Each InStr gives a match position, which converts to True when nonzero. The cases are
        ' checked top to bottom and the first match wins, so a page with the success text is code
        ' 100 even if it holds other messages.
        Select Case True
            Case InStr(downloadedString, "Datei erfolgreich hochgeladen")
                If InStr(downloadedString, "<span class=""Notice"">Direktlink") Then
                    ' Each field is cut out in three splits. For '...onfocus="this.select()"
                    ' value="abc" readonly="readonly" />', the text after the input tag is cut
                    ' before the closing '" readonly...', and the part after 'value="' leaves
                    ' "abc".
                    Dim CuttedString1() As String = Split(downloadedString, "<input name=""url"" type=""text"" class=""TextField"" size=""64"" onfocus=""this.select()""")
                    Dim CuttedString2() As String = Split(CuttedString1(1), """ readonly=""readonly"" />")
                    Dim CuttedString3() As String = Split(CuttedString2(0), "value=""")
                    ' Only &quot; and &nbsp; are decoded; other entities stay as they are.
                    URLs.Add("URLdirect", Trim(Replace(Replace(CuttedString3(1), "&quot;", Chr(34)), "&nbsp;", " ")))
                Else
                    ' "N/A" marks a missing field. The completed handler compares against it
                    ' before using the direct link.
                    URLs.Add("URLdirect", "N/A")
                End If


                If InStr(downloadedString, "<span class=""Notice"">L&ouml;schlink") Then
                    Dim CuttedString1() As String = Split(downloadedString, "<input name=""del_link"" type=""text"" class=""TextField"" size=""64"" onfocus=""this.select()""")
                    Dim CuttedString2() As String = Split(CuttedString1(1), """ readonly=""readonly"" />")
                    Dim CuttedString3() As String = Split(CuttedString2(0), "value=""")
                    URLs.Add("URLdel", Trim(Replace(Replace(CuttedString3(1), "&quot;", Chr(34)), "&nbsp;", " ")))
                Else
                    URLs.Add("URLdel", "N/A")
                End If

                If InStr(downloadedString, "<span class=""Notice"">BB-Bildcode") Then
                    ' All three BB fields use the same input name "bb-url", so the page is first
                    ' cut at its label. The next bb-url input after that label is the one read.
                    Dim CuttedString0() As String = Split(downloadedString, "<span class=""Notice"">BB-Bildcode")
                    Dim CuttedString1() As String = Split(CuttedString0(1), "<input name=""bb-url"" type=""text"" class=""TextField"" size=""64"" onfocus=""this.select()""")
                    Dim CuttedString2() As String = Split(CuttedString1(1), """ readonly=""readonly"" />")
                    Dim CuttedString3() As String = Split(CuttedString2(0), "value=""")
                    URLs.Add("URLbbBild", Trim(Replace(Replace(CuttedString3(1), "&quot;", Chr(34)), "&nbsp;", " ")))
                Else
                    URLs.Add("URLbbBild", "N/A")
                End If


                If InStr(downloadedString, "<span class=""Notice"">BB-Vorschaubild") Then
                    Dim CuttedString0() As String = Split(downloadedString, "<span class=""Notice"">BB-Vorschaubild")
                    Dim CuttedString1() As String = Split(CuttedString0(1), "<input name=""bb-url"" type=""text"" class=""TextField"" size=""64"" onfocus=""this.select()""")
                    Dim CuttedString2() As String = Split(CuttedString1(1), """ readonly=""readonly"" />")
                    Dim CuttedString3() As String = Split(CuttedString2(0), "value=""")
                    URLs.Add("URLbbThumb", Trim(Replace(Replace(CuttedString3(1), "&quot;", Chr(34)), "&nbsp;", " ")))
                Else
                    URLs.Add("URLbbThumb", "N/A")
                End If


                If InStr(downloadedString, "<span class=""Notice"">BB-Dateilink") Then
                    Dim CuttedString0() As String = Split(downloadedString, "<span class=""Notice"">BB-Dateilink")
                    Dim CuttedString1() As String = Split(CuttedString0(1), "<input name=""bb-url"" type=""text"" class=""TextField"" size=""64"" onfocus=""this.select()""")
                    Dim CuttedString2() As String = Split(CuttedString1(1), """ readonly=""readonly"" />")
                    Dim CuttedString3() As String = Split(CuttedString2(0), "value=""")
                    URLs.Add("URLbbLink", Trim(Replace(Replace(CuttedString3(1), "&quot;", Chr(34)), "&nbsp;", " ")))
                Else
                    URLs.Add("URLbbLink", "N/A")
                End If
                ' StatusID is set only after URLs holds all five keys, which case 100 in the
                ' completed handler reads.
                StatusID = 100
            Case InStr(downloadedString, "Datei bereits hochgeladen")
                StatusID = 200
            Case InStr(downloadedString, "Ihre gespeicherte E-Mail-Adresse")
                StatusID = 300
            Case InStr(downloadedString, "Die hochgeladene Datei übersteigt als das Serverlimit")
                StatusID = 400
            Case InStr(downloadedString, "Die hochgeladene Datei wurde nicht komplett übertragen")
                StatusID = 500
            Case InStr(downloadedString, "Es wurde keine Datei angegeben")
                StatusID = 600
            Case InStr(downloadedString, "Die hochgeladene Datei ist grösser als die maximale Dateigrösse")
                StatusID = 700
            Case InStr(downloadedString, "Die hochgeladene Datei ist leer")
                StatusID = 800
            Case InStr(downloadedString, "Die Datei durch eine Erweiterung blockiert")
                StatusID = 900
            Case Else
                StatusID = 1000 ' ???!!!
        End Select

    End Sub

    ''' <summary>
    ''' BackgroundWorker raises this event on the form's thread, so controls, FormDone and the
    ''' clipboard may be used here.
    ''' </summary>
    Private Sub UploadWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles UploadWorker.RunWorkerCompleted
        Select Case StatusID
            Case 100 ' OK!!1!EINPLZ
                FormDone.SetStatus(True)
                FormDone.txtDirekt.Text = URLs.Item("URLdirect")
                FormDone.txtBBBild.Text = URLs.Item("URLbbBild")
                FormDone.txtBBThumb.Text = URLs.Item("URLbbThumb")
                FormDone.txtBBLink.Text = URLs.Item("URLbbLink")
                FormDone.txtDel.Text = URLs.Item("URLdel")
                ' When CloseDirect is set and the page held a direct link, the result window is not
                ' shown and the direct link is placed on the clipboard instead.
                If StgHT.Item("CloseDirect") = True And URLs.Item("URLdirect") <> "N/A" Then
                    Clipboard.Clear()
                    Clipboard.SetText(URLs.Item("URLdirect"))
                Else
                    FormDone.Show()
                End If
            Case 200 ' Datei bereits hochgeladen
                FormDone.SetStatus(False)
                FormDone.lblErrorTxt.Text = "Die hochgeladene Datei liegt bereits auf dem Server!"
                FormDone.Show()
            Case 300 ' E-Mail
                FormDone.SetStatus(False)
                FormDone.lblErrorTxt.Text = "Der Server hat einen internen Fehler produziert. Anscheinend hat dieser Probleme mit Dateien ab einer gewissen Dateigröße."
                FormDone.Show()
            Case 400 ' Zu groß
                FormDone.SetStatus(False)
                FormDone.lblErrorTxt.Text = "Die hochgeladene Datei war zu groß. (PHP)"
                FormDone.Show()
            Case 500 ' angebrochen/inkomplett
                FormDone.SetStatus(False)
                FormDone.lblErrorTxt.Text = "Die Datei wurde nicht komplett hochgeladen."
                FormDone.Show()
            Case 600 ' Keine Datei angegeben
                FormDone.SetStatus(False)
                FormDone.lblErrorTxt.Text = "Es wurde keine Datei angegeben."
                FormDone.Show()
            Case 700 ' zu groß x2
                FormDone.SetStatus(False)
                FormDone.lblErrorTxt.Text = "Die Datei übersteigt das gesetzte Größenlimit."
                FormDone.Show()
            Case 800 ' Datei leer
                FormDone.SetStatus(False)
                FormDone.lblErrorTxt.Text = "Die hochgeladene Datei ist leer."
                FormDone.Show()
            Case 900 ' Dateityp blockiert
                FormDone.SetStatus(False)
                FormDone.lblErrorTxt.Text = "Der Dateityp wurde durch ein YAFU-Addon blockiert."
                FormDone.Show()
            Case 1000 ' wir haben alles geprüft und keine Ahnung warum es rote Bildschirm gibt.
                FormDone.SetStatus(False)
                FormDone.lblErrorTxt.Text = "Unbekannter Programmfehler 1!"
                FormDone.Show()
            ' If DoWork throws before it sets StatusID, the code keeps its earlier value. That
            ' value is normally the 0 reset below, so this branch shows e.Error's message.
            Case Else
                FormDone.SetStatus(False)
                FormDone.lblErrorTxt.Text = "Unbekannter Programmfehler 2!" & If(e.Error Is Nothing, "", vbCrLf & e.Error.Message)
                FormDone.Show()
        End Select
        ' StatusID goes back to 0 so a later run cannot reuse this run's code.
        StatusID = 0
        Me.Close()
    End Sub
End Class
