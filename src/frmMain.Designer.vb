<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.txtXLSDatei = New System.Windows.Forms.TextBox()
        Me.txtICSDatei = New System.Windows.Forms.TextBox()
        Me.lblXLS = New System.Windows.Forms.Label()
        Me.lblICS = New System.Windows.Forms.Label()
        Me.chkFTP = New System.Windows.Forms.CheckBox()
        Me.frmFTP = New System.Windows.Forms.GroupBox()
        Me.txtPasswort = New System.Windows.Forms.TextBox()
        Me.txtBenutzer = New System.Windows.Forms.TextBox()
        Me.txtFTPServer = New System.Windows.Forms.TextBox()
        Me.lblPasswort = New System.Windows.Forms.Label()
        Me.lblBenutzer = New System.Windows.Forms.Label()
        Me.lblFTP = New System.Windows.Forms.Label()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.btnXLSAuswahl = New System.Windows.Forms.Button()
        Me.btnICSAuswahl = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.frmFTP.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtXLSDatei
        '
        Me.txtXLSDatei.Location = New System.Drawing.Point(220, 57)
        Me.txtXLSDatei.Name = "txtXLSDatei"
        Me.txtXLSDatei.Size = New System.Drawing.Size(571, 20)
        Me.txtXLSDatei.TabIndex = 0
        '
        'txtICSDatei
        '
        Me.txtICSDatei.Location = New System.Drawing.Point(223, 97)
        Me.txtICSDatei.Name = "txtICSDatei"
        Me.txtICSDatei.Size = New System.Drawing.Size(567, 20)
        Me.txtICSDatei.TabIndex = 1
        '
        'lblXLS
        '
        Me.lblXLS.AutoSize = True
        Me.lblXLS.Location = New System.Drawing.Point(36, 60)
        Me.lblXLS.Name = "lblXLS"
        Me.lblXLS.Size = New System.Drawing.Size(163, 13)
        Me.lblXLS.TabIndex = 2
        Me.lblXLS.Text = "Terminkalender als Excel-Tabelle"
        '
        'lblICS
        '
        Me.lblICS.AutoSize = True
        Me.lblICS.Location = New System.Drawing.Point(36, 100)
        Me.lblICS.Name = "lblICS"
        Me.lblICS.Size = New System.Drawing.Size(180, 13)
        Me.lblICS.TabIndex = 3
        Me.lblICS.Text = "Terminkalender als Internet-Kalender"
        '
        'chkFTP
        '
        Me.chkFTP.AutoSize = True
        Me.chkFTP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.chkFTP.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFTP.Location = New System.Drawing.Point(39, 138)
        Me.chkFTP.Name = "chkFTP"
        Me.chkFTP.Size = New System.Drawing.Size(89, 17)
        Me.chkFTP.TabIndex = 4
        Me.chkFTP.Text = "FTP Upload?"
        Me.chkFTP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkFTP.UseVisualStyleBackColor = True
        '
        'frmFTP
        '
        Me.frmFTP.Controls.Add(Me.txtPasswort)
        Me.frmFTP.Controls.Add(Me.txtBenutzer)
        Me.frmFTP.Controls.Add(Me.txtFTPServer)
        Me.frmFTP.Controls.Add(Me.lblPasswort)
        Me.frmFTP.Controls.Add(Me.lblBenutzer)
        Me.frmFTP.Controls.Add(Me.lblFTP)
        Me.frmFTP.Location = New System.Drawing.Point(220, 138)
        Me.frmFTP.Name = "frmFTP"
        Me.frmFTP.Size = New System.Drawing.Size(570, 110)
        Me.frmFTP.TabIndex = 5
        Me.frmFTP.TabStop = False
        Me.frmFTP.Text = "FTP Parameter"
        '
        'txtPasswort
        '
        Me.txtPasswort.Location = New System.Drawing.Point(359, 57)
        Me.txtPasswort.Name = "txtPasswort"
        Me.txtPasswort.Size = New System.Drawing.Size(163, 20)
        Me.txtPasswort.TabIndex = 5
        '
        'txtBenutzer
        '
        Me.txtBenutzer.Location = New System.Drawing.Point(96, 57)
        Me.txtBenutzer.Name = "txtBenutzer"
        Me.txtBenutzer.Size = New System.Drawing.Size(162, 20)
        Me.txtBenutzer.TabIndex = 4
        '
        'txtFTPServer
        '
        Me.txtFTPServer.Location = New System.Drawing.Point(96, 16)
        Me.txtFTPServer.Name = "txtFTPServer"
        Me.txtFTPServer.Size = New System.Drawing.Size(427, 20)
        Me.txtFTPServer.TabIndex = 3
        '
        'lblPasswort
        '
        Me.lblPasswort.AutoSize = True
        Me.lblPasswort.Location = New System.Drawing.Point(288, 60)
        Me.lblPasswort.Name = "lblPasswort"
        Me.lblPasswort.Size = New System.Drawing.Size(53, 13)
        Me.lblPasswort.TabIndex = 2
        Me.lblPasswort.Text = "Passwort:"
        '
        'lblBenutzer
        '
        Me.lblBenutzer.AutoSize = True
        Me.lblBenutzer.Location = New System.Drawing.Point(16, 60)
        Me.lblBenutzer.Name = "lblBenutzer"
        Me.lblBenutzer.Size = New System.Drawing.Size(78, 13)
        Me.lblBenutzer.TabIndex = 1
        Me.lblBenutzer.Text = "Benutzername:"
        '
        'lblFTP
        '
        Me.lblFTP.AutoSize = True
        Me.lblFTP.Location = New System.Drawing.Point(15, 19)
        Me.lblFTP.Name = "lblFTP"
        Me.lblFTP.Size = New System.Drawing.Size(61, 13)
        Me.lblFTP.TabIndex = 0
        Me.lblFTP.Text = "Ziel-Server:"
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(713, 268)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(77, 26)
        Me.btnStart.TabIndex = 6
        Me.btnStart.Text = "Start"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'btnXLSAuswahl
        '
        Me.btnXLSAuswahl.Location = New System.Drawing.Point(799, 57)
        Me.btnXLSAuswahl.Name = "btnXLSAuswahl"
        Me.btnXLSAuswahl.Size = New System.Drawing.Size(45, 20)
        Me.btnXLSAuswahl.TabIndex = 7
        Me.btnXLSAuswahl.Text = "..."
        Me.btnXLSAuswahl.UseVisualStyleBackColor = True
        '
        'btnICSAuswahl
        '
        Me.btnICSAuswahl.Location = New System.Drawing.Point(799, 97)
        Me.btnICSAuswahl.Name = "btnICSAuswahl"
        Me.btnICSAuswahl.Size = New System.Drawing.Size(45, 20)
        Me.btnICSAuswahl.TabIndex = 8
        Me.btnICSAuswahl.Text = "..."
        Me.btnICSAuswahl.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(13, 286)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(302, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "(c) 2013- by Max Beispiel (max@beispiel.example)"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(226, 259)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(0, 13)
        Me.lblStatus.TabIndex = 10
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(932, 307)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnICSAuswahl)
        Me.Controls.Add(Me.btnXLSAuswahl)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.frmFTP)
        Me.Controls.Add(Me.chkFTP)
        Me.Controls.Add(Me.lblICS)
        Me.Controls.Add(Me.lblXLS)
        Me.Controls.Add(Me.txtICSDatei)
        Me.Controls.Add(Me.txtXLSDatei)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.Text = "XLS 2 ICS"
        Me.frmFTP.ResumeLayout(False)
        Me.frmFTP.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtXLSDatei As System.Windows.Forms.TextBox
    Friend WithEvents txtICSDatei As System.Windows.Forms.TextBox
    Friend WithEvents lblXLS As System.Windows.Forms.Label
    Friend WithEvents lblICS As System.Windows.Forms.Label
    Friend WithEvents chkFTP As System.Windows.Forms.CheckBox
    Friend WithEvents frmFTP As System.Windows.Forms.GroupBox
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents btnXLSAuswahl As System.Windows.Forms.Button
    Friend WithEvents btnICSAuswahl As System.Windows.Forms.Button
    Friend WithEvents txtPasswort As System.Windows.Forms.TextBox
    Friend WithEvents txtBenutzer As System.Windows.Forms.TextBox
    Friend WithEvents txtFTPServer As System.Windows.Forms.TextBox
    Friend WithEvents lblPasswort As System.Windows.Forms.Label
    Friend WithEvents lblBenutzer As System.Windows.Forms.Label
    Friend WithEvents lblFTP As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label

End Class
