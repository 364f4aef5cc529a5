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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.lblNotice = New System.Windows.Forms.Label()
        Me.panLst = New System.Windows.Forms.Panel()
        Me.lstCleaner = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CntMnStrpLstCleaner = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenFilePathToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.imgproc = New System.Windows.Forms.ImageList(Me.components)
        Me.lstCleanerOtherfls = New System.Windows.Forms.ListView()
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CntMnStpLstCleanerOther = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.picTick = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTogIntFls = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bttnClean = New System.Windows.Forms.Button()
        Me.lblItems = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblSzonDsk = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblTogOthFls = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.bttnCleanOther = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblscanitemsoth = New System.Windows.Forms.Label()
        Me.lblscansizeoth = New System.Windows.Forms.Label()
        Me.lstUnProc = New System.Windows.Forms.ListView()
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblTogPro = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.bttnKllPro = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblUnWanProc = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ProgramsLvw = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lstProc = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.btrefresh = New System.Windows.Forms.ToolStripButton()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.lstServ = New System.Windows.Forms.ListView()
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblSoftInst = New System.Windows.Forms.Label()
        Me.lblProcessRun = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CleanTempFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ABoutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContactUsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.lblLodNot = New System.Windows.Forms.Label()
        Me.lblOsName = New System.Windows.Forms.Label()
        Me.panWhole = New System.Windows.Forms.Panel()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.panLst.SuspendLayout()
        Me.CntMnStrpLstCleaner.SuspendLayout()
        Me.CntMnStpLstCleanerOther.SuspendLayout()
        CType(Me.picTick, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.panWhole.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ImageList = Me.imgproc
        Me.TabControl1.ItemSize = New System.Drawing.Size(62, 40)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(844, 520)
        Me.TabControl1.TabIndex = 6
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.ToolStrip1)
        Me.TabPage1.Controls.Add(Me.lblNotice)
        Me.TabPage1.Controls.Add(Me.panLst)
        Me.TabPage1.Location = New System.Drawing.Point(4, 44)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(836, 472)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Optimization"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStrip1.BackgroundImage = Global.Sys_Optimizer_v1._0.My.Resources.Resources.SysOptimizertopsd
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton3, Me.ToolStripButton7})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 417)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(830, 52)
        Me.ToolStrip1.TabIndex = 14
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.AutoSize = False
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(100, 47)
        Me.ToolStripButton3.Text = "Scan"
        Me.ToolStripButton3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.AutoSize = False
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(125, 47)
        Me.ToolStripButton7.Text = "Optimize"
        '
        'lblNotice
        '
        Me.lblNotice.AutoSize = True
        Me.lblNotice.Location = New System.Drawing.Point(28, 25)
        Me.lblNotice.Name = "lblNotice"
        Me.lblNotice.Size = New System.Drawing.Size(462, 13)
        Me.lblNotice.TabIndex = 13
        Me.lblNotice.Text = "Welcome to Sys Optimizer. Click scan to scan you system to determine the things t" & _
    "o be optimized"
        '
        'panLst
        '
        Me.panLst.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panLst.BackColor = System.Drawing.Color.White
        Me.panLst.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panLst.Controls.Add(Me.lstCleaner)
        Me.panLst.Controls.Add(Me.lstCleanerOtherfls)
        Me.panLst.Controls.Add(Me.picTick)
        Me.panLst.Controls.Add(Me.Panel1)
        Me.panLst.Controls.Add(Me.Panel2)
        Me.panLst.Controls.Add(Me.lstUnProc)
        Me.panLst.Controls.Add(Me.Panel4)
        Me.panLst.Location = New System.Drawing.Point(3, 3)
        Me.panLst.Name = "panLst"
        Me.panLst.Size = New System.Drawing.Size(830, 411)
        Me.panLst.TabIndex = 8
        '
        'lstCleaner
        '
        Me.lstCleaner.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstCleaner.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lstCleaner.ContextMenuStrip = Me.CntMnStrpLstCleaner
        Me.lstCleaner.FullRowSelect = True
        Me.lstCleaner.Location = New System.Drawing.Point(0, 57)
        Me.lstCleaner.Name = "lstCleaner"
        Me.lstCleaner.Size = New System.Drawing.Size(830, 351)
        Me.lstCleaner.SmallImageList = Me.imgproc
        Me.lstCleaner.TabIndex = 10
        Me.lstCleaner.UseCompatibleStateImageBehavior = False
        Me.lstCleaner.View = System.Windows.Forms.View.Details
        Me.lstCleaner.Visible = False
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "File Name"
        Me.ColumnHeader3.Width = 551
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Type"
        Me.ColumnHeader4.Width = 98
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Size ( KB/MB )"
        Me.ColumnHeader5.Width = 110
        '
        'CntMnStrpLstCleaner
        '
        Me.CntMnStrpLstCleaner.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenFilePathToolStripMenuItem})
        Me.CntMnStrpLstCleaner.Name = "CntMnStrpLstCleaner"
        Me.CntMnStrpLstCleaner.Size = New System.Drawing.Size(152, 26)
        '
        'OpenFilePathToolStripMenuItem
        '
        Me.OpenFilePathToolStripMenuItem.Enabled = False
        Me.OpenFilePathToolStripMenuItem.Name = "OpenFilePathToolStripMenuItem"
        Me.OpenFilePathToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.OpenFilePathToolStripMenuItem.Text = "Open File Path"
        '
        'imgproc
        '
        Me.imgproc.ImageStream = CType(resources.GetObject("imgproc.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgproc.TransparentColor = System.Drawing.Color.Transparent
        Me.imgproc.Images.SetKeyName(0, "cmd(1).png")
        Me.imgproc.Images.SetKeyName(1, "1344594568_zip.png")
        Me.imgproc.Images.SetKeyName(2, "1344594735_firefox-icon.png")
        Me.imgproc.Images.SetKeyName(3, "ess_icon_80x80.jpg")
        Me.imgproc.Images.SetKeyName(4, "1344595239_Folder.png")
        Me.imgproc.Images.SetKeyName(5, "ati_radeon_icon_by_iconartist-d47vj1w.png")
        Me.imgproc.Images.SetKeyName(6, "Ashampoo_Snap_2012.08.10_16h21m00s_001_.png")
        Me.imgproc.Images.SetKeyName(7, "1344599081_Internet-explorer.png")
        Me.imgproc.Images.SetKeyName(8, "1344600002_google-chrome.png")
        Me.imgproc.Images.SetKeyName(9, "1344600200_opera.png")
        Me.imgproc.Images.SetKeyName(10, "1344600395_safari_browser.png")
        Me.imgproc.Images.SetKeyName(11, "1344878938_mycomputer.png")
        Me.imgproc.Images.SetKeyName(12, "1344879326_software_development.png")
        Me.imgproc.Images.SetKeyName(13, "1345211171_thunderbird-icon.png")
        Me.imgproc.Images.SetKeyName(14, "1323106859_picons17.png")
        Me.imgproc.Images.SetKeyName(15, "1351758038_Evernote.png")
        Me.imgproc.Images.SetKeyName(16, "1351758343_utorrent.png")
        Me.imgproc.Images.SetKeyName(17, "1351759252_nvidia-settings.png")
        '
        'lstCleanerOtherfls
        '
        Me.lstCleanerOtherfls.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstCleanerOtherfls.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16})
        Me.lstCleanerOtherfls.ContextMenuStrip = Me.CntMnStpLstCleanerOther
        Me.lstCleanerOtherfls.FullRowSelect = True
        Me.lstCleanerOtherfls.Location = New System.Drawing.Point(0, 112)
        Me.lstCleanerOtherfls.Name = "lstCleanerOtherfls"
        Me.lstCleanerOtherfls.Size = New System.Drawing.Size(827, 296)
        Me.lstCleanerOtherfls.SmallImageList = Me.imgproc
        Me.lstCleanerOtherfls.TabIndex = 18
        Me.lstCleanerOtherfls.UseCompatibleStateImageBehavior = False
        Me.lstCleanerOtherfls.View = System.Windows.Forms.View.Details
        Me.lstCleanerOtherfls.Visible = False
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "File Name"
        Me.ColumnHeader14.Width = 554
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Type"
        Me.ColumnHeader15.Width = 98
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Size ( KB/MB )"
        Me.ColumnHeader16.Width = 110
        '
        'CntMnStpLstCleanerOther
        '
        Me.CntMnStpLstCleanerOther.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.CntMnStpLstCleanerOther.Name = "CntMnStrpLstCleaner"
        Me.CntMnStpLstCleanerOther.Size = New System.Drawing.Size(152, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Enabled = False
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.ToolStripMenuItem1.Text = "Open File Path"
        '
        'picTick
        '
        Me.picTick.Image = CType(resources.GetObject("picTick.Image"), System.Drawing.Image)
        Me.picTick.Location = New System.Drawing.Point(5, 22)
        Me.picTick.Name = "picTick"
        Me.picTick.Size = New System.Drawing.Size(16, 16)
        Me.picTick.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTick.TabIndex = 24
        Me.picTick.TabStop = False
        Me.picTick.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.lblTogIntFls)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.bttnClean)
        Me.Panel1.Controls.Add(Me.lblItems)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.lblSzonDsk)
        Me.Panel1.Location = New System.Drawing.Point(-3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(836, 54)
        Me.Panel1.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.Panel1, "Click to see list of Unwanted files")
        Me.Panel1.Visible = False
        '
        'lblTogIntFls
        '
        Me.lblTogIntFls.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTogIntFls.AutoSize = True
        Me.lblTogIntFls.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTogIntFls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTogIntFls.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lblTogIntFls.Location = New System.Drawing.Point(585, 30)
        Me.lblTogIntFls.Name = "lblTogIntFls"
        Me.lblTogIntFls.Size = New System.Drawing.Size(67, 13)
        Me.lblTogIntFls.TabIndex = 13
        Me.lblTogIntFls.Text = "Show details"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(105, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Internet Files"
        '
        'bttnClean
        '
        Me.bttnClean.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bttnClean.Location = New System.Drawing.Point(658, 16)
        Me.bttnClean.Name = "bttnClean"
        Me.bttnClean.Size = New System.Drawing.Size(163, 23)
        Me.bttnClean.TabIndex = 14
        Me.bttnClean.Text = "Clean Items"
        Me.bttnClean.UseVisualStyleBackColor = True
        Me.bttnClean.Visible = False
        '
        'lblItems
        '
        Me.lblItems.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblItems.AutoSize = True
        Me.lblItems.BackColor = System.Drawing.Color.Transparent
        Me.lblItems.Location = New System.Drawing.Point(364, 8)
        Me.lblItems.Name = "lblItems"
        Me.lblItems.Size = New System.Drawing.Size(147, 13)
        Me.lblItems.TabIndex = 9
        Me.lblItems.Text = "Items to be Optimized : 99999"
        Me.lblItems.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(28, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        '
        'lblSzonDsk
        '
        Me.lblSzonDsk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSzonDsk.AutoSize = True
        Me.lblSzonDsk.BackColor = System.Drawing.Color.Transparent
        Me.lblSzonDsk.Location = New System.Drawing.Point(364, 32)
        Me.lblSzonDsk.Name = "lblSzonDsk"
        Me.lblSzonDsk.Size = New System.Drawing.Size(39, 13)
        Me.lblSzonDsk.TabIndex = 11
        Me.lblSzonDsk.Text = "Label1"
        Me.lblSzonDsk.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.lblTogOthFls)
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Controls.Add(Me.bttnCleanOther)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.lblscanitemsoth)
        Me.Panel2.Controls.Add(Me.lblscansizeoth)
        Me.Panel2.Location = New System.Drawing.Point(-3, 58)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(843, 54)
        Me.Panel2.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.Panel2, "Click to see list of unwanted files")
        Me.Panel2.Visible = False
        '
        'lblTogOthFls
        '
        Me.lblTogOthFls.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTogOthFls.AutoSize = True
        Me.lblTogOthFls.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTogOthFls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTogOthFls.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lblTogOthFls.Location = New System.Drawing.Point(584, 35)
        Me.lblTogOthFls.Name = "lblTogOthFls"
        Me.lblTogOthFls.Size = New System.Drawing.Size(67, 13)
        Me.lblTogOthFls.TabIndex = 17
        Me.lblTogOthFls.Text = "Show details"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(28, 16)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 17
        Me.PictureBox2.TabStop = False
        '
        'bttnCleanOther
        '
        Me.bttnCleanOther.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bttnCleanOther.Location = New System.Drawing.Point(658, 20)
        Me.bttnCleanOther.Name = "bttnCleanOther"
        Me.bttnCleanOther.Size = New System.Drawing.Size(163, 23)
        Me.bttnCleanOther.TabIndex = 14
        Me.bttnCleanOther.Text = "Clean Items"
        Me.bttnCleanOther.UseVisualStyleBackColor = True
        Me.bttnCleanOther.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(105, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Other Files"
        '
        'lblscanitemsoth
        '
        Me.lblscanitemsoth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblscanitemsoth.AutoSize = True
        Me.lblscanitemsoth.BackColor = System.Drawing.Color.Transparent
        Me.lblscanitemsoth.Location = New System.Drawing.Point(364, 12)
        Me.lblscanitemsoth.Name = "lblscanitemsoth"
        Me.lblscanitemsoth.Size = New System.Drawing.Size(147, 13)
        Me.lblscanitemsoth.TabIndex = 9
        Me.lblscanitemsoth.Text = "Items to be Optimized : 99999"
        Me.lblscanitemsoth.Visible = False
        '
        'lblscansizeoth
        '
        Me.lblscansizeoth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblscansizeoth.AutoSize = True
        Me.lblscansizeoth.BackColor = System.Drawing.Color.Transparent
        Me.lblscansizeoth.Location = New System.Drawing.Point(364, 36)
        Me.lblscansizeoth.Name = "lblscansizeoth"
        Me.lblscansizeoth.Size = New System.Drawing.Size(39, 13)
        Me.lblscansizeoth.TabIndex = 11
        Me.lblscansizeoth.Text = "Label1"
        Me.lblscansizeoth.Visible = False
        '
        'lstUnProc
        '
        Me.lstUnProc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstUnProc.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19})
        Me.lstUnProc.ContextMenuStrip = Me.CntMnStpLstCleanerOther
        Me.lstUnProc.FullRowSelect = True
        Me.lstUnProc.Location = New System.Drawing.Point(0, 167)
        Me.lstUnProc.Name = "lstUnProc"
        Me.lstUnProc.Size = New System.Drawing.Size(827, 241)
        Me.lstUnProc.TabIndex = 19
        Me.lstUnProc.UseCompatibleStateImageBehavior = False
        Me.lstUnProc.View = System.Windows.Forms.View.Details
        Me.lstUnProc.Visible = False
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Name"
        Me.ColumnHeader17.Width = 554
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "ID"
        Me.ColumnHeader18.Width = 98
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Memory (KB)"
        Me.ColumnHeader19.Width = 110
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel4.Controls.Add(Me.lblTogPro)
        Me.Panel4.Controls.Add(Me.PictureBox3)
        Me.Panel4.Controls.Add(Me.bttnKllPro)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.lblUnWanProc)
        Me.Panel4.Location = New System.Drawing.Point(-3, 113)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(836, 54)
        Me.Panel4.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.Panel4, "Click to see list of unwanted processes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.Panel4.Visible = False
        '
        'lblTogPro
        '
        Me.lblTogPro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTogPro.AutoSize = True
        Me.lblTogPro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTogPro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTogPro.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lblTogPro.Location = New System.Drawing.Point(586, 32)
        Me.lblTogPro.Name = "lblTogPro"
        Me.lblTogPro.Size = New System.Drawing.Size(67, 13)
        Me.lblTogPro.TabIndex = 18
        Me.lblTogPro.Text = "Show details"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(29, 16)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 17
        Me.PictureBox3.TabStop = False
        '
        'bttnKllPro
        '
        Me.bttnKllPro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bttnKllPro.Location = New System.Drawing.Point(658, 22)
        Me.bttnKllPro.Name = "bttnKllPro"
        Me.bttnKllPro.Size = New System.Drawing.Size(163, 23)
        Me.bttnKllPro.TabIndex = 14
        Me.bttnKllPro.Text = "Kill Processes"
        Me.bttnKllPro.UseVisualStyleBackColor = True
        Me.bttnKllPro.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(105, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Processes"
        '
        'lblUnWanProc
        '
        Me.lblUnWanProc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUnWanProc.AutoSize = True
        Me.lblUnWanProc.BackColor = System.Drawing.Color.Transparent
        Me.lblUnWanProc.Location = New System.Drawing.Point(364, 22)
        Me.lblUnWanProc.Name = "lblUnWanProc"
        Me.lblUnWanProc.Size = New System.Drawing.Size(147, 13)
        Me.lblUnWanProc.TabIndex = 9
        Me.lblUnWanProc.Text = "Unwanted Processes : 99999"
        Me.lblUnWanProc.Visible = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.ProgramsLvw)
        Me.TabPage3.Controls.Add(Me.ToolStrip2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 44)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(836, 472)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Software"
        '
        'ProgramsLvw
        '
        Me.ProgramsLvw.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgramsLvw.BackColor = System.Drawing.Color.White
        Me.ProgramsLvw.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader13})
        Me.ProgramsLvw.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgramsLvw.ForeColor = System.Drawing.Color.Black
        Me.ProgramsLvw.FullRowSelect = True
        Me.ProgramsLvw.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ProgramsLvw.HideSelection = False
        Me.ProgramsLvw.Location = New System.Drawing.Point(2, 3)
        Me.ProgramsLvw.MultiSelect = False
        Me.ProgramsLvw.Name = "ProgramsLvw"
        Me.ProgramsLvw.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProgramsLvw.Size = New System.Drawing.Size(828, 428)
        Me.ProgramsLvw.TabIndex = 13
        Me.ProgramsLvw.TileSize = New System.Drawing.Size(10, 15)
        Me.ProgramsLvw.UseCompatibleStateImageBehavior = False
        Me.ProgramsLvw.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 396
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Version"
        Me.ColumnHeader2.Width = 96
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Publisher"
        Me.ColumnHeader13.Width = 283
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStrip2.BackgroundImage = Global.Sys_Optimizer_v1._0.My.Resources.Resources.SysOptimizertopsd
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton4, Me.ToolStripButton2})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 430)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip2.Size = New System.Drawing.Size(836, 42)
        Me.ToolStrip2.TabIndex = 6
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(89, 39)
        Me.ToolStripButton4.Text = "Uninstall"
        Me.ToolStripButton4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(74, 39)
        Me.ToolStripButton2.Text = "Refresh"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lstProc)
        Me.TabPage2.Controls.Add(Me.ToolStrip3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 44)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(836, 472)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Processes"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lstProc
        '
        Me.lstProc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstProc.BackColor = System.Drawing.Color.White
        Me.lstProc.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader20, Me.ColumnHeader21})
        Me.lstProc.FullRowSelect = True
        Me.lstProc.Location = New System.Drawing.Point(0, 0)
        Me.lstProc.Name = "lstProc"
        Me.lstProc.Size = New System.Drawing.Size(834, 431)
        Me.lstProc.SmallImageList = Me.imgproc
        Me.lstProc.TabIndex = 15
        Me.lstProc.UseCompatibleStateImageBehavior = False
        Me.lstProc.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Name"
        Me.ColumnHeader6.Width = 250
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "ID"
        Me.ColumnHeader7.Width = 86
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Memory"
        Me.ColumnHeader8.Width = 113
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Threads"
        Me.ColumnHeader20.Width = 143
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Started"
        Me.ColumnHeader21.Width = 179
        '
        'ToolStrip3
        '
        Me.ToolStrip3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStrip3.BackgroundImage = Global.Sys_Optimizer_v1._0.My.Resources.Resources.SysOptimizertopsd
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.btrefresh})
        Me.ToolStrip3.Location = New System.Drawing.Point(3, 430)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip3.Size = New System.Drawing.Size(830, 39)
        Me.ToolStrip3.TabIndex = 14
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(106, 36)
        Me.ToolStripButton1.Text = "End Process"
        '
        'btrefresh
        '
        Me.btrefresh.Image = CType(resources.GetObject("btrefresh.Image"), System.Drawing.Image)
        Me.btrefresh.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btrefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btrefresh.Name = "btrefresh"
        Me.btrefresh.Size = New System.Drawing.Size(74, 36)
        Me.btrefresh.Text = "Refresh"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.lstServ)
        Me.TabPage4.Location = New System.Drawing.Point(4, 44)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(836, 472)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Services"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'lstServ
        '
        Me.lstServ.BackColor = System.Drawing.Color.White
        Me.lstServ.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12})
        Me.lstServ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstServ.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstServ.FullRowSelect = True
        Me.lstServ.Location = New System.Drawing.Point(0, 0)
        Me.lstServ.Name = "lstServ"
        Me.lstServ.Size = New System.Drawing.Size(836, 472)
        Me.lstServ.TabIndex = 1
        Me.lstServ.UseCompatibleStateImageBehavior = False
        Me.lstServ.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Name"
        Me.ColumnHeader9.Width = 265
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "ID"
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Description"
        Me.ColumnHeader11.Width = 303
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Status"
        Me.ColumnHeader12.Width = 96
        '
        'lblSoftInst
        '
        Me.lblSoftInst.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSoftInst.AutoSize = True
        Me.lblSoftInst.BackColor = System.Drawing.Color.Transparent
        Me.lblSoftInst.Location = New System.Drawing.Point(586, 31)
        Me.lblSoftInst.Name = "lblSoftInst"
        Me.lblSoftInst.Size = New System.Drawing.Size(138, 13)
        Me.lblSoftInst.TabIndex = 10
        Me.lblSoftInst.Text = "Software Installed : Loading"
        '
        'lblProcessRun
        '
        Me.lblProcessRun.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProcessRun.AutoSize = True
        Me.lblProcessRun.BackColor = System.Drawing.Color.Transparent
        Me.lblProcessRun.Location = New System.Drawing.Point(723, 31)
        Me.lblProcessRun.Name = "lblProcessRun"
        Me.lblProcessRun.Size = New System.Drawing.Size(117, 13)
        Me.lblProcessRun.TabIndex = 11
        Me.lblProcessRun.Text = "|    Processes : Loading"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(844, 31)
        Me.MenuStrip1.TabIndex = 7
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.FileToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FileToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ScanToolStripMenuItem, Me.CleanTempFilesToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.FileToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.FileToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 27)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ScanToolStripMenuItem
        '
        Me.ScanToolStripMenuItem.Name = "ScanToolStripMenuItem"
        Me.ScanToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.ScanToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ScanToolStripMenuItem.Text = "S&can"
        '
        'CleanTempFilesToolStripMenuItem
        '
        Me.CleanTempFilesToolStripMenuItem.Name = "CleanTempFilesToolStripMenuItem"
        Me.CleanTempFilesToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.CleanTempFilesToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.CleanTempFilesToolStripMenuItem.Text = "O&ptimize"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ExitToolStripMenuItem.Text = "&Exit"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem1})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(61, 27)
        Me.SettingsToolStripMenuItem.Text = "&Options"
        '
        'SettingsToolStripMenuItem1
        '
        Me.SettingsToolStripMenuItem1.Name = "SettingsToolStripMenuItem1"
        Me.SettingsToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.SettingsToolStripMenuItem1.Size = New System.Drawing.Size(135, 22)
        Me.SettingsToolStripMenuItem1.Text = "&Settings"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ABoutToolStripMenuItem1, Me.ContactUsToolStripMenuItem})
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(51, 27)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'ABoutToolStripMenuItem1
        '
        Me.ABoutToolStripMenuItem1.Name = "ABoutToolStripMenuItem1"
        Me.ABoutToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ABoutToolStripMenuItem1.Size = New System.Drawing.Size(149, 22)
        Me.ABoutToolStripMenuItem1.Text = "A&bout"
        '
        'ContactUsToolStripMenuItem
        '
        Me.ContactUsToolStripMenuItem.Name = "ContactUsToolStripMenuItem"
        Me.ContactUsToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.ContactUsToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.ContactUsToolStripMenuItem.Text = "Contact Us"
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Info"
        '
        'BackgroundWorker1
        '
        '
        'lblLodNot
        '
        Me.lblLodNot.AutoSize = True
        Me.lblLodNot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLodNot.Location = New System.Drawing.Point(362, 272)
        Me.lblLodNot.Name = "lblLodNot"
        Me.lblLodNot.Size = New System.Drawing.Size(56, 15)
        Me.lblLodNot.TabIndex = 12
        Me.lblLodNot.Text = "Loading..."
        '
        'lblOsName
        '
        Me.lblOsName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOsName.AutoSize = True
        Me.lblOsName.BackColor = System.Drawing.Color.Transparent
        Me.lblOsName.Location = New System.Drawing.Point(586, 7)
        Me.lblOsName.Name = "lblOsName"
        Me.lblOsName.Size = New System.Drawing.Size(76, 13)
        Me.lblOsName.TabIndex = 22
        Me.lblOsName.Text = "Os : Loading..."
        '
        'panWhole
        '
        Me.panWhole.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panWhole.BackColor = System.Drawing.Color.AliceBlue
        Me.panWhole.Controls.Add(Me.TabControl1)
        Me.panWhole.Location = New System.Drawing.Point(0, 49)
        Me.panWhole.Name = "panWhole"
        Me.panWhole.Size = New System.Drawing.Size(844, 520)
        Me.panWhole.TabIndex = 15
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = Global.Sys_Optimizer_v1._0.My.Resources.Resources.SysOptimizertopsd
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(844, 562)
        Me.Controls.Add(Me.lblOsName)
        Me.Controls.Add(Me.lblSoftInst)
        Me.Controls.Add(Me.lblProcessRun)
        Me.Controls.Add(Me.lblLodNot)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.panWhole)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(860, 600)
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sys Optimizer v0.9.3"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.panLst.ResumeLayout(False)
        Me.panLst.PerformLayout()
        Me.CntMnStrpLstCleaner.ResumeLayout(False)
        Me.CntMnStpLstCleanerOther.ResumeLayout(False)
        CType(Me.picTick, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.panWhole.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CleanTempFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblItems As System.Windows.Forms.Label
    Friend WithEvents lstCleaner As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblSzonDsk As System.Windows.Forms.Label
    Friend WithEvents CntMnStrpLstCleaner As ContextMenuStrip
    Friend WithEvents OpenFilePathToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents ProgramsLvw As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents ToolStripButton4 As ToolStripButton
    Friend WithEvents ToolStrip3 As ToolStrip
    Friend WithEvents btrefresh As ToolStripButton
    Friend WithEvents lstServ As ListView
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents bttnClean As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents bttnCleanOther As Button
    Friend WithEvents lblscanitemsoth As Label
    Friend WithEvents lblscansizeoth As Label
    Friend WithEvents lstCleanerOtherfls As ListView
    Friend WithEvents ColumnHeader14 As ColumnHeader
    Friend WithEvents ColumnHeader15 As ColumnHeader
    Friend WithEvents ColumnHeader16 As ColumnHeader
    Friend WithEvents panLst As Panel
    Friend WithEvents lblSoftInst As Label
    Friend WithEvents lblProcessRun As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents CntMnStpLstCleanerOther As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents Panel4 As Panel
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents bttnKllPro As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents lblUnWanProc As Label
    Friend WithEvents lstUnProc As ListView
    Friend WithEvents ColumnHeader17 As ColumnHeader
    Friend WithEvents ColumnHeader18 As ColumnHeader
    Friend WithEvents ColumnHeader19 As ColumnHeader
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents imgproc As ImageList
    Friend WithEvents lstProc As ListView
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader20 As ColumnHeader
    Friend WithEvents ColumnHeader21 As ColumnHeader
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblTogIntFls As Label
    Friend WithEvents lblTogOthFls As Label
    Friend WithEvents lblTogPro As Label
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ChooseItemsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ABoutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblLodNot As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblNotice As System.Windows.Forms.Label
    Friend WithEvents lblOsName As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents panWhole As System.Windows.Forms.Panel
    Friend WithEvents picTick As System.Windows.Forms.PictureBox
    Friend WithEvents ContactUsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem


End Class
