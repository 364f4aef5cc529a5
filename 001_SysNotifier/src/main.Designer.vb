<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.bttnRedBrain = New System.Windows.Forms.Button()
        Me.bttnLiveTuner = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTimToOptini = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.bttnClose = New System.Windows.Forms.Button()
        Me.SysNoti = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ConSysNoti = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RunSysOptimizerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProcessingTimeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FastToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MediumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SlowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.bgwrkrLiveTuner = New System.ComponentModel.BackgroundWorker()
        Me.tmrLiveTuner = New System.Windows.Forms.Timer(Me.components)
        Me.tmrHide = New System.Windows.Forms.Timer(Me.components)
        Me.tmrTimToOpt = New System.Windows.Forms.Timer(Me.components)
        Me.tmrTimToOptIni = New System.Windows.Forms.Timer(Me.components)
        Me.tmrDelBat = New System.Windows.Forms.Timer(Me.components)
        Me.tmrCheckSysNotifier = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.RTBMesages = New System.Windows.Forms.Label()
        Me.panLiveTune = New System.Windows.Forms.Panel()
        Me.tmrOpac = New System.Windows.Forms.Timer(Me.components)
        Me.panRedBrain = New System.Windows.Forms.Panel()
        Me.RTBRedBrain = New System.Windows.Forms.Label()
        Me.bttnCleanRedBrain = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.tmrRedStg2 = New System.Windows.Forms.Timer(Me.components)
        Me.tmrRedStg1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblProc = New System.Windows.Forms.Label()
        Me.tmrRedBrainTmOut = New System.Windows.Forms.Timer(Me.components)
        Me.tmrRedBrainEn = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.tmrStopTimer = New System.Windows.Forms.Timer(Me.components)
        Me.lblProRun = New System.Windows.Forms.Label()
        Me.lblSwi1 = New System.Windows.Forms.Label()
        Me.lblSwi0 = New System.Windows.Forms.Label()
        Me.tmrRedGameBoost = New System.Windows.Forms.Timer(Me.components)
        Me.tmrProcessChecker = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel16.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.ConSysNoti.SuspendLayout()
        Me.panLiveTune.SuspendLayout()
        Me.panRedBrain.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(5, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 88
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(47, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 20)
        Me.Label1.TabIndex = 89
        Me.Label1.Text = "Live Monitor"
        '
        'Panel16
        '
        Me.Panel16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Panel16.BackgroundImage = CType(resources.GetObject("Panel16.BackgroundImage"), System.Drawing.Image)
        Me.Panel16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel16.Controls.Add(Me.bttnRedBrain)
        Me.Panel16.Controls.Add(Me.bttnLiveTuner)
        Me.Panel16.Controls.Add(Me.Label2)
        Me.Panel16.Controls.Add(Me.lblTimToOptini)
        Me.Panel16.Controls.Add(Me.Panel8)
        Me.Panel16.Controls.Add(Me.Label1)
        Me.Panel16.Controls.Add(Me.PictureBox1)
        Me.Panel16.ForeColor = System.Drawing.Color.White
        Me.Panel16.Location = New System.Drawing.Point(0, -2)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(362, 95)
        Me.Panel16.TabIndex = 90
        '
        'bttnRedBrain
        '
        Me.bttnRedBrain.BackColor = System.Drawing.Color.Transparent
        Me.bttnRedBrain.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.bttnRedBrain.FlatAppearance.BorderSize = 0
        Me.bttnRedBrain.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bttnRedBrain.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bttnRedBrain.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bttnRedBrain.ForeColor = System.Drawing.Color.White
        Me.bttnRedBrain.Location = New System.Drawing.Point(91, 72)
        Me.bttnRedBrain.Name = "bttnRedBrain"
        Me.bttnRedBrain.Size = New System.Drawing.Size(75, 23)
        Me.bttnRedBrain.TabIndex = 94
        Me.bttnRedBrain.Text = "Red Brain"
        Me.bttnRedBrain.UseVisualStyleBackColor = False
        '
        'bttnLiveTuner
        '
        Me.bttnLiveTuner.BackColor = System.Drawing.Color.WhiteSmoke
        Me.bttnLiveTuner.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.bttnLiveTuner.FlatAppearance.BorderSize = 0
        Me.bttnLiveTuner.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.bttnLiveTuner.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.bttnLiveTuner.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bttnLiveTuner.ForeColor = System.Drawing.Color.Black
        Me.bttnLiveTuner.Location = New System.Drawing.Point(10, 72)
        Me.bttnLiveTuner.Name = "bttnLiveTuner"
        Me.bttnLiveTuner.Size = New System.Drawing.Size(75, 23)
        Me.bttnLiveTuner.TabIndex = 93
        Me.bttnLiveTuner.Text = "Live Tuner"
        Me.bttnLiveTuner.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(107, 125)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 89
        Me.Label2.Text = "00:00"
        Me.Label2.Visible = False
        '
        'lblTimToOptini
        '
        Me.lblTimToOptini.AutoSize = True
        Me.lblTimToOptini.Location = New System.Drawing.Point(107, 145)
        Me.lblTimToOptini.Name = "lblTimToOptini"
        Me.lblTimToOptini.Size = New System.Drawing.Size(34, 13)
        Me.lblTimToOptini.TabIndex = 90
        Me.lblTimToOptini.Text = "00:00"
        Me.lblTimToOptini.Visible = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Transparent
        Me.Panel8.Controls.Add(Me.bttnClose)
        Me.Panel8.Location = New System.Drawing.Point(321, 3)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(41, 22)
        Me.Panel8.TabIndex = 92
        '
        'bttnClose
        '
        Me.bttnClose.BackColor = System.Drawing.Color.Transparent
        Me.bttnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bttnClose.FlatAppearance.BorderColor = System.Drawing.Color.LightSteelBlue
        Me.bttnClose.FlatAppearance.BorderSize = 0
        Me.bttnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bttnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bttnClose.ForeColor = System.Drawing.Color.White
        Me.bttnClose.Location = New System.Drawing.Point(0, 0)
        Me.bttnClose.Name = "bttnClose"
        Me.bttnClose.Size = New System.Drawing.Size(41, 22)
        Me.bttnClose.TabIndex = 7
        Me.bttnClose.Text = "X"
        Me.bttnClose.UseVisualStyleBackColor = False
        '
        'SysNoti
        '
        Me.SysNoti.ContextMenuStrip = Me.ConSysNoti
        Me.SysNoti.Icon = CType(resources.GetObject("SysNoti.Icon"), System.Drawing.Icon)
        Me.SysNoti.Text = "Live Tuner"
        Me.SysNoti.Visible = True
        '
        'ConSysNoti
        '
        Me.ConSysNoti.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RunSysOptimizerToolStripMenuItem, Me.ProcessingTimeToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.ConSysNoti.Name = "ConSysNoti"
        Me.ConSysNoti.Size = New System.Drawing.Size(171, 70)
        '
        'RunSysOptimizerToolStripMenuItem
        '
        Me.RunSysOptimizerToolStripMenuItem.Image = CType(resources.GetObject("RunSysOptimizerToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RunSysOptimizerToolStripMenuItem.Name = "RunSysOptimizerToolStripMenuItem"
        Me.RunSysOptimizerToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.RunSysOptimizerToolStripMenuItem.Text = "Run Sys Optimizer"
        '
        'ProcessingTimeToolStripMenuItem
        '
        Me.ProcessingTimeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FastToolStripMenuItem, Me.MediumToolStripMenuItem, Me.SlowToolStripMenuItem})
        Me.ProcessingTimeToolStripMenuItem.Name = "ProcessingTimeToolStripMenuItem"
        Me.ProcessingTimeToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ProcessingTimeToolStripMenuItem.Text = "Processing Time"
        '
        'FastToolStripMenuItem
        '
        Me.FastToolStripMenuItem.Name = "FastToolStripMenuItem"
        Me.FastToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.FastToolStripMenuItem.Text = "Fast"
        '
        'MediumToolStripMenuItem
        '
        Me.MediumToolStripMenuItem.Name = "MediumToolStripMenuItem"
        Me.MediumToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.MediumToolStripMenuItem.Text = "Medium"
        '
        'SlowToolStripMenuItem
        '
        Me.SlowToolStripMenuItem.Name = "SlowToolStripMenuItem"
        Me.SlowToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.SlowToolStripMenuItem.Text = "Slow"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'tmrLiveTuner
        '
        Me.tmrLiveTuner.Interval = 2000
        '
        'tmrHide
        '
        Me.tmrHide.Interval = 5000
        '
        'tmrTimToOpt
        '
        '
        'tmrTimToOptIni
        '
        Me.tmrTimToOptIni.Enabled = True
        Me.tmrTimToOptIni.Interval = 1000
        '
        'tmrDelBat
        '
        Me.tmrDelBat.Interval = 5000
        '
        'tmrCheckSysNotifier
        '
        Me.tmrCheckSysNotifier.Enabled = True
        Me.tmrCheckSysNotifier.Interval = 10000
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(162, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 92
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'RTBMesages
        '
        Me.RTBMesages.BackColor = System.Drawing.Color.Transparent
        Me.RTBMesages.Location = New System.Drawing.Point(8, 8)
        Me.RTBMesages.Name = "RTBMesages"
        Me.RTBMesages.Size = New System.Drawing.Size(342, 44)
        Me.RTBMesages.TabIndex = 94
        Me.RTBMesages.Text = "Assessing your system please wait..."
        '
        'panLiveTune
        '
        Me.panLiveTune.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panLiveTune.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panLiveTune.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.panLiveTune.Controls.Add(Me.RTBMesages)
        Me.panLiveTune.Controls.Add(Me.Button1)
        Me.panLiveTune.Location = New System.Drawing.Point(4, 96)
        Me.panLiveTune.Name = "panLiveTune"
        Me.panLiveTune.Size = New System.Drawing.Size(353, 142)
        Me.panLiveTune.TabIndex = 91
        '
        'tmrOpac
        '
        Me.tmrOpac.Interval = 40
        '
        'panRedBrain
        '
        Me.panRedBrain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panRedBrain.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panRedBrain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.panRedBrain.Controls.Add(Me.RTBRedBrain)
        Me.panRedBrain.Controls.Add(Me.bttnCleanRedBrain)
        Me.panRedBrain.Controls.Add(Me.Button4)
        Me.panRedBrain.Location = New System.Drawing.Point(4, 98)
        Me.panRedBrain.Name = "panRedBrain"
        Me.panRedBrain.Size = New System.Drawing.Size(353, 137)
        Me.panRedBrain.TabIndex = 92
        Me.panRedBrain.Visible = False
        '
        'RTBRedBrain
        '
        Me.RTBRedBrain.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RTBRedBrain.Location = New System.Drawing.Point(3, 6)
        Me.RTBRedBrain.Name = "RTBRedBrain"
        Me.RTBRedBrain.Size = New System.Drawing.Size(344, 134)
        Me.RTBRedBrain.TabIndex = 95
        Me.RTBRedBrain.Text = "Red Brain is idle......"
        '
        'bttnCleanRedBrain
        '
        Me.bttnCleanRedBrain.BackgroundImage = CType(resources.GetObject("bttnCleanRedBrain.BackgroundImage"), System.Drawing.Image)
        Me.bttnCleanRedBrain.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bttnCleanRedBrain.Location = New System.Drawing.Point(115, 113)
        Me.bttnCleanRedBrain.Name = "bttnCleanRedBrain"
        Me.bttnCleanRedBrain.Size = New System.Drawing.Size(123, 23)
        Me.bttnCleanRedBrain.TabIndex = 96
        Me.bttnCleanRedBrain.Text = "Run Sys Optimizer"
        Me.bttnCleanRedBrain.UseVisualStyleBackColor = True
        Me.bttnCleanRedBrain.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(73, 35)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 92
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'tmrRedStg2
        '
        Me.tmrRedStg2.Interval = 1000
        '
        'tmrRedStg1
        '
        Me.tmrRedStg1.Enabled = True
        Me.tmrRedStg1.Interval = 1000
        '
        'lblProc
        '
        Me.lblProc.AutoSize = True
        Me.lblProc.Location = New System.Drawing.Point(161, 119)
        Me.lblProc.Name = "lblProc"
        Me.lblProc.Size = New System.Drawing.Size(39, 13)
        Me.lblProc.TabIndex = 93
        Me.lblProc.Text = "Label1"
        '
        'tmrRedBrainTmOut
        '
        Me.tmrRedBrainTmOut.Interval = 60000
        '
        'tmrRedBrainEn
        '
        Me.tmrRedBrainEn.Enabled = True
        Me.tmrRedBrainEn.Interval = 1000
        '
        'Timer1
        '
        Me.Timer1.Interval = 10000
        '
        'Timer2
        '
        Me.Timer2.Interval = 7000
        '
        'tmrStopTimer
        '
        Me.tmrStopTimer.Interval = 5000
        '
        'lblProRun
        '
        Me.lblProRun.AutoSize = True
        Me.lblProRun.Location = New System.Drawing.Point(315, 90)
        Me.lblProRun.Name = "lblProRun"
        Me.lblProRun.Size = New System.Drawing.Size(0, 13)
        Me.lblProRun.TabIndex = 96
        '
        'lblSwi1
        '
        Me.lblSwi1.AutoSize = True
        Me.lblSwi1.Location = New System.Drawing.Point(169, 148)
        Me.lblSwi1.Name = "lblSwi1"
        Me.lblSwi1.Size = New System.Drawing.Size(39, 13)
        Me.lblSwi1.TabIndex = 95
        Me.lblSwi1.Text = "Label2"
        '
        'lblSwi0
        '
        Me.lblSwi0.AutoSize = True
        Me.lblSwi0.Location = New System.Drawing.Point(6, 148)
        Me.lblSwi0.Name = "lblSwi0"
        Me.lblSwi0.Size = New System.Drawing.Size(39, 13)
        Me.lblSwi0.TabIndex = 94
        Me.lblSwi0.Text = "Label1"
        '
        'tmrRedGameBoost
        '
        Me.tmrRedGameBoost.Enabled = True
        Me.tmrRedGameBoost.Interval = 1000
        '
        'tmrProcessChecker
        '
        Me.tmrProcessChecker.Interval = 1000
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(361, 250)
        Me.ControlBox = False
        Me.Controls.Add(Me.panRedBrain)
        Me.Controls.Add(Me.panLiveTune)
        Me.Controls.Add(Me.Panel16)
        Me.Controls.Add(Me.lblProc)
        Me.Controls.Add(Me.lblProRun)
        Me.Controls.Add(Me.lblSwi1)
        Me.Controls.Add(Me.lblSwi0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Main"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.ConSysNoti.ResumeLayout(False)
        Me.panLiveTune.ResumeLayout(False)
        Me.panRedBrain.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents SysNoti As System.Windows.Forms.NotifyIcon
    Friend WithEvents ConSysNoti As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RunSysOptimizerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProcessingTimeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FastToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MediumToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SlowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bgwrkrLiveTuner As System.ComponentModel.BackgroundWorker
    Friend WithEvents tmrLiveTuner As System.Windows.Forms.Timer
    Friend WithEvents tmrHide As System.Windows.Forms.Timer
    Friend WithEvents tmrTimToOpt As System.Windows.Forms.Timer
    Friend WithEvents tmrTimToOptIni As System.Windows.Forms.Timer
    Friend WithEvents tmrDelBat As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTimToOptini As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents bttnClose As System.Windows.Forms.Button
    Friend WithEvents tmrCheckSysNotifier As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents RTBMesages As System.Windows.Forms.Label
    Friend WithEvents panLiveTune As System.Windows.Forms.Panel
    Friend WithEvents tmrOpac As System.Windows.Forms.Timer
    Friend WithEvents bttnRedBrain As System.Windows.Forms.Button
    Friend WithEvents bttnLiveTuner As System.Windows.Forms.Button
    Friend WithEvents panRedBrain As System.Windows.Forms.Panel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents RTBRedBrain As System.Windows.Forms.Label
    Friend WithEvents tmrRedStg2 As System.Windows.Forms.Timer
    Friend WithEvents tmrRedStg1 As System.Windows.Forms.Timer
    Friend WithEvents lblProc As System.Windows.Forms.Label
    Friend WithEvents bttnCleanRedBrain As System.Windows.Forms.Button
    Friend WithEvents tmrRedBrainTmOut As System.Windows.Forms.Timer
    Friend WithEvents tmrRedBrainEn As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents tmrStopTimer As System.Windows.Forms.Timer
    Friend WithEvents lblProRun As System.Windows.Forms.Label
    Friend WithEvents lblSwi1 As System.Windows.Forms.Label
    Friend WithEvents lblSwi0 As System.Windows.Forms.Label
    Friend WithEvents tmrRedGameBoost As System.Windows.Forms.Timer
    Friend WithEvents tmrProcessChecker As System.Windows.Forms.Timer
End Class
