<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlSections = New System.Windows.Forms.FlowLayoutPanel()
        Me.bttnOK = New System.Windows.Forms.Button()
        Me.chkIE = New System.Windows.Forms.CheckBox()
        Me.chkChrom = New System.Windows.Forms.CheckBox()
        Me.chkFF = New System.Windows.Forms.CheckBox()
        Me.chkThunderbrd = New System.Windows.Forms.CheckBox()
        Me.chkOpra = New System.Windows.Forms.CheckBox()
        Me.chkSafri = New System.Windows.Forms.CheckBox()
        Me.chkntepdplspls = New System.Windows.Forms.CheckBox()
        Me.chkIDM = New System.Windows.Forms.CheckBox()
        Me.chkFlshplr = New System.Windows.Forms.CheckBox()
        Me.ChkLog = New System.Windows.Forms.CheckBox()
        Me.chkeverntitms = New System.Windows.Forms.CheckBox()
        Me.chkUtrrnt = New System.Windows.Forms.CheckBox()
        Me.chkOffRec = New System.Windows.Forms.CheckBox()
        Me.chkWER = New System.Windows.Forms.CheckBox()
        Me.chkThumbCach = New System.Windows.Forms.CheckBox()
        Me.chkWMPArtCac = New System.Windows.Forms.CheckBox()
        Me.chkWindowsRecent = New System.Windows.Forms.CheckBox()
        Me.chkPreFetch = New System.Windows.Forms.CheckBox()
        Me.chkKllPro = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.pnlSections.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSections
        '
        Me.pnlSections.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSections.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.pnlSections.Name = "pnlSections"
        Me.pnlSections.Padding = New System.Windows.Forms.Padding(8)
        Me.pnlSections.Size = New System.Drawing.Size(440, 290)
        Me.pnlSections.Controls.Add(Me.chkIE)
        Me.pnlSections.Controls.Add(Me.chkChrom)
        Me.pnlSections.Controls.Add(Me.chkFF)
        Me.pnlSections.Controls.Add(Me.chkThunderbrd)
        Me.pnlSections.Controls.Add(Me.chkOpra)
        Me.pnlSections.Controls.Add(Me.chkSafri)
        Me.pnlSections.Controls.Add(Me.chkntepdplspls)
        Me.pnlSections.Controls.Add(Me.chkIDM)
        Me.pnlSections.Controls.Add(Me.chkFlshplr)
        Me.pnlSections.Controls.Add(Me.ChkLog)
        Me.pnlSections.Controls.Add(Me.chkeverntitms)
        Me.pnlSections.Controls.Add(Me.chkUtrrnt)
        Me.pnlSections.Controls.Add(Me.chkOffRec)
        Me.pnlSections.Controls.Add(Me.chkWER)
        Me.pnlSections.Controls.Add(Me.chkThumbCach)
        Me.pnlSections.Controls.Add(Me.chkWMPArtCac)
        Me.pnlSections.Controls.Add(Me.chkWindowsRecent)
        Me.pnlSections.Controls.Add(Me.chkPreFetch)
        Me.pnlSections.Controls.Add(Me.chkKllPro)
        Me.pnlSections.Controls.Add(Me.CheckBox1)
        '
        'chkIE
        '
        Me.chkIE.AutoSize = True
        Me.chkIE.Checked = True
        Me.chkIE.Name = "chkIE"
        Me.chkIE.Text = "Internet Explorer"
        '
        'chkChrom
        '
        Me.chkChrom.AutoSize = True
        Me.chkChrom.Checked = True
        Me.chkChrom.Name = "chkChrom"
        Me.chkChrom.Text = "Google Chrome"
        '
        'chkFF
        '
        Me.chkFF.AutoSize = True
        Me.chkFF.Checked = True
        Me.chkFF.Name = "chkFF"
        Me.chkFF.Text = "Mozilla Firefox"
        '
        'chkThunderbrd
        '
        Me.chkThunderbrd.AutoSize = True
        Me.chkThunderbrd.Checked = True
        Me.chkThunderbrd.Name = "chkThunderbrd"
        Me.chkThunderbrd.Text = "Mozilla Thunderbird"
        '
        'chkOpra
        '
        Me.chkOpra.AutoSize = True
        Me.chkOpra.Checked = True
        Me.chkOpra.Name = "chkOpra"
        Me.chkOpra.Text = "Opera"
        '
        'chkSafri
        '
        Me.chkSafri.AutoSize = True
        Me.chkSafri.Checked = True
        Me.chkSafri.Name = "chkSafri"
        Me.chkSafri.Text = "Safari"
        '
        'chkntepdplspls
        '
        Me.chkntepdplspls.AutoSize = True
        Me.chkntepdplspls.Checked = True
        Me.chkntepdplspls.Name = "chkntepdplspls"
        Me.chkntepdplspls.Text = "Notepad++ sessions"
        '
        'chkIDM
        '
        Me.chkIDM.AutoSize = True
        Me.chkIDM.Checked = True
        Me.chkIDM.Name = "chkIDM"
        Me.chkIDM.Text = "Internet Download Manager"
        '
        'chkFlshplr
        '
        Me.chkFlshplr.AutoSize = True
        Me.chkFlshplr.Checked = True
        Me.chkFlshplr.Name = "chkFlshplr"
        Me.chkFlshplr.Text = "Flash Player cache"
        '
        'ChkLog
        '
        Me.ChkLog.AutoSize = True
        Me.ChkLog.Checked = True
        Me.ChkLog.Name = "ChkLog"
        Me.ChkLog.Text = "Windows log files"
        '
        'chkeverntitms
        '
        Me.chkeverntitms.AutoSize = True
        Me.chkeverntitms.Checked = True
        Me.chkeverntitms.Name = "chkeverntitms"
        Me.chkeverntitms.Text = "Evernote logs"
        '
        'chkUtrrnt
        '
        Me.chkUtrrnt.AutoSize = True
        Me.chkUtrrnt.Checked = True
        Me.chkUtrrnt.Name = "chkUtrrnt"
        Me.chkUtrrnt.Text = "uTorrent old files"
        '
        'chkOffRec
        '
        Me.chkOffRec.AutoSize = True
        Me.chkOffRec.Checked = True
        Me.chkOffRec.Name = "chkOffRec"
        Me.chkOffRec.Text = "Office recent files"
        '
        'chkWER
        '
        Me.chkWER.AutoSize = True
        Me.chkWER.Checked = True
        Me.chkWER.Name = "chkWER"
        Me.chkWER.Text = "Windows Error Reporting"
        '
        'chkThumbCach
        '
        Me.chkThumbCach.AutoSize = True
        Me.chkThumbCach.Checked = True
        Me.chkThumbCach.Name = "chkThumbCach"
        Me.chkThumbCach.Text = "Thumbnail cache"
        '
        'chkWMPArtCac
        '
        Me.chkWMPArtCac.AutoSize = True
        Me.chkWMPArtCac.Checked = True
        Me.chkWMPArtCac.Name = "chkWMPArtCac"
        Me.chkWMPArtCac.Text = "Windows Media Player art cache"
        '
        'chkWindowsRecent
        '
        Me.chkWindowsRecent.AutoSize = True
        Me.chkWindowsRecent.Checked = True
        Me.chkWindowsRecent.Name = "chkWindowsRecent"
        Me.chkWindowsRecent.Text = "Windows recent items"
        '
        'chkPreFetch
        '
        Me.chkPreFetch.AutoSize = True
        Me.chkPreFetch.Checked = True
        Me.chkPreFetch.Name = "chkPreFetch"
        Me.chkPreFetch.Text = "Prefetch data"
        '
        'chkKllPro
        '
        Me.chkKllPro.AutoSize = True
        Me.chkKllPro.Checked = True
        Me.chkKllPro.Name = "chkKllPro"
        Me.chkKllPro.Text = "Unwanted processes"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Text = "Reset Winsock (needs a restart)"
        '
        'bttnOK
        '
        Me.bttnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bttnOK.Location = New System.Drawing.Point(353, 300)
        Me.bttnOK.Name = "bttnOK"
        Me.bttnOK.Size = New System.Drawing.Size(75, 23)
        Me.bttnOK.Text = "OK"
        '
        'Settings
        '
        Me.AcceptButton = Me.bttnOK
        Me.ClientSize = New System.Drawing.Size(440, 335)
        Me.Controls.Add(Me.pnlSections)
        Me.Controls.Add(Me.bttnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.pnlSections.ResumeLayout(False)
        Me.pnlSections.PerformLayout()
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents pnlSections As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents bttnOK As System.Windows.Forms.Button
    Friend WithEvents chkIE As System.Windows.Forms.CheckBox
    Friend WithEvents chkChrom As System.Windows.Forms.CheckBox
    Friend WithEvents chkFF As System.Windows.Forms.CheckBox
    Friend WithEvents chkThunderbrd As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpra As System.Windows.Forms.CheckBox
    Friend WithEvents chkSafri As System.Windows.Forms.CheckBox
    Friend WithEvents chkntepdplspls As System.Windows.Forms.CheckBox
    Friend WithEvents chkIDM As System.Windows.Forms.CheckBox
    Friend WithEvents chkFlshplr As System.Windows.Forms.CheckBox
    Friend WithEvents ChkLog As System.Windows.Forms.CheckBox
    Friend WithEvents chkeverntitms As System.Windows.Forms.CheckBox
    Friend WithEvents chkUtrrnt As System.Windows.Forms.CheckBox
    Friend WithEvents chkOffRec As System.Windows.Forms.CheckBox
    Friend WithEvents chkWER As System.Windows.Forms.CheckBox
    Friend WithEvents chkThumbCach As System.Windows.Forms.CheckBox
    Friend WithEvents chkWMPArtCac As System.Windows.Forms.CheckBox
    Friend WithEvents chkWindowsRecent As System.Windows.Forms.CheckBox
    Friend WithEvents chkPreFetch As System.Windows.Forms.CheckBox
    Friend WithEvents chkKllPro As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
