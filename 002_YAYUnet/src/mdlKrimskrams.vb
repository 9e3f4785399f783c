Module mdlKrimskrams
    ''' <summary>
    ''' Settings: "file" from the command line, "url", "CloseDirect" and "CloseCopy" from the
    ''' settings file that YAYU.config writes.
    ''' </summary>
    Public StgHT As New Hashtable
    ''' <summary>
    ''' The links that UploadWorker_DoWork reads from the reply page.
    ''' </summary>
    Public URLs As New Hashtable
    Public StatusID As Integer

    Public Sub LoadSettings()
        Try
            ' Lines as YAYU.config's SaveSettings writes them: the address, then each CheckState
            ' as its integer (1 is on, 0 off).
            Dim arrSettings() As String = Split(My.Computer.FileSystem.ReadAllText(Environment.GetEnvironmentVariable("APPDATA") & "\YAYU\Einstellungen.stg"), vbCrLf)
            StgHT.Item("url") = arrSettings(0)
            StgHT.Item("CloseDirect") = CBool(arrSettings(1))
            StgHT.Item("CloseCopy") = CBool(arrSettings(2))
        Catch ex As Exception
            MessageBox.Show("Die Einstellungen konnten nicht gelesen werden." & vbCrLf & "Speichern Sie die Einstellungen zuerst mit YAYU.config.", "YAYU.net", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End Try
        FormUpload.ExecTheUpload()
    End Sub
End Module
