''' <summary>
''' Shows the result of an upload and lets the user copy its result texts. SetStatus sets the icon,
''' the title and which of two panels is visible. One click handler serves five links and copies the
''' matching text box. Closing, or copying when the "CloseCopy" setting is True, ends the whole
''' application.
''' </summary>
Public Class FormDone

    Public Sub SetStatus(ByVal Status As Boolean)

        ' False shows the failure icon and panel and True shows the success ones, so only one
        ' panel is visible.
        If Status = False Then
            ' NOT OK
            Me.PicStatusIcon.Image = My.Resources.notok
            Me.lblTitle.Text = "Upload fehlgeschlagen"
            pnlOK.Visible = False
            pnlNOTOK.Visible = True
        ElseIf Status = True Then
            ' OK
            Me.PicStatusIcon.Image = My.Resources.ok
            Me.lblTitle.Text = "Upload erfolgreich"
            pnlNOTOK.Visible = False
            pnlOK.Visible = True
        Else
            ' Fehler
            Me.PicStatusIcon.Image = My.Resources.notok
            Me.lblTitle.Text = "Programmfehler"
            pnlOK.Visible = False
            pnlNOTOK.Visible = True
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        End
    End Sub


    Private Sub lnkDirekt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkDirekt.Click, lnkDel.Click, lnkBBLink.Click, lnkBBThumb.Click, lnkBBBild.Click
        ' The sender's Name picks which text box is copied.
        Select Case sender.Name
            Case "lnkDirekt"
                ' Clearing first means an empty text box leaves the clipboard empty rather than
                ' holding an older value.
                Clipboard.Clear()
                If Not Me.txtDirekt.Text = Nothing Then Clipboard.SetText(Me.txtDirekt.Text)
            Case "lnkBBBild"
                Clipboard.Clear()
                If Not Me.txtBBBild.Text = Nothing Then Clipboard.SetText(Me.txtBBBild.Text)
            Case "lnkBBThumb"
                Clipboard.Clear()
                If Not Me.txtBBThumb.Text = Nothing Then Clipboard.SetText(Me.txtBBThumb.Text)
            Case "lnkBBLink"
                Clipboard.Clear()
                If Not Me.txtBBLink.Text = Nothing Then Clipboard.SetText(Me.txtBBLink.Text)
            Case "lnkDel"
                Clipboard.Clear()
                If Not Me.txtDel.Text = Nothing Then Clipboard.SetText(Me.txtDel.Text)
            Case Else
                MessageBox.Show("Fehler beim Kopieren", "Fehler beim Kopieren - YAYU.net", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Select

        ' This check runs after every branch, including the error message.
        If mdlKrimskrams.StgHT("CloseCopy") = True Then
            End
        End If

    End Sub

End Class
