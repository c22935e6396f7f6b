Partial Class Main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.pModules = New System.Windows.Forms.Panel()
        Me.rbPTH = New System.Windows.Forms.RadioButton()
        Me.rbPTT = New System.Windows.Forms.RadioButton()
        Me.rbPTJ = New System.Windows.Forms.RadioButton()
        Me.rbPTD = New System.Windows.Forms.RadioButton()
        Me.tt = New System.Windows.Forms.ToolTip(Me.components)
        Me.bDo = New System.Windows.Forms.Button()
        Me.bPTTOpenPDF = New System.Windows.Forms.Button()
        Me.bPTTOpenResult = New System.Windows.Forms.Button()
        Me.bPTHOpenPDF = New System.Windows.Forms.Button()
        Me.bPTHOpenResult = New System.Windows.Forms.Button()
        Me.bPTJOpenPDF = New System.Windows.Forms.Button()
        Me.bPTJOpenResult = New System.Windows.Forms.Button()
        Me.bViewOutput = New System.Windows.Forms.Button()
        Me.bEmpty = New System.Windows.Forms.Button()
        Me.bRemove = New System.Windows.Forms.Button()
        Me.bOpen = New System.Windows.Forms.Button()
        Me.tlvPTD = New TSSFL.UIControl.TListView()
        Me.chFN = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chSize = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chPages = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chSelected = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chResult = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEmpty = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiPDF = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPDFLoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiOutput = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiOutLoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.il = New System.Windows.Forms.ImageList(Me.components)
        Me.pPTD = New System.Windows.Forms.Panel()
        Me.bOpenPDF = New System.Windows.Forms.Button()
        Me.bOpenResult = New System.Windows.Forms.Button()
        Me.cb = New System.Windows.Forms.ComboBox()
        Me.lOutType = New System.Windows.Forms.Label()
        Me.rbWord = New System.Windows.Forms.RadioButton()
        Me.rbRTF = New System.Windows.Forms.RadioButton()
        Me.gbPath = New System.Windows.Forms.GroupBox()
        Me.llOpen = New System.Windows.Forms.LinkLabel()
        Me.llSelPath = New System.Windows.Forms.LinkLabel()
        Me.tbPath = New System.Windows.Forms.TextBox()
        Me.rbCustomize = New System.Windows.Forms.RadioButton()
        Me.rbSame = New System.Windows.Forms.RadioButton()
        Me.bOpt = New System.Windows.Forms.Button()
        Me.bLicense = New System.Windows.Forms.Button()
        Me.bHelp = New System.Windows.Forms.Button()
        Me.bLang = New System.Windows.Forms.Button()
        Me.cmsLicense = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiLBuy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLInput = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLRetrieve = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsHelp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiVFS = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiVCU = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCLI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiHHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHVT = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSupport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiHHome = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHPH = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHTSSI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiHTrans = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiHLatest = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHRecommend = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiHFB = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHTwitter = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiHAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsLangs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tBg = New System.Windows.Forms.Timer(Me.components)
        Me.lProgress = New System.Windows.Forms.Label()
        Me.pPTT = New System.Windows.Forms.Panel()
        Me.tlvPTT = New TSSFL.UIControl.TListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.pPTH = New System.Windows.Forms.Panel()
        Me.tlvPTH = New TSSFL.UIControl.TListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.pPTJ = New System.Windows.Forms.Panel()
        Me.rbTGA = New System.Windows.Forms.RadioButton()
        Me.rbPCX = New System.Windows.Forms.RadioButton()
        Me.rbTIF = New System.Windows.Forms.RadioButton()
        Me.rbBMP = New System.Windows.Forms.RadioButton()
        Me.rbGIF = New System.Windows.Forms.RadioButton()
        Me.rbPNG = New System.Windows.Forms.RadioButton()
        Me.rbJPG = New System.Windows.Forms.RadioButton()
        Me.llPTJOther = New System.Windows.Forms.LinkLabel()
        Me.cbPTJPages = New System.Windows.Forms.ComboBox()
        Me.tlvPTJ = New TSSFL.UIControl.TListView()
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lFormat = New System.Windows.Forms.Label()
        Me.pProgress = New System.Windows.Forms.Panel()
        Me.lProgText = New System.Windows.Forms.Label()
        Me.tDS = New System.Windows.Forms.Timer(Me.components)
        Me.tLK = New System.Windows.Forms.Timer(Me.components)
        Me.tCU = New System.Windows.Forms.Timer(Me.components)
        Me.pModules.SuspendLayout()
        Me.cms.SuspendLayout()
        Me.pPTD.SuspendLayout()
        Me.gbPath.SuspendLayout()
        Me.cmsLicense.SuspendLayout()
        Me.cmsHelp.SuspendLayout()
        Me.pPTT.SuspendLayout()
        Me.pPTH.SuspendLayout()
        Me.pPTJ.SuspendLayout()
        Me.pProgress.SuspendLayout()
        Me.SuspendLayout()
        '
        'pModules
        '
        Me.pModules.Controls.Add(Me.rbPTH)
        Me.pModules.Controls.Add(Me.rbPTT)
        Me.pModules.Controls.Add(Me.rbPTJ)
        Me.pModules.Controls.Add(Me.rbPTD)
        Me.pModules.Location = New System.Drawing.Point(9, 409)
        Me.pModules.Name = "pModules"
        Me.pModules.Size = New System.Drawing.Size(1081, 57)
        Me.pModules.TabIndex = 100
        '
        'rbPTH
        '
        Me.rbPTH.AccessibleDescription = ""
        Me.rbPTH.AccessibleName = "pth_desc"
        Me.rbPTH.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbPTH.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.rbPTH.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rbPTH.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rbPTH.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rbPTH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbPTH.Font = New System.Drawing.Font("Segoe UI", 15.75!)
        Me.rbPTH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rbPTH.Image = Global.My.Resources.Resources.pth48
        Me.rbPTH.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rbPTH.Location = New System.Drawing.Point(597, 0)
        Me.rbPTH.Name = "rbPTH"
        Me.rbPTH.Size = New System.Drawing.Size(200, 57)
        Me.rbPTH.TabIndex = 104
        Me.rbPTH.Text = "        PDF to &HTML"
        Me.rbPTH.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbPTH.UseVisualStyleBackColor = False
        '
        'rbPTT
        '
        Me.rbPTT.AccessibleDescription = ""
        Me.rbPTT.AccessibleName = "ptt_desc"
        Me.rbPTT.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbPTT.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.rbPTT.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rbPTT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rbPTT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rbPTT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbPTT.Font = New System.Drawing.Font("Segoe UI", 15.75!)
        Me.rbPTT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rbPTT.Image = Global.My.Resources.Resources.ptt48
        Me.rbPTT.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rbPTT.Location = New System.Drawing.Point(398, 0)
        Me.rbPTT.Name = "rbPTT"
        Me.rbPTT.Size = New System.Drawing.Size(200, 57)
        Me.rbPTT.TabIndex = 103
        Me.rbPTT.Text = "        PDF to &Text"
        Me.rbPTT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbPTT.UseVisualStyleBackColor = False
        '
        'rbPTJ
        '
        Me.rbPTJ.AccessibleDescription = ""
        Me.rbPTJ.AccessibleName = "ptj_desc"
        Me.rbPTJ.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbPTJ.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.rbPTJ.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rbPTJ.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rbPTJ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rbPTJ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbPTJ.Font = New System.Drawing.Font("Segoe UI", 15.75!)
        Me.rbPTJ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rbPTJ.Image = Global.My.Resources.Resources.ptj48
        Me.rbPTJ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rbPTJ.Location = New System.Drawing.Point(199, 0)
        Me.rbPTJ.Name = "rbPTJ"
        Me.rbPTJ.Size = New System.Drawing.Size(200, 57)
        Me.rbPTJ.TabIndex = 102
        Me.rbPTJ.Text = "        PDF to &JPG"
        Me.rbPTJ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbPTJ.UseVisualStyleBackColor = False
        '
        'rbPTD
        '
        Me.rbPTD.AccessibleDescription = ""
        Me.rbPTD.AccessibleName = "ptd_desc"
        Me.rbPTD.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbPTD.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.rbPTD.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rbPTD.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rbPTD.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rbPTD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbPTD.Font = New System.Drawing.Font("Segoe UI", 15.75!)
        Me.rbPTD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rbPTD.Image = Global.My.Resources.Resources.ptd48
        Me.rbPTD.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rbPTD.Location = New System.Drawing.Point(0, 0)
        Me.rbPTD.Name = "rbPTD"
        Me.rbPTD.Size = New System.Drawing.Size(200, 57)
        Me.rbPTD.TabIndex = 101
        Me.rbPTD.Text = "         PDF to &DOC"
        Me.rbPTD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tt.SetToolTip(Me.rbPTD, "Converts PDF files to Word (.doc) or WordPad (.rtf) documents in batch mode.")
        Me.rbPTD.UseVisualStyleBackColor = False
        '
        'tt
        '
        Me.tt.IsBalloon = True
        '
        'bDo
        '
        Me.bDo.AccessibleDescription = "convert_all_btn"
        Me.bDo.AccessibleName = ""
        Me.bDo.FlatAppearance.BorderSize = 0
        Me.bDo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bDo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bDo.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.bDo.ForeColor = System.Drawing.Color.Firebrick
        Me.bDo.Image = Global.My.Resources.Resources.ptx40
        Me.bDo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bDo.Location = New System.Drawing.Point(652, 324)
        Me.bDo.Margin = New System.Windows.Forms.Padding(4)
        Me.bDo.Name = "bDo"
        Me.bDo.Size = New System.Drawing.Size(154, 74)
        Me.bDo.TabIndex = 5
        Me.bDo.Text = "Convert All"
        Me.bDo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tt.SetToolTip(Me.bDo, "Converts all above PDF files to HTML web pages <F5>.")
        Me.bDo.UseVisualStyleBackColor = True
        '
        'bPTTOpenPDF
        '
        Me.bPTTOpenPDF.AccessibleName = "open_pdf_tip"
        Me.bPTTOpenPDF.BackColor = System.Drawing.SystemColors.Window
        Me.bPTTOpenPDF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bPTTOpenPDF.FlatAppearance.BorderSize = 0
        Me.bPTTOpenPDF.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Window
        Me.bPTTOpenPDF.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Window
        Me.bPTTOpenPDF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bPTTOpenPDF.Image = Global.My.Resources.Resources.view16
        Me.bPTTOpenPDF.Location = New System.Drawing.Point(231, 88)
        Me.bPTTOpenPDF.Name = "bPTTOpenPDF"
        Me.bPTTOpenPDF.Size = New System.Drawing.Size(22, 22)
        Me.bPTTOpenPDF.TabIndex = 502
        Me.tt.SetToolTip(Me.bPTTOpenPDF, "Opens this PDF file <Double-click>.")
        Me.bPTTOpenPDF.UseVisualStyleBackColor = False
        Me.bPTTOpenPDF.Visible = False
        '
        'bPTTOpenResult
        '
        Me.bPTTOpenResult.AccessibleName = "open_output"
        Me.bPTTOpenResult.BackColor = System.Drawing.SystemColors.Window
        Me.bPTTOpenResult.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bPTTOpenResult.FlatAppearance.BorderSize = 0
        Me.bPTTOpenResult.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Window
        Me.bPTTOpenResult.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Window
        Me.bPTTOpenResult.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bPTTOpenResult.Image = Global.My.Resources.Resources.view16
        Me.bPTTOpenResult.Location = New System.Drawing.Point(542, 135)
        Me.bPTTOpenResult.Name = "bPTTOpenResult"
        Me.bPTTOpenResult.Size = New System.Drawing.Size(22, 22)
        Me.bPTTOpenResult.TabIndex = 503
        Me.tt.SetToolTip(Me.bPTTOpenResult, "Opens the output file.")
        Me.bPTTOpenResult.UseVisualStyleBackColor = False
        Me.bPTTOpenResult.Visible = False
        '
        'bPTHOpenPDF
        '
        Me.bPTHOpenPDF.AccessibleName = "open_pdf_tip"
        Me.bPTHOpenPDF.BackColor = System.Drawing.SystemColors.Window
        Me.bPTHOpenPDF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bPTHOpenPDF.FlatAppearance.BorderSize = 0
        Me.bPTHOpenPDF.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Window
        Me.bPTHOpenPDF.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Window
        Me.bPTHOpenPDF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bPTHOpenPDF.Image = Global.My.Resources.Resources.view16
        Me.bPTHOpenPDF.Location = New System.Drawing.Point(231, 88)
        Me.bPTHOpenPDF.Name = "bPTHOpenPDF"
        Me.bPTHOpenPDF.Size = New System.Drawing.Size(22, 22)
        Me.bPTHOpenPDF.TabIndex = 602
        Me.tt.SetToolTip(Me.bPTHOpenPDF, "Opens this PDF file <Double-click>.")
        Me.bPTHOpenPDF.UseVisualStyleBackColor = False
        Me.bPTHOpenPDF.Visible = False
        '
        'bPTHOpenResult
        '
        Me.bPTHOpenResult.AccessibleName = "open_output"
        Me.bPTHOpenResult.BackColor = System.Drawing.SystemColors.Window
        Me.bPTHOpenResult.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bPTHOpenResult.FlatAppearance.BorderSize = 0
        Me.bPTHOpenResult.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Window
        Me.bPTHOpenResult.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Window
        Me.bPTHOpenResult.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bPTHOpenResult.Image = Global.My.Resources.Resources.view16
        Me.bPTHOpenResult.Location = New System.Drawing.Point(542, 135)
        Me.bPTHOpenResult.Name = "bPTHOpenResult"
        Me.bPTHOpenResult.Size = New System.Drawing.Size(22, 22)
        Me.bPTHOpenResult.TabIndex = 603
        Me.tt.SetToolTip(Me.bPTHOpenResult, "Opens the output file.")
        Me.bPTHOpenResult.UseVisualStyleBackColor = False
        Me.bPTHOpenResult.Visible = False
        '
        'bPTJOpenPDF
        '
        Me.bPTJOpenPDF.AccessibleName = "open_pdf_tip"
        Me.bPTJOpenPDF.BackColor = System.Drawing.SystemColors.Window
        Me.bPTJOpenPDF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bPTJOpenPDF.FlatAppearance.BorderSize = 0
        Me.bPTJOpenPDF.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Window
        Me.bPTJOpenPDF.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Window
        Me.bPTJOpenPDF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bPTJOpenPDF.Image = Global.My.Resources.Resources.view24
        Me.bPTJOpenPDF.Location = New System.Drawing.Point(140, 51)
        Me.bPTJOpenPDF.Name = "bPTJOpenPDF"
        Me.bPTJOpenPDF.Size = New System.Drawing.Size(26, 26)
        Me.bPTJOpenPDF.TabIndex = 402
        Me.tt.SetToolTip(Me.bPTJOpenPDF, "Opens this PDF file <Double-click>.")
        Me.bPTJOpenPDF.UseVisualStyleBackColor = False
        Me.bPTJOpenPDF.Visible = False
        '
        'bPTJOpenResult
        '
        Me.bPTJOpenResult.AccessibleName = "open_location_tip"
        Me.bPTJOpenResult.BackColor = System.Drawing.SystemColors.Window
        Me.bPTJOpenResult.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bPTJOpenResult.FlatAppearance.BorderSize = 0
        Me.bPTJOpenResult.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Window
        Me.bPTJOpenResult.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Window
        Me.bPTJOpenResult.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bPTJOpenResult.Image = Global.My.Resources.Resources.view24
        Me.bPTJOpenResult.Location = New System.Drawing.Point(571, 38)
        Me.bPTJOpenResult.Name = "bPTJOpenResult"
        Me.bPTJOpenResult.Size = New System.Drawing.Size(26, 26)
        Me.bPTJOpenResult.TabIndex = 404
        Me.tt.SetToolTip(Me.bPTJOpenResult, "Opens the the location of output files.")
        Me.bPTJOpenResult.UseVisualStyleBackColor = False
        Me.bPTJOpenResult.Visible = False
        '
        'bViewOutput
        '
        Me.bViewOutput.AccessibleDescription = "view_out"
        Me.bViewOutput.AccessibleName = "view_out_tip"
        Me.bViewOutput.FlatAppearance.BorderSize = 0
        Me.bViewOutput.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bViewOutput.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bViewOutput.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bViewOutput.Image = Global.My.Resources.Resources.view24
        Me.bViewOutput.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bViewOutput.Location = New System.Drawing.Point(386, 10)
        Me.bViewOutput.Name = "bViewOutput"
        Me.bViewOutput.Size = New System.Drawing.Size(128, 49)
        Me.bViewOutput.TabIndex = 4
        Me.bViewOutput.Text = "View Output File(s)"
        Me.bViewOutput.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bViewOutput.UseVisualStyleBackColor = True
        '
        'bEmpty
        '
        Me.bEmpty.AccessibleDescription = "empty"
        Me.bEmpty.AccessibleName = "empty_tip"
        Me.bEmpty.FlatAppearance.BorderSize = 0
        Me.bEmpty.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bEmpty.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bEmpty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEmpty.Image = Global.My.Resources.Resources.empty24
        Me.bEmpty.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bEmpty.Location = New System.Drawing.Point(314, 10)
        Me.bEmpty.Name = "bEmpty"
        Me.bEmpty.Size = New System.Drawing.Size(53, 49)
        Me.bEmpty.TabIndex = 3
        Me.bEmpty.Text = "Empty"
        Me.bEmpty.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bEmpty.UseVisualStyleBackColor = True
        '
        'bRemove
        '
        Me.bRemove.AccessibleDescription = "remove"
        Me.bRemove.AccessibleName = "remove_tip"
        Me.bRemove.AutoSize = True
        Me.bRemove.FlatAppearance.BorderSize = 0
        Me.bRemove.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bRemove.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bRemove.Image = Global.My.Resources.Resources.remove24
        Me.bRemove.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bRemove.Location = New System.Drawing.Point(201, 10)
        Me.bRemove.Name = "bRemove"
        Me.bRemove.Size = New System.Drawing.Size(64, 49)
        Me.bRemove.TabIndex = 2
        Me.bRemove.Text = "Remove"
        Me.bRemove.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bRemove.UseVisualStyleBackColor = True
        '
        'bOpen
        '
        Me.bOpen.AccessibleDescription = "add"
        Me.bOpen.AccessibleName = "add_tip"
        Me.bOpen.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.bOpen.ForeColor = System.Drawing.Color.Firebrick
        Me.bOpen.Image = Global.My.Resources.Resources.add32
        Me.bOpen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bOpen.Location = New System.Drawing.Point(9, 9)
        Me.bOpen.Margin = New System.Windows.Forms.Padding(4)
        Me.bOpen.Name = "bOpen"
        Me.bOpen.Size = New System.Drawing.Size(183, 50)
        Me.bOpen.TabIndex = 1
        Me.bOpen.Text = "add"
        Me.bOpen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bOpen.UseVisualStyleBackColor = True
        '
        'tlvPTD
        '
        Me.tlvPTD.AllowDrop = True
        Me.tlvPTD.BackColor = System.Drawing.SystemColors.Window
        Me.tlvPTD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tlvPTD.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chFN, Me.chSize, Me.chPages, Me.chSelected, Me.chResult})
        Me.tlvPTD.ContextMenuStrip = Me.cms
        Me.tlvPTD.FullRowSelect = True
        Me.tlvPTD.GridLines = True
        Me.tlvPTD.HideSelection = False
        Me.tlvPTD.Location = New System.Drawing.Point(-1, -1)
        Me.tlvPTD.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tlvPTD.Name = "tlvPTD"
        Me.tlvPTD.ShowItemToolTips = True
        Me.tlvPTD.Size = New System.Drawing.Size(799, 215)
        Me.tlvPTD.SmallImageList = Me.il
        Me.tlvPTD.TabIndex = 301
        Me.tlvPTD.UseCompatibleStateImageBehavior = False
        Me.tlvPTD.View = System.Windows.Forms.View.Details
        '
        'chFN
        '
        Me.chFN.Tag = "pdf_list"
        Me.chFN.Text = "pdf_list"
        Me.chFN.Width = 192
        '
        'chSize
        '
        Me.chSize.Tag = "size"
        Me.chSize.Text = "size"
        Me.chSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chSize.Width = 80
        '
        'chPages
        '
        Me.chPages.Tag = "total_pages"
        Me.chPages.Text = "total_pages"
        Me.chPages.Width = 140
        '
        'chSelected
        '
        Me.chSelected.Tag = "selected_pages"
        Me.chSelected.Text = "selected_pages"
        Me.chSelected.Width = 143
        '
        'chResult
        '
        Me.chResult.Tag = "result"
        Me.chResult.Text = "result"
        Me.chResult.Width = 160
        '
        'cms
        '
        Me.cms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAdd, Me.ToolStripMenuItem1, Me.tsmiRemove, Me.tsmiEmpty, Me.ToolStripMenuItem2, Me.tsmiPDF, Me.tsmiPDFLoc, Me.ToolStripSeparator7, Me.tsmiOutput, Me.tsmiOutLoc})
        Me.cms.Name = "cms"
        Me.cms.Size = New System.Drawing.Size(205, 176)
        '
        'tsmiAdd
        '
        Me.tsmiAdd.AccessibleDescription = "add_pdf"
        Me.tsmiAdd.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiAdd.Name = "tsmiAdd"
        Me.tsmiAdd.Size = New System.Drawing.Size(204, 22)
        Me.tsmiAdd.Text = "Add PDF Files..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(201, 6)
        '
        'tsmiRemove
        '
        Me.tsmiRemove.AccessibleDescription = "remove_items"
        Me.tsmiRemove.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiRemove.Name = "tsmiRemove"
        Me.tsmiRemove.Size = New System.Drawing.Size(204, 22)
        Me.tsmiRemove.Text = "Remove Selected Item(s)"
        '
        'tsmiEmpty
        '
        Me.tsmiEmpty.AccessibleDescription = "empty_list"
        Me.tsmiEmpty.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiEmpty.Name = "tsmiEmpty"
        Me.tsmiEmpty.Size = New System.Drawing.Size(204, 22)
        Me.tsmiEmpty.Text = "Empty Listing"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(201, 6)
        '
        'tsmiPDF
        '
        Me.tsmiPDF.AccessibleDescription = "view_pdf"
        Me.tsmiPDF.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiPDF.Name = "tsmiPDF"
        Me.tsmiPDF.Size = New System.Drawing.Size(204, 22)
        Me.tsmiPDF.Text = "View PDF File(s)"
        '
        'tsmiPDFLoc
        '
        Me.tsmiPDFLoc.AccessibleDescription = "pdf_loc"
        Me.tsmiPDFLoc.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiPDFLoc.Name = "tsmiPDFLoc"
        Me.tsmiPDFLoc.Size = New System.Drawing.Size(204, 22)
        Me.tsmiPDFLoc.Text = "Open PDF location(s)"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(201, 6)
        '
        'tsmiOutput
        '
        Me.tsmiOutput.AccessibleDescription = "view_out_right"
        Me.tsmiOutput.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiOutput.Name = "tsmiOutput"
        Me.tsmiOutput.Size = New System.Drawing.Size(204, 22)
        Me.tsmiOutput.Text = "View Output File(s)"
        '
        'tsmiOutLoc
        '
        Me.tsmiOutLoc.AccessibleDescription = "out_loc"
        Me.tsmiOutLoc.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiOutLoc.Name = "tsmiOutLoc"
        Me.tsmiOutLoc.Size = New System.Drawing.Size(204, 22)
        Me.tsmiOutLoc.Text = "Open output location(s)"
        '
        'il
        '
        Me.il.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.il.ImageSize = New System.Drawing.Size(24, 24)
        Me.il.TransparentColor = System.Drawing.Color.Transparent
        '
        'pPTD
        '
        Me.pPTD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pPTD.Controls.Add(Me.bOpenPDF)
        Me.pPTD.Controls.Add(Me.bOpenResult)
        Me.pPTD.Controls.Add(Me.cb)
        Me.pPTD.Controls.Add(Me.lOutType)
        Me.pPTD.Controls.Add(Me.rbWord)
        Me.pPTD.Controls.Add(Me.rbRTF)
        Me.pPTD.Controls.Add(Me.tlvPTD)
        Me.pPTD.Location = New System.Drawing.Point(9, 1000)
        Me.pPTD.Name = "pPTD"
        Me.pPTD.Size = New System.Drawing.Size(800, 245)
        Me.pPTD.TabIndex = 300
        Me.pPTD.Visible = False
        '
        'bOpenPDF
        '
        Me.bOpenPDF.AccessibleName = "open_pdf_tip"
        Me.bOpenPDF.BackColor = System.Drawing.SystemColors.Window
        Me.bOpenPDF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bOpenPDF.FlatAppearance.BorderSize = 0
        Me.bOpenPDF.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Window
        Me.bOpenPDF.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Window
        Me.bOpenPDF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bOpenPDF.Image = Global.My.Resources.Resources.view24
        Me.bOpenPDF.Location = New System.Drawing.Point(229, 86)
        Me.bOpenPDF.Name = "bOpenPDF"
        Me.bOpenPDF.Size = New System.Drawing.Size(26, 26)
        Me.bOpenPDF.TabIndex = 303
        Me.bOpenPDF.UseVisualStyleBackColor = False
        Me.bOpenPDF.Visible = False
        '
        'bOpenResult
        '
        Me.bOpenResult.AccessibleName = "open_output"
        Me.bOpenResult.BackColor = System.Drawing.SystemColors.Window
        Me.bOpenResult.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bOpenResult.FlatAppearance.BorderSize = 0
        Me.bOpenResult.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Window
        Me.bOpenResult.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Window
        Me.bOpenResult.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bOpenResult.Image = Global.My.Resources.Resources.view24
        Me.bOpenResult.Location = New System.Drawing.Point(540, 133)
        Me.bOpenResult.Name = "bOpenResult"
        Me.bOpenResult.Size = New System.Drawing.Size(26, 26)
        Me.bOpenResult.TabIndex = 304
        Me.bOpenResult.UseVisualStyleBackColor = False
        Me.bOpenResult.Visible = False
        '
        'cb
        '
        Me.cb.FormattingEnabled = True
        Me.cb.Items.AddRange(New Object() {"All", "Range, e.g. 3-10"})
        Me.cb.Location = New System.Drawing.Point(318, 104)
        Me.cb.Margin = New System.Windows.Forms.Padding(4)
        Me.cb.Name = "cb"
        Me.cb.Size = New System.Drawing.Size(211, 23)
        Me.cb.TabIndex = 302
        Me.cb.Visible = False
        '
        'lOutType
        '
        Me.lOutType.AccessibleDescription = "output_type"
        Me.lOutType.AutoSize = True
        Me.lOutType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lOutType.Location = New System.Drawing.Point(9, 221)
        Me.lOutType.Name = "lOutType"
        Me.lOutType.Size = New System.Drawing.Size(71, 15)
        Me.lOutType.TabIndex = 305
        Me.lOutType.Text = "Output type"
        '
        'rbWord
        '
        Me.rbWord.AccessibleDescription = "word"
        Me.rbWord.AutoSize = True
        Me.rbWord.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbWord.Location = New System.Drawing.Point(336, 219)
        Me.rbWord.Margin = New System.Windows.Forms.Padding(4)
        Me.rbWord.Name = "rbWord"
        Me.rbWord.Size = New System.Drawing.Size(157, 19)
        Me.rbWord.TabIndex = 307
        Me.rbWord.Text = "Word Documents (*.doc)"
        Me.rbWord.UseVisualStyleBackColor = True
        '
        'rbRTF
        '
        Me.rbRTF.AccessibleDescription = "wordpad"
        Me.rbRTF.AutoSize = True
        Me.rbRTF.Checked = True
        Me.rbRTF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRTF.Location = New System.Drawing.Point(94, 219)
        Me.rbRTF.Margin = New System.Windows.Forms.Padding(4)
        Me.rbRTF.Name = "rbRTF"
        Me.rbRTF.Size = New System.Drawing.Size(169, 19)
        Me.rbRTF.TabIndex = 306
        Me.rbRTF.TabStop = True
        Me.rbRTF.Text = "WordPad Documents (*.rtf)"
        Me.rbRTF.UseVisualStyleBackColor = True
        '
        'gbPath
        '
        Me.gbPath.AccessibleDescription = "output_path"
        Me.gbPath.Controls.Add(Me.llOpen)
        Me.gbPath.Controls.Add(Me.llSelPath)
        Me.gbPath.Controls.Add(Me.tbPath)
        Me.gbPath.Controls.Add(Me.rbCustomize)
        Me.gbPath.Controls.Add(Me.rbSame)
        Me.gbPath.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbPath.Location = New System.Drawing.Point(9, 317)
        Me.gbPath.Name = "gbPath"
        Me.gbPath.Size = New System.Drawing.Size(636, 81)
        Me.gbPath.TabIndex = 200
        Me.gbPath.TabStop = False
        Me.gbPath.Text = "Output Path"
        '
        'llOpen
        '
        Me.llOpen.AccessibleDescription = "open1"
        Me.llOpen.AutoSize = True
        Me.llOpen.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.llOpen.Location = New System.Drawing.Point(421, 52)
        Me.llOpen.Name = "llOpen"
        Me.llOpen.Size = New System.Drawing.Size(36, 15)
        Me.llOpen.TabIndex = 205
        Me.llOpen.TabStop = True
        Me.llOpen.Text = "Open"
        '
        'llSelPath
        '
        Me.llSelPath.AccessibleDescription = "sel"
        Me.llSelPath.AutoSize = True
        Me.llSelPath.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.llSelPath.Location = New System.Drawing.Point(377, 52)
        Me.llSelPath.Name = "llSelPath"
        Me.llSelPath.Size = New System.Drawing.Size(38, 15)
        Me.llSelPath.TabIndex = 204
        Me.llSelPath.TabStop = True
        Me.llSelPath.Text = "Select"
        '
        'tbPath
        '
        Me.tbPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPath.Location = New System.Drawing.Point(107, 48)
        Me.tbPath.Name = "tbPath"
        Me.tbPath.Size = New System.Drawing.Size(235, 23)
        Me.tbPath.TabIndex = 203
        '
        'rbCustomize
        '
        Me.rbCustomize.AccessibleDescription = "cust"
        Me.rbCustomize.AutoSize = True
        Me.rbCustomize.Checked = True
        Me.rbCustomize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbCustomize.Location = New System.Drawing.Point(9, 50)
        Me.rbCustomize.Name = "rbCustomize"
        Me.rbCustomize.Size = New System.Drawing.Size(81, 19)
        Me.rbCustomize.TabIndex = 202
        Me.rbCustomize.TabStop = True
        Me.rbCustomize.Text = "Customize"
        Me.rbCustomize.UseVisualStyleBackColor = True
        '
        'rbSame
        '
        Me.rbSame.AccessibleDescription = "source_path"
        Me.rbSame.AutoSize = True
        Me.rbSame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSame.Location = New System.Drawing.Point(9, 20)
        Me.rbSame.Name = "rbSame"
        Me.rbSame.Size = New System.Drawing.Size(276, 19)
        Me.rbSame.TabIndex = 201
        Me.rbSame.Text = "Saves the converted file(s) in the source path(s)."
        Me.rbSame.UseVisualStyleBackColor = True
        '
        'bOpt
        '
        Me.bOpt.AccessibleName = "options"
        Me.bOpt.FlatAppearance.BorderSize = 0
        Me.bOpt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bOpt.Image = Global.My.Resources.Resources.opt24
        Me.bOpt.Location = New System.Drawing.Point(670, 19)
        Me.bOpt.Name = "bOpt"
        Me.bOpt.Size = New System.Drawing.Size(30, 30)
        Me.bOpt.TabIndex = 601
        Me.bOpt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bOpt.UseVisualStyleBackColor = True
        '
        'bLicense
        '
        Me.bLicense.AccessibleName = "license"
        Me.bLicense.FlatAppearance.BorderSize = 0
        Me.bLicense.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bLicense.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bLicense.Image = Global.My.Resources.Resources.license24
        Me.bLicense.Location = New System.Drawing.Point(728, 19)
        Me.bLicense.Name = "bLicense"
        Me.bLicense.Size = New System.Drawing.Size(30, 30)
        Me.bLicense.TabIndex = 603
        Me.bLicense.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bLicense.UseVisualStyleBackColor = True
        '
        'bHelp
        '
        Me.bHelp.AccessibleName = "help_btn"
        Me.bHelp.FlatAppearance.BorderSize = 0
        Me.bHelp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bHelp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bHelp.Image = Global.My.Resources.Resources.help24
        Me.bHelp.Location = New System.Drawing.Point(757, 19)
        Me.bHelp.Name = "bHelp"
        Me.bHelp.Size = New System.Drawing.Size(30, 30)
        Me.bHelp.TabIndex = 604
        Me.bHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bHelp.UseVisualStyleBackColor = True
        '
        'bLang
        '
        Me.bLang.AccessibleName = "lang_tip"
        Me.bLang.FlatAppearance.BorderSize = 0
        Me.bLang.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bLang.Image = Global.My.Resources.Resources.lang24
        Me.bLang.Location = New System.Drawing.Point(699, 19)
        Me.bLang.Name = "bLang"
        Me.bLang.Size = New System.Drawing.Size(30, 30)
        Me.bLang.TabIndex = 602
        Me.bLang.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bLang.UseVisualStyleBackColor = True
        '
        'cmsLicense
        '
        Me.cmsLicense.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiLBuy, Me.tsmiLInput, Me.tsmiLRetrieve})
        Me.cmsLicense.Name = "cms"
        Me.cmsLicense.Size = New System.Drawing.Size(181, 70)
        '
        'tsmiLBuy
        '
        Me.tsmiLBuy.AccessibleDescription = "purchase"
        Me.tsmiLBuy.Name = "tsmiLBuy"
        Me.tsmiLBuy.Size = New System.Drawing.Size(180, 22)
        Me.tsmiLBuy.Text = "Purchase License"
        '
        'tsmiLInput
        '
        Me.tsmiLInput.AccessibleDescription = "input_key"
        Me.tsmiLInput.Name = "tsmiLInput"
        Me.tsmiLInput.Size = New System.Drawing.Size(180, 22)
        Me.tsmiLInput.Text = "Input License Key"
        '
        'tsmiLRetrieve
        '
        Me.tsmiLRetrieve.AccessibleDescription = "retrieve_key"
        Me.tsmiLRetrieve.Name = "tsmiLRetrieve"
        Me.tsmiLRetrieve.Size = New System.Drawing.Size(180, 22)
        Me.tsmiLRetrieve.Text = "Retrieve License Key"
        '
        'cmsHelp
        '
        Me.cmsHelp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiVFS, Me.tsmiVCU, Me.tsmiCLI, Me.ToolStripSeparator5, Me.tsmiHHelp, Me.tsmiHVT, Me.tsmiNew, Me.tsmiSupport, Me.ToolStripSeparator1, Me.tsmiHHome, Me.tsmiHPH, Me.tsmiHTSSI, Me.ToolStripSeparator6, Me.tsmiHTrans, Me.ToolStripSeparator3, Me.tsmiHLatest, Me.tsmiHRecommend, Me.ToolStripSeparator2, Me.tsmiHFB, Me.tsmiHTwitter, Me.ToolStripSeparator4, Me.tsmiHAbout})
        Me.cmsHelp.Name = "cms"
        Me.cmsHelp.Size = New System.Drawing.Size(260, 392)
        '
        'tsmiVFS
        '
        Me.tsmiVFS.Name = "tsmiVFS"
        Me.tsmiVFS.Size = New System.Drawing.Size(259, 22)
        Me.tsmiVFS.Text = "365"
        Me.tsmiVFS.Visible = False
        '
        'tsmiVCU
        '
        Me.tsmiVCU.Name = "tsmiVCU"
        Me.tsmiVCU.Size = New System.Drawing.Size(259, 22)
        Me.tsmiVCU.Text = "|files.example|user1|"
        Me.tsmiVCU.Visible = False
        '
        'tsmiCLI
        '
        Me.tsmiCLI.AccessibleDescription = "cli"
        Me.tsmiCLI.Name = "tsmiCLI"
        Me.tsmiCLI.Size = New System.Drawing.Size(259, 22)
        Me.tsmiCLI.Text = "Command Line Interface"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(256, 6)
        '
        'tsmiHHelp
        '
        Me.tsmiHHelp.AccessibleDescription = "online_help"
        Me.tsmiHHelp.Name = "tsmiHHelp"
        Me.tsmiHHelp.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.tsmiHHelp.Size = New System.Drawing.Size(259, 22)
        Me.tsmiHHelp.Text = "Online Help"
        '
        'tsmiHVT
        '
        Me.tsmiHVT.AccessibleDescription = "video_t2"
        Me.tsmiHVT.Name = "tsmiHVT"
        Me.tsmiHVT.Size = New System.Drawing.Size(259, 22)
        Me.tsmiHVT.Text = "Video tutorial"
        '
        'tsmiNew
        '
        Me.tsmiNew.AccessibleDescription = "update_his"
        Me.tsmiNew.Name = "tsmiNew"
        Me.tsmiNew.Size = New System.Drawing.Size(259, 22)
        Me.tsmiNew.Text = "Update history"
        '
        'tsmiSupport
        '
        Me.tsmiSupport.AccessibleDescription = "support"
        Me.tsmiSupport.Name = "tsmiSupport"
        Me.tsmiSupport.Size = New System.Drawing.Size(259, 22)
        Me.tsmiSupport.Text = "Request support"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(256, 6)
        '
        'tsmiHHome
        '
        Me.tsmiHHome.AccessibleDescription = "prod_home"
        Me.tsmiHHome.Name = "tsmiHHome"
        Me.tsmiHHome.Size = New System.Drawing.Size(259, 22)
        Me.tsmiHHome.Text = "Product Homepage"
        '
        'tsmiHPH
        '
        Me.tsmiHPH.AccessibleDescription = "solution_home"
        Me.tsmiHPH.Name = "tsmiHPH"
        Me.tsmiHPH.Size = New System.Drawing.Size(259, 22)
        Me.tsmiHPH.Text = "PDF Helper Solution Homepage"
        '
        'tsmiHTSSI
        '
        Me.tsmiHTSSI.AccessibleDescription = "comp_home"
        Me.tsmiHTSSI.Name = "tsmiHTSSI"
        Me.tsmiHTSSI.Size = New System.Drawing.Size(259, 22)
        Me.tsmiHTSSI.Text = "Company Homepage"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(256, 6)
        '
        'tsmiHTrans
        '
        Me.tsmiHTrans.AccessibleDescription = "free_key"
        Me.tsmiHTrans.Name = "tsmiHTrans"
        Me.tsmiHTrans.Size = New System.Drawing.Size(259, 22)
        Me.tsmiHTrans.Text = "Get Free License Key via Translation"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(256, 6)
        '
        'tsmiHLatest
        '
        Me.tsmiHLatest.AccessibleDescription = "check_new"
        Me.tsmiHLatest.Name = "tsmiHLatest"
        Me.tsmiHLatest.Size = New System.Drawing.Size(259, 22)
        Me.tsmiHLatest.Text = "Check Latest Version"
        '
        'tsmiHRecommend
        '
        Me.tsmiHRecommend.AccessibleDescription = "recommend_menu"
        Me.tsmiHRecommend.Name = "tsmiHRecommend"
        Me.tsmiHRecommend.Size = New System.Drawing.Size(259, 22)
        Me.tsmiHRecommend.Text = "Recommend to Friends"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(256, 6)
        '
        'tsmiHFB
        '
        Me.tsmiHFB.AccessibleDescription = "facebook_menu"
        Me.tsmiHFB.Name = "tsmiHFB"
        Me.tsmiHFB.Size = New System.Drawing.Size(259, 22)
        Me.tsmiHFB.Text = "Find Us on facebook"
        '
        'tsmiHTwitter
        '
        Me.tsmiHTwitter.AccessibleDescription = "twitter_menu"
        Me.tsmiHTwitter.Name = "tsmiHTwitter"
        Me.tsmiHTwitter.Size = New System.Drawing.Size(259, 22)
        Me.tsmiHTwitter.Text = "Find Us on Twitter"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(256, 6)
        '
        'tsmiHAbout
        '
        Me.tsmiHAbout.Name = "tsmiHAbout"
        Me.tsmiHAbout.Size = New System.Drawing.Size(259, 22)
        Me.tsmiHAbout.Text = "About PDF to X"
        '
        'cmsLangs
        '
        Me.cmsLangs.Name = "cms"
        Me.cmsLangs.Size = New System.Drawing.Size(61, 4)
        '
        'tBg
        '
        Me.tBg.Enabled = True
        Me.tBg.Interval = 1000
        '
        'lProgress
        '
        Me.lProgress.AutoSize = True
        Me.lProgress.BackColor = System.Drawing.Color.Maroon
        Me.lProgress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lProgress.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.lProgress.ForeColor = System.Drawing.Color.Lime
        Me.lProgress.Location = New System.Drawing.Point(508, 1000)
        Me.lProgress.Name = "lProgress"
        Me.lProgress.Size = New System.Drawing.Size(192, 30)
        Me.lProgress.TabIndex = 4013
        Me.lProgress.Text = "Testing, please wait..."
        Me.lProgress.Visible = False
        '
        'pPTT
        '
        Me.pPTT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pPTT.Controls.Add(Me.bPTTOpenPDF)
        Me.pPTT.Controls.Add(Me.bPTTOpenResult)
        Me.pPTT.Controls.Add(Me.tlvPTT)
        Me.pPTT.Location = New System.Drawing.Point(9, 1000)
        Me.pPTT.Name = "pPTT"
        Me.pPTT.Size = New System.Drawing.Size(759, 245)
        Me.pPTT.TabIndex = 500
        Me.pPTT.Visible = False
        '
        'tlvPTT
        '
        Me.tlvPTT.AllowDrop = True
        Me.tlvPTT.BackColor = System.Drawing.SystemColors.Window
        Me.tlvPTT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tlvPTT.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.tlvPTT.ContextMenuStrip = Me.cms
        Me.tlvPTT.FullRowSelect = True
        Me.tlvPTT.GridLines = True
        Me.tlvPTT.HideSelection = False
        Me.tlvPTT.Location = New System.Drawing.Point(-1, -1)
        Me.tlvPTT.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tlvPTT.Name = "tlvPTT"
        Me.tlvPTT.Size = New System.Drawing.Size(105, 98)
        Me.tlvPTT.TabIndex = 501
        Me.tlvPTT.UseCompatibleStateImageBehavior = False
        Me.tlvPTT.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Tag = "pdf_list"
        Me.ColumnHeader1.Text = "pdf_list"
        Me.ColumnHeader1.Width = 373
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Tag = "size"
        Me.ColumnHeader2.Text = "size"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 105
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Tag = "result"
        Me.ColumnHeader3.Text = "result"
        Me.ColumnHeader3.Width = 237
        '
        'pPTH
        '
        Me.pPTH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pPTH.Controls.Add(Me.bPTHOpenPDF)
        Me.pPTH.Controls.Add(Me.bPTHOpenResult)
        Me.pPTH.Controls.Add(Me.tlvPTH)
        Me.pPTH.Location = New System.Drawing.Point(35, 1000)
        Me.pPTH.Name = "pPTH"
        Me.pPTH.Size = New System.Drawing.Size(752, 217)
        Me.pPTH.TabIndex = 600
        Me.pPTH.Visible = False
        '
        'tlvPTH
        '
        Me.tlvPTH.AllowDrop = True
        Me.tlvPTH.BackColor = System.Drawing.SystemColors.Window
        Me.tlvPTH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tlvPTH.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.tlvPTH.ContextMenuStrip = Me.cms
        Me.tlvPTH.FullRowSelect = True
        Me.tlvPTH.GridLines = True
        Me.tlvPTH.HideSelection = False
        Me.tlvPTH.Location = New System.Drawing.Point(-1, -1)
        Me.tlvPTH.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tlvPTH.Name = "tlvPTH"
        Me.tlvPTH.Size = New System.Drawing.Size(105, 98)
        Me.tlvPTH.TabIndex = 601
        Me.tlvPTH.UseCompatibleStateImageBehavior = False
        Me.tlvPTH.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Tag = "pdf_list"
        Me.ColumnHeader4.Text = "pdf_list"
        Me.ColumnHeader4.Width = 373
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Tag = "size"
        Me.ColumnHeader5.Text = "size"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 105
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Tag = "result"
        Me.ColumnHeader6.Text = "result"
        Me.ColumnHeader6.Width = 237
        '
        'pPTJ
        '
        Me.pPTJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pPTJ.Controls.Add(Me.rbTGA)
        Me.pPTJ.Controls.Add(Me.rbPCX)
        Me.pPTJ.Controls.Add(Me.rbTIF)
        Me.pPTJ.Controls.Add(Me.rbBMP)
        Me.pPTJ.Controls.Add(Me.rbGIF)
        Me.pPTJ.Controls.Add(Me.rbPNG)
        Me.pPTJ.Controls.Add(Me.rbJPG)
        Me.pPTJ.Controls.Add(Me.bPTJOpenPDF)
        Me.pPTJ.Controls.Add(Me.llPTJOther)
        Me.pPTJ.Controls.Add(Me.bPTJOpenResult)
        Me.pPTJ.Controls.Add(Me.cbPTJPages)
        Me.pPTJ.Controls.Add(Me.tlvPTJ)
        Me.pPTJ.Controls.Add(Me.lFormat)
        Me.pPTJ.Location = New System.Drawing.Point(9, 68)
        Me.pPTJ.Name = "pPTJ"
        Me.pPTJ.Size = New System.Drawing.Size(797, 245)
        Me.pPTJ.TabIndex = 400
        Me.pPTJ.Visible = False
        '
        'rbTGA
        '
        Me.rbTGA.AutoSize = True
        Me.rbTGA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbTGA.Location = New System.Drawing.Point(392, 214)
        Me.rbTGA.Margin = New System.Windows.Forms.Padding(4)
        Me.rbTGA.Name = "rbTGA"
        Me.rbTGA.Size = New System.Drawing.Size(46, 19)
        Me.rbTGA.TabIndex = 432
        Me.rbTGA.Text = "TGA"
        Me.rbTGA.UseVisualStyleBackColor = True
        '
        'rbPCX
        '
        Me.rbPCX.AutoSize = True
        Me.rbPCX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbPCX.Location = New System.Drawing.Point(336, 214)
        Me.rbPCX.Margin = New System.Windows.Forms.Padding(4)
        Me.rbPCX.Name = "rbPCX"
        Me.rbPCX.Size = New System.Drawing.Size(47, 19)
        Me.rbPCX.TabIndex = 431
        Me.rbPCX.Text = "PCX"
        Me.rbPCX.UseVisualStyleBackColor = True
        '
        'rbTIF
        '
        Me.rbTIF.AutoSize = True
        Me.rbTIF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbTIF.Location = New System.Drawing.Point(286, 214)
        Me.rbTIF.Margin = New System.Windows.Forms.Padding(4)
        Me.rbTIF.Name = "rbTIF"
        Me.rbTIF.Size = New System.Drawing.Size(40, 19)
        Me.rbTIF.TabIndex = 430
        Me.rbTIF.Text = "TIF"
        Me.rbTIF.UseVisualStyleBackColor = True
        '
        'rbBMP
        '
        Me.rbBMP.AutoSize = True
        Me.rbBMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbBMP.Location = New System.Drawing.Point(227, 214)
        Me.rbBMP.Margin = New System.Windows.Forms.Padding(4)
        Me.rbBMP.Name = "rbBMP"
        Me.rbBMP.Size = New System.Drawing.Size(50, 19)
        Me.rbBMP.TabIndex = 429
        Me.rbBMP.Text = "BMP"
        Me.rbBMP.UseVisualStyleBackColor = True
        '
        'rbGIF
        '
        Me.rbGIF.AutoSize = True
        Me.rbGIF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbGIF.Location = New System.Drawing.Point(176, 214)
        Me.rbGIF.Margin = New System.Windows.Forms.Padding(4)
        Me.rbGIF.Name = "rbGIF"
        Me.rbGIF.Size = New System.Drawing.Size(42, 19)
        Me.rbGIF.TabIndex = 428
        Me.rbGIF.Text = "GIF"
        Me.rbGIF.UseVisualStyleBackColor = True
        '
        'rbPNG
        '
        Me.rbPNG.AutoSize = True
        Me.rbPNG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbPNG.Location = New System.Drawing.Point(118, 214)
        Me.rbPNG.Margin = New System.Windows.Forms.Padding(4)
        Me.rbPNG.Name = "rbPNG"
        Me.rbPNG.Size = New System.Drawing.Size(49, 19)
        Me.rbPNG.TabIndex = 427
        Me.rbPNG.Text = "PNG"
        Me.rbPNG.UseVisualStyleBackColor = True
        '
        'rbJPG
        '
        Me.rbJPG.AutoSize = True
        Me.rbJPG.Checked = True
        Me.rbJPG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbJPG.Location = New System.Drawing.Point(65, 214)
        Me.rbJPG.Margin = New System.Windows.Forms.Padding(4)
        Me.rbJPG.Name = "rbJPG"
        Me.rbJPG.Size = New System.Drawing.Size(44, 19)
        Me.rbJPG.TabIndex = 426
        Me.rbJPG.TabStop = True
        Me.rbJPG.Text = "JPG"
        Me.rbJPG.UseVisualStyleBackColor = True
        '
        'llPTJOther
        '
        Me.llPTJOther.AccessibleDescription = "other_set"
        Me.llPTJOther.AutoSize = True
        Me.llPTJOther.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.llPTJOther.Location = New System.Drawing.Point(483, 216)
        Me.llPTJOther.Name = "llPTJOther"
        Me.llPTJOther.Size = New System.Drawing.Size(81, 15)
        Me.llPTJOther.TabIndex = 424
        Me.llPTJOther.TabStop = True
        Me.llPTJOther.Text = "Other settings"
        '
        'cbPTJPages
        '
        Me.cbPTJPages.FormattingEnabled = True
        Me.cbPTJPages.Location = New System.Drawing.Point(227, 54)
        Me.cbPTJPages.Margin = New System.Windows.Forms.Padding(4)
        Me.cbPTJPages.Name = "cbPTJPages"
        Me.cbPTJPages.Size = New System.Drawing.Size(211, 23)
        Me.cbPTJPages.TabIndex = 403
        Me.cbPTJPages.Visible = False
        '
        'tlvPTJ
        '
        Me.tlvPTJ.AllowDrop = True
        Me.tlvPTJ.BackColor = System.Drawing.SystemColors.Window
        Me.tlvPTJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tlvPTJ.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11})
        Me.tlvPTJ.ContextMenuStrip = Me.cms
        Me.tlvPTJ.FullRowSelect = True
        Me.tlvPTJ.GridLines = True
        Me.tlvPTJ.HideSelection = False
        Me.tlvPTJ.Location = New System.Drawing.Point(-1, -1)
        Me.tlvPTJ.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tlvPTJ.Name = "tlvPTJ"
        Me.tlvPTJ.ShowItemToolTips = True
        Me.tlvPTJ.Size = New System.Drawing.Size(717, 209)
        Me.tlvPTJ.SmallImageList = Me.il
        Me.tlvPTJ.TabIndex = 401
        Me.tlvPTJ.UseCompatibleStateImageBehavior = False
        Me.tlvPTJ.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Tag = "pdf_list"
        Me.ColumnHeader7.Text = "pdf_list"
        Me.ColumnHeader7.Width = 192
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Tag = "size"
        Me.ColumnHeader8.Text = "size"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader8.Width = 80
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Tag = "total_pages"
        Me.ColumnHeader9.Text = "total_pages"
        Me.ColumnHeader9.Width = 140
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Tag = "selected_pages"
        Me.ColumnHeader10.Text = "selected_pages"
        Me.ColumnHeader10.Width = 143
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Tag = "result"
        Me.ColumnHeader11.Text = "result"
        Me.ColumnHeader11.Width = 160
        '
        'lFormat
        '
        Me.lFormat.AccessibleDescription = "format"
        Me.lFormat.AutoSize = True
        Me.lFormat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lFormat.Location = New System.Drawing.Point(9, 216)
        Me.lFormat.Name = "lFormat"
        Me.lFormat.Size = New System.Drawing.Size(45, 15)
        Me.lFormat.TabIndex = 405
        Me.lFormat.Text = "&Format"
        Me.lFormat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pProgress
        '
        Me.pProgress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pProgress.Controls.Add(Me.lProgText)
        Me.pProgress.Location = New System.Drawing.Point(1000, 227)
        Me.pProgress.Name = "pProgress"
        Me.pProgress.Size = New System.Drawing.Size(290, 27)
        Me.pProgress.TabIndex = 4014
        Me.pProgress.Visible = False
        '
        'lProgText
        '
        Me.lProgText.AccessibleDescription = ""
        Me.lProgText.BackColor = System.Drawing.Color.Maroon
        Me.lProgText.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lProgText.ForeColor = System.Drawing.Color.LightGray
        Me.lProgText.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lProgText.Location = New System.Drawing.Point(0, 0)
        Me.lProgText.Name = "lProgText"
        Me.lProgText.Size = New System.Drawing.Size(177, 25)
        Me.lProgText.TabIndex = 176
        Me.lProgText.Text = "Converting: 3 / 8 PDFs"
        Me.lProgText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tDS
        '
        Me.tDS.Enabled = True
        Me.tDS.Interval = 60000
        '
        'tLK
        '
        Me.tLK.Enabled = True
        Me.tLK.Interval = 90000
        '
        'tCU
        '
        Me.tCU.Enabled = True
        Me.tCU.Interval = 120000
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(825, 481)
        Me.Controls.Add(Me.pProgress)
        Me.Controls.Add(Me.pPTT)
        Me.Controls.Add(Me.pPTH)
        Me.Controls.Add(Me.pPTJ)
        Me.Controls.Add(Me.lProgress)
        Me.Controls.Add(Me.bOpt)
        Me.Controls.Add(Me.bLicense)
        Me.Controls.Add(Me.bHelp)
        Me.Controls.Add(Me.bLang)
        Me.Controls.Add(Me.bDo)
        Me.Controls.Add(Me.gbPath)
        Me.Controls.Add(Me.pPTD)
        Me.Controls.Add(Me.bViewOutput)
        Me.Controls.Add(Me.bEmpty)
        Me.Controls.Add(Me.bRemove)
        Me.Controls.Add(Me.bOpen)
        Me.Controls.Add(Me.pModules)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(841, 520)
        Me.Name = "Main"
        Me.Text = "PDF to X"
        Me.pModules.ResumeLayout(False)
        Me.cms.ResumeLayout(False)
        Me.pPTD.ResumeLayout(False)
        Me.pPTD.PerformLayout()
        Me.gbPath.ResumeLayout(False)
        Me.gbPath.PerformLayout()
        Me.cmsLicense.ResumeLayout(False)
        Me.cmsHelp.ResumeLayout(False)
        Me.pPTT.ResumeLayout(False)
        Me.pPTH.ResumeLayout(False)
        Me.pPTJ.ResumeLayout(False)
        Me.pPTJ.PerformLayout()
        Me.pProgress.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
