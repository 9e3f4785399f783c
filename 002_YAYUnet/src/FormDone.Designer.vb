<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDone
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PicStatusIcon = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.pnlOK = New System.Windows.Forms.Panel
        Me.lnkDel = New System.Windows.Forms.LinkLabel
        Me.txtDel = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lnkBBLink = New System.Windows.Forms.LinkLabel
        Me.txtBBLink = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lnkBBThumb = New System.Windows.Forms.LinkLabel
        Me.txtBBThumb = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lnkBBBild = New System.Windows.Forms.LinkLabel
        Me.txtBBBild = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lnkDirekt = New System.Windows.Forms.LinkLabel
        Me.txtDirekt = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlNOTOK = New System.Windows.Forms.Panel
        Me.lblErrorTxt = New System.Windows.Forms.Label
        CType(Me.PicStatusIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOK.SuspendLayout()
        Me.pnlNOTOK.SuspendLayout()
        Me.SuspendLayout()
        '
        'PicStatusIcon
        '
        Me.PicStatusIcon.Location = New System.Drawing.Point(9, 8)
        Me.PicStatusIcon.Name = "PicStatusIcon"
        Me.PicStatusIcon.Size = New System.Drawing.Size(64, 64)
        Me.PicStatusIcon.TabIndex = 0
        Me.PicStatusIcon.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(81, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(184, 64)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "DAS sollte hier aber nicht stehen."
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(90, 328)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(88, 24)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "Schließen"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'pnlOK
        '
        Me.pnlOK.Controls.Add(Me.lnkDel)
        Me.pnlOK.Controls.Add(Me.txtDel)
        Me.pnlOK.Controls.Add(Me.Label4)
        Me.pnlOK.Controls.Add(Me.lnkBBLink)
        Me.pnlOK.Controls.Add(Me.txtBBLink)
        Me.pnlOK.Controls.Add(Me.Label5)
        Me.pnlOK.Controls.Add(Me.lnkBBThumb)
        Me.pnlOK.Controls.Add(Me.txtBBThumb)
        Me.pnlOK.Controls.Add(Me.Label3)
        Me.pnlOK.Controls.Add(Me.lnkBBBild)
        Me.pnlOK.Controls.Add(Me.txtBBBild)
        Me.pnlOK.Controls.Add(Me.Label2)
        Me.pnlOK.Controls.Add(Me.lnkDirekt)
        Me.pnlOK.Controls.Add(Me.txtDirekt)
        Me.pnlOK.Controls.Add(Me.Label1)
        Me.pnlOK.Location = New System.Drawing.Point(9, 80)
        Me.pnlOK.Name = "pnlOK"
        Me.pnlOK.Size = New System.Drawing.Size(256, 240)
        Me.pnlOK.TabIndex = 12
        Me.pnlOK.Visible = False
        '
        'lnkDel
        '
        Me.lnkDel.AutoSize = True
        Me.lnkDel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDel.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkDel.Location = New System.Drawing.Point(200, 216)
        Me.lnkDel.Name = "lnkDel"
        Me.lnkDel.Size = New System.Drawing.Size(53, 13)
        Me.lnkDel.TabIndex = 25
        Me.lnkDel.TabStop = True
        Me.lnkDel.Text = "Kopieren"
        '
        'txtDel
        '
        Me.txtDel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDel.Location = New System.Drawing.Point(8, 208)
        Me.txtDel.Name = "txtDel"
        Me.txtDel.ReadOnly = True
        Me.txtDel.Size = New System.Drawing.Size(192, 22)
        Me.txtDel.TabIndex = 24
        Me.txtDel.WordWrap = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 192)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Löschlink"
        '
        'lnkBBLink
        '
        Me.lnkBBLink.AutoSize = True
        Me.lnkBBLink.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkBBLink.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkBBLink.Location = New System.Drawing.Point(200, 168)
        Me.lnkBBLink.Name = "lnkBBLink"
        Me.lnkBBLink.Size = New System.Drawing.Size(53, 13)
        Me.lnkBBLink.TabIndex = 22
        Me.lnkBBLink.TabStop = True
        Me.lnkBBLink.Text = "Kopieren"
        '
        'txtBBLink
        '
        Me.txtBBLink.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBBLink.Location = New System.Drawing.Point(8, 160)
        Me.txtBBLink.Name = "txtBBLink"
        Me.txtBBLink.ReadOnly = True
        Me.txtBBLink.Size = New System.Drawing.Size(192, 22)
        Me.txtBBLink.TabIndex = 21
        Me.txtBBLink.WordWrap = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(0, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "BB-Dateilink"
        '
        'lnkBBThumb
        '
        Me.lnkBBThumb.AutoSize = True
        Me.lnkBBThumb.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkBBThumb.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkBBThumb.Location = New System.Drawing.Point(200, 120)
        Me.lnkBBThumb.Name = "lnkBBThumb"
        Me.lnkBBThumb.Size = New System.Drawing.Size(53, 13)
        Me.lnkBBThumb.TabIndex = 19
        Me.lnkBBThumb.TabStop = True
        Me.lnkBBThumb.Text = "Kopieren"
        '
        'txtBBThumb
        '
        Me.txtBBThumb.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBBThumb.Location = New System.Drawing.Point(8, 112)
        Me.txtBBThumb.Name = "txtBBThumb"
        Me.txtBBThumb.ReadOnly = True
        Me.txtBBThumb.Size = New System.Drawing.Size(192, 22)
        Me.txtBBThumb.TabIndex = 18
        Me.txtBBThumb.WordWrap = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "BB-Vorschaubild"
        '
        'lnkBBBild
        '
        Me.lnkBBBild.AutoSize = True
        Me.lnkBBBild.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkBBBild.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkBBBild.Location = New System.Drawing.Point(200, 72)
        Me.lnkBBBild.Name = "lnkBBBild"
        Me.lnkBBBild.Size = New System.Drawing.Size(53, 13)
        Me.lnkBBBild.TabIndex = 16
        Me.lnkBBBild.TabStop = True
        Me.lnkBBBild.Text = "Kopieren"
        '
        'txtBBBild
        '
        Me.txtBBBild.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBBBild.Location = New System.Drawing.Point(8, 64)
        Me.txtBBBild.Name = "txtBBBild"
        Me.txtBBBild.ReadOnly = True
        Me.txtBBBild.Size = New System.Drawing.Size(192, 22)
        Me.txtBBBild.TabIndex = 15
        Me.txtBBBild.WordWrap = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "BB-Bildcode"
        '
        'lnkDirekt
        '
        Me.lnkDirekt.AutoSize = True
        Me.lnkDirekt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDirekt.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkDirekt.Location = New System.Drawing.Point(200, 24)
        Me.lnkDirekt.Name = "lnkDirekt"
        Me.lnkDirekt.Size = New System.Drawing.Size(53, 13)
        Me.lnkDirekt.TabIndex = 13
        Me.lnkDirekt.TabStop = True
        Me.lnkDirekt.Text = "Kopieren"
        '
        'txtDirekt
        '
        Me.txtDirekt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDirekt.Location = New System.Drawing.Point(8, 16)
        Me.txtDirekt.Name = "txtDirekt"
        Me.txtDirekt.ReadOnly = True
        Me.txtDirekt.Size = New System.Drawing.Size(192, 22)
        Me.txtDirekt.TabIndex = 12
        Me.txtDirekt.WordWrap = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Direktlink"
        '
        'pnlNOTOK
        '
        Me.pnlNOTOK.Controls.Add(Me.lblErrorTxt)
        Me.pnlNOTOK.Location = New System.Drawing.Point(9, 80)
        Me.pnlNOTOK.Name = "pnlNOTOK"
        Me.pnlNOTOK.Size = New System.Drawing.Size(256, 240)
        Me.pnlNOTOK.TabIndex = 13
        Me.pnlNOTOK.Visible = False
        '
        'lblErrorTxt
        '
        Me.lblErrorTxt.Location = New System.Drawing.Point(0, 0)
        Me.lblErrorTxt.Name = "lblErrorTxt"
        Me.lblErrorTxt.Size = New System.Drawing.Size(256, 240)
        Me.lblErrorTxt.TabIndex = 0
        Me.lblErrorTxt.Text = "Hier sollte eine Fehlermeldung stehen."
        '
        'FormDone
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(268, 358)
        Me.Controls.Add(Me.pnlNOTOK)
        Me.Controls.Add(Me.pnlOK)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.PicStatusIcon)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormDone"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Yet Another YAFU Uploader .NET"
        Me.TopMost = True
        CType(Me.PicStatusIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOK.ResumeLayout(False)
        Me.pnlOK.PerformLayout()
        Me.pnlNOTOK.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PicStatusIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents pnlOK As System.Windows.Forms.Panel
    Friend WithEvents lnkBBThumb As System.Windows.Forms.LinkLabel
    Friend WithEvents txtBBThumb As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lnkBBBild As System.Windows.Forms.LinkLabel
    Friend WithEvents txtBBBild As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lnkDirekt As System.Windows.Forms.LinkLabel
    Friend WithEvents txtDirekt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlNOTOK As System.Windows.Forms.Panel
    Friend WithEvents lblErrorTxt As System.Windows.Forms.Label
    Friend WithEvents lnkDel As System.Windows.Forms.LinkLabel
    Friend WithEvents txtDel As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lnkBBLink As System.Windows.Forms.LinkLabel
    Friend WithEvents txtBBLink As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
