<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PTJ
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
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

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PTJ))
        Me.tlv = New TSSFL.UIControl.TListView()
        Me.chFN = New System.Windows.Forms.ColumnHeader()
        Me.chSize = New System.Windows.Forms.ColumnHeader()
        Me.chPages = New System.Windows.Forms.ColumnHeader()
        Me.chSelected = New System.Windows.Forms.ColumnHeader()
        Me.chResult = New System.Windows.Forms.ColumnHeader()
        Me.cms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEmpty = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiPDF = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiOutput = New System.Windows.Forms.ToolStripMenuItem()
        Me.il = New System.Windows.Forms.ImageList(Me.components)
        Me.cb = New System.Windows.Forms.ComboBox()
        Me.rbJPG = New System.Windows.Forms.RadioButton()
        Me.gbOpt = New System.Windows.Forms.GroupBox()
        Me.llHF = New System.Windows.Forms.LinkLabel()
        Me.pDegree = New System.Windows.Forms.Panel()
        Me.rbFree = New System.Windows.Forms.RadioButton()
        Me.nudDegree = New System.Windows.Forms.NumericUpDown()
        Me.rb270 = New System.Windows.Forms.RadioButton()
        Me.rb180 = New System.Windows.Forms.RadioButton()
        Me.rb90 = New System.Windows.Forms.RadioButton()
        Me.rb0 = New System.Windows.Forms.RadioButton()
        Me.lRotate = New System.Windows.Forms.Label()
        Me.lFormat = New System.Windows.Forms.Label()
        Me.lPath = New System.Windows.Forms.Label()
        Me.nudRes = New System.Windows.Forms.NumericUpDown()
        Me.lPixel = New System.Windows.Forms.Label()
        Me.lColors = New System.Windows.Forms.Label()
        Me.lRes = New System.Windows.Forms.Label()
        Me.rbTGA = New System.Windows.Forms.RadioButton()
        Me.rbPCX = New System.Windows.Forms.RadioButton()
        Me.rbTIF = New System.Windows.Forms.RadioButton()
        Me.rbBMP = New System.Windows.Forms.RadioButton()
        Me.rbGIF = New System.Windows.Forms.RadioButton()
        Me.rbPNG = New System.Windows.Forms.RadioButton()
        Me.pPath = New System.Windows.Forms.Panel()
        Me.bView = New System.Windows.Forms.Button()
        Me.rbSame = New System.Windows.Forms.RadioButton()
        Me.tbPath = New System.Windows.Forms.TextBox()
        Me.bSel = New System.Windows.Forms.Button()
        Me.rbCustomize = New System.Windows.Forms.RadioButton()
        Me.pColors = New System.Windows.Forms.Panel()
        Me.rbWB = New System.Windows.Forms.RadioButton()
        Me.rbTrue = New System.Windows.Forms.RadioButton()
        Me.pDirection = New System.Windows.Forms.Panel()
        Me.rbRight = New System.Windows.Forms.RadioButton()
        Me.rbLeft = New System.Windows.Forms.RadioButton()
        Me.tt = New System.Windows.Forms.ToolTip(Me.components)
        Me.bDo = New System.Windows.Forms.Button()
        Me.bViewOutput = New System.Windows.Forms.Button()
        Me.bOpenPDF = New System.Windows.Forms.Button()
        Me.bOpenResult = New System.Windows.Forms.Button()
        Me.bEmpty = New System.Windows.Forms.Button()
        Me.bRemove = New System.Windows.Forms.Button()
        Me.bOpen = New System.Windows.Forms.Button()
        Me.lProgress = New System.Windows.Forms.Label()
        Me.bReset = New System.Windows.Forms.Button()
        Me.cms.SuspendLayout()
        Me.gbOpt.SuspendLayout()
        Me.pDegree.SuspendLayout()
        CType(Me.nudDegree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pPath.SuspendLayout()
        Me.pColors.SuspendLayout()
        Me.pDirection.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlv
        '
        Me.tlv.AllowDrop = True
        Me.tlv.BackColor = System.Drawing.SystemColors.Window
        Me.tlv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tlv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chFN, Me.chSize, Me.chPages, Me.chSelected, Me.chResult})
        Me.tlv.ContextMenuStrip = Me.cms
        Me.tlv.FullRowSelect = True
        Me.tlv.GridLines = True
        Me.tlv.HideSelection = False
        Me.tlv.Location = New System.Drawing.Point(9, 67)
        Me.tlv.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tlv.Name = "tlv"
        Me.tlv.ShowItemToolTips = True
        Me.tlv.Size = New System.Drawing.Size(717, 140)
        Me.tlv.SmallImageList = Me.il
        Me.tlv.TabIndex = 6
        Me.tlv.UseCompatibleStateImageBehavior = False
        Me.tlv.View = System.Windows.Forms.View.Details
        '
        'chFN
        '
        Me.chFN.Tag = "file_name"
        Me.chFN.Text = "file_name"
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
        Me.cms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAdd, Me.ToolStripMenuItem1, Me.tsmiRemove, Me.tsmiEmpty, Me.ToolStripMenuItem2, Me.tsmiPDF, Me.tsmiOutput})
        Me.cms.Name = "cms"
        Me.cms.Size = New System.Drawing.Size(221, 206)
        '
        'tsmiAdd
        '
        Me.tsmiAdd.AccessibleDescription = "add_pdf"
        Me.tsmiAdd.Image = Global.My.Resources.Resources.add32
        Me.tsmiAdd.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiAdd.Name = "tsmiAdd"
        Me.tsmiAdd.Size = New System.Drawing.Size(220, 38)
        Me.tsmiAdd.Text = "Add PDF Files..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(217, 6)
        '
        'tsmiRemove
        '
        Me.tsmiRemove.AccessibleDescription = "remove_items"
        Me.tsmiRemove.Image = Global.My.Resources.Resources.remove24
        Me.tsmiRemove.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiRemove.Name = "tsmiRemove"
        Me.tsmiRemove.Size = New System.Drawing.Size(220, 38)
        Me.tsmiRemove.Text = "Remove Selected Item(s)"
        '
        'tsmiEmpty
        '
        Me.tsmiEmpty.AccessibleDescription = "empty_list"
        Me.tsmiEmpty.Image = Global.My.Resources.Resources.empty24
        Me.tsmiEmpty.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiEmpty.Name = "tsmiEmpty"
        Me.tsmiEmpty.Size = New System.Drawing.Size(220, 38)
        Me.tsmiEmpty.Text = "Empty Listing"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(217, 6)
        '
        'tsmiPDF
        '
        Me.tsmiPDF.AccessibleDescription = "view_pdf"
        Me.tsmiPDF.Image = Global.My.Resources.Resources.view24
        Me.tsmiPDF.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiPDF.Name = "tsmiPDF"
        Me.tsmiPDF.Size = New System.Drawing.Size(220, 38)
        Me.tsmiPDF.Text = "View PDF File(s)"
        '
        'tsmiOutput
        '
        Me.tsmiOutput.AccessibleDescription = "view_out_right"
        Me.tsmiOutput.Image = Global.My.Resources.Resources.view24
        Me.tsmiOutput.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiOutput.Name = "tsmiOutput"
        Me.tsmiOutput.Size = New System.Drawing.Size(220, 38)
        Me.tsmiOutput.Text = "View Output File(s)"
        '
        'il
        '
        Me.il.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.il.ImageSize = New System.Drawing.Size(24, 24)
        Me.il.TransparentColor = System.Drawing.Color.Transparent
        '
        'cb
        '
        Me.cb.FormattingEnabled = True
        Me.cb.Location = New System.Drawing.Point(230, 124)
        Me.cb.Margin = New System.Windows.Forms.Padding(4)
        Me.cb.Name = "cb"
        Me.cb.Size = New System.Drawing.Size(211, 23)
        Me.cb.TabIndex = 2
        Me.cb.Visible = False
        '
        'rbJPG
        '
        Me.rbJPG.AutoSize = True
        Me.rbJPG.Checked = True
        Me.rbJPG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbJPG.Location = New System.Drawing.Point(135, 20)
        Me.rbJPG.Margin = New System.Windows.Forms.Padding(4)
        Me.rbJPG.Name = "rbJPG"
        Me.rbJPG.Size = New System.Drawing.Size(44, 19)
        Me.rbJPG.TabIndex = 9
        Me.rbJPG.TabStop = True
        Me.rbJPG.Text = "JPG"
        Me.rbJPG.UseVisualStyleBackColor = True
        '
        'gbOpt
        '
        Me.gbOpt.AccessibleDescription = "out_set"
        Me.gbOpt.Controls.Add(Me.bReset)
        Me.gbOpt.Controls.Add(Me.llHF)
        Me.gbOpt.Controls.Add(Me.pDegree)
        Me.gbOpt.Controls.Add(Me.lRotate)
        Me.gbOpt.Controls.Add(Me.lFormat)
        Me.gbOpt.Controls.Add(Me.lPath)
        Me.gbOpt.Controls.Add(Me.nudRes)
        Me.gbOpt.Controls.Add(Me.lPixel)
        Me.gbOpt.Controls.Add(Me.lColors)
        Me.gbOpt.Controls.Add(Me.lRes)
        Me.gbOpt.Controls.Add(Me.rbTGA)
        Me.gbOpt.Controls.Add(Me.rbPCX)
        Me.gbOpt.Controls.Add(Me.rbTIF)
        Me.gbOpt.Controls.Add(Me.rbBMP)
        Me.gbOpt.Controls.Add(Me.rbGIF)
        Me.gbOpt.Controls.Add(Me.rbPNG)
        Me.gbOpt.Controls.Add(Me.rbJPG)
        Me.gbOpt.Controls.Add(Me.pPath)
        Me.gbOpt.Controls.Add(Me.pColors)
        Me.gbOpt.Controls.Add(Me.pDirection)
        Me.gbOpt.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.gbOpt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbOpt.Location = New System.Drawing.Point(9, 217)
        Me.gbOpt.Name = "gbOpt"
        Me.gbOpt.Size = New System.Drawing.Size(550, 203)
        Me.gbOpt.TabIndex = 7
        Me.gbOpt.TabStop = False
        Me.gbOpt.Text = "Output Settings"
        '
        'llHF
        '
        Me.llHF.AccessibleDescription = "head_foot"
        Me.llHF.AutoSize = True
        Me.llHF.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.llHF.Location = New System.Drawing.Point(318, 52)
        Me.llHF.Name = "llHF"
        Me.llHF.Size = New System.Drawing.Size(93, 15)
        Me.llHF.TabIndex = 37
        Me.llHF.TabStop = True
        Me.llHF.Text = "Header && footer"
        '
        'pDegree
        '
        Me.pDegree.Controls.Add(Me.rbFree)
        Me.pDegree.Controls.Add(Me.nudDegree)
        Me.pDegree.Controls.Add(Me.rb270)
        Me.pDegree.Controls.Add(Me.rb180)
        Me.pDegree.Controls.Add(Me.rb90)
        Me.pDegree.Controls.Add(Me.rb0)
        Me.pDegree.Location = New System.Drawing.Point(135, 80)
        Me.pDegree.Name = "pDegree"
        Me.pDegree.Size = New System.Drawing.Size(277, 23)
        Me.pDegree.TabIndex = 20
        '
        'rbFree
        '
        Me.rbFree.AccessibleDescription = ""
        Me.rbFree.AutoSize = True
        Me.rbFree.Location = New System.Drawing.Point(210, 5)
        Me.rbFree.Margin = New System.Windows.Forms.Padding(4)
        Me.rbFree.Name = "rbFree"
        Me.rbFree.Size = New System.Drawing.Size(14, 13)
        Me.rbFree.TabIndex = 25
        Me.rbFree.UseVisualStyleBackColor = True
        '
        'nudDegree
        '
        Me.nudDegree.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudDegree.Enabled = False
        Me.nudDegree.Increment = New Decimal(New Integer() {90, 0, 0, 0})
        Me.nudDegree.Location = New System.Drawing.Point(233, 0)
        Me.nudDegree.Maximum = New Decimal(New Integer() {359, 0, 0, 0})
        Me.nudDegree.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDegree.Name = "nudDegree"
        Me.nudDegree.Size = New System.Drawing.Size(44, 23)
        Me.nudDegree.TabIndex = 26
        Me.nudDegree.Value = New Decimal(New Integer() {90, 0, 0, 0})
        '
        'rb270
        '
        Me.rb270.AccessibleDescription = ""
        Me.rb270.AutoSize = True
        Me.rb270.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb270.Location = New System.Drawing.Point(153, 2)
        Me.rb270.Margin = New System.Windows.Forms.Padding(4)
        Me.rb270.Name = "rb270"
        Me.rb270.Size = New System.Drawing.Size(48, 19)
        Me.rb270.TabIndex = 24
        Me.rb270.Text = "270°"
        Me.rb270.UseVisualStyleBackColor = True
        '
        'rb180
        '
        Me.rb180.AccessibleDescription = ""
        Me.rb180.AutoSize = True
        Me.rb180.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb180.Location = New System.Drawing.Point(96, 2)
        Me.rb180.Margin = New System.Windows.Forms.Padding(4)
        Me.rb180.Name = "rb180"
        Me.rb180.Size = New System.Drawing.Size(48, 19)
        Me.rb180.TabIndex = 23
        Me.rb180.Text = "180°"
        Me.rb180.UseVisualStyleBackColor = True
        '
        'rb90
        '
        Me.rb90.AccessibleDescription = ""
        Me.rb90.AutoSize = True
        Me.rb90.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb90.Location = New System.Drawing.Point(45, 2)
        Me.rb90.Margin = New System.Windows.Forms.Padding(4)
        Me.rb90.Name = "rb90"
        Me.rb90.Size = New System.Drawing.Size(42, 19)
        Me.rb90.TabIndex = 22
        Me.rb90.Text = "90°"
        Me.rb90.UseVisualStyleBackColor = True
        '
        'rb0
        '
        Me.rb0.AccessibleDescription = ""
        Me.rb0.AutoSize = True
        Me.rb0.Checked = True
        Me.rb0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb0.Location = New System.Drawing.Point(0, 2)
        Me.rb0.Margin = New System.Windows.Forms.Padding(4)
        Me.rb0.Name = "rb0"
        Me.rb0.Size = New System.Drawing.Size(36, 19)
        Me.rb0.TabIndex = 21
        Me.rb0.TabStop = True
        Me.rb0.Text = "0°"
        Me.rb0.UseVisualStyleBackColor = True
        '
        'lRotate
        '
        Me.lRotate.AccessibleDescription = "rotate"
        Me.lRotate.AutoSize = True
        Me.lRotate.Location = New System.Drawing.Point(9, 84)
        Me.lRotate.Name = "lRotate"
        Me.lRotate.Size = New System.Drawing.Size(41, 15)
        Me.lRotate.TabIndex = 19
        Me.lRotate.Text = "&Rotate"
        Me.lRotate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lFormat
        '
        Me.lFormat.AccessibleDescription = "format"
        Me.lFormat.AutoSize = True
        Me.lFormat.Location = New System.Drawing.Point(9, 22)
        Me.lFormat.Name = "lFormat"
        Me.lFormat.Size = New System.Drawing.Size(45, 15)
        Me.lFormat.TabIndex = 8
        Me.lFormat.Text = "&Format"
        Me.lFormat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lPath
        '
        Me.lPath.AccessibleDescription = "path"
        Me.lPath.AutoSize = True
        Me.lPath.Location = New System.Drawing.Point(9, 140)
        Me.lPath.Name = "lPath"
        Me.lPath.Size = New System.Drawing.Size(31, 15)
        Me.lPath.TabIndex = 34
        Me.lPath.Text = "Path"
        Me.lPath.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudRes
        '
        Me.nudRes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudRes.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudRes.Location = New System.Drawing.Point(135, 48)
        Me.nudRes.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudRes.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudRes.Name = "nudRes"
        Me.nudRes.Size = New System.Drawing.Size(49, 23)
        Me.nudRes.TabIndex = 17
        Me.nudRes.Value = New Decimal(New Integer() {110, 0, 0, 0})
        '
        'lPixel
        '
        Me.lPixel.AccessibleDescription = "pixels_inch"
        Me.lPixel.AutoSize = True
        Me.lPixel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lPixel.Location = New System.Drawing.Point(193, 52)
        Me.lPixel.Name = "lPixel"
        Me.lPixel.Size = New System.Drawing.Size(101, 15)
        Me.lPixel.TabIndex = 18
        Me.lPixel.Text = "Pixels / Polegadas"
        '
        'lColors
        '
        Me.lColors.AccessibleDescription = "colors"
        Me.lColors.AutoSize = True
        Me.lColors.Location = New System.Drawing.Point(9, 114)
        Me.lColors.Name = "lColors"
        Me.lColors.Size = New System.Drawing.Size(41, 15)
        Me.lColors.TabIndex = 30
        Me.lColors.Text = "Colors"
        Me.lColors.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lRes
        '
        Me.lRes.AccessibleDescription = "resolution"
        Me.lRes.AutoSize = True
        Me.lRes.Location = New System.Drawing.Point(9, 52)
        Me.lRes.Name = "lRes"
        Me.lRes.Size = New System.Drawing.Size(93, 15)
        Me.lRes.TabIndex = 16
        Me.lRes.Text = "Rozdzielczość(&S)"
        Me.lRes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbTGA
        '
        Me.rbTGA.AutoSize = True
        Me.rbTGA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbTGA.Location = New System.Drawing.Point(462, 20)
        Me.rbTGA.Margin = New System.Windows.Forms.Padding(4)
        Me.rbTGA.Name = "rbTGA"
        Me.rbTGA.Size = New System.Drawing.Size(48, 19)
        Me.rbTGA.TabIndex = 15
        Me.rbTGA.Text = "TGA"
        Me.rbTGA.UseVisualStyleBackColor = True
        '
        'rbPCX
        '
        Me.rbPCX.AutoSize = True
        Me.rbPCX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbPCX.Location = New System.Drawing.Point(406, 20)
        Me.rbPCX.Margin = New System.Windows.Forms.Padding(4)
        Me.rbPCX.Name = "rbPCX"
        Me.rbPCX.Size = New System.Drawing.Size(47, 19)
        Me.rbPCX.TabIndex = 14
        Me.rbPCX.Text = "PCX"
        Me.rbPCX.UseVisualStyleBackColor = True
        '
        'rbTIF
        '
        Me.rbTIF.AutoSize = True
        Me.rbTIF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbTIF.Location = New System.Drawing.Point(356, 20)
        Me.rbTIF.Margin = New System.Windows.Forms.Padding(4)
        Me.rbTIF.Name = "rbTIF"
        Me.rbTIF.Size = New System.Drawing.Size(41, 19)
        Me.rbTIF.TabIndex = 13
        Me.rbTIF.Text = "TIF"
        Me.rbTIF.UseVisualStyleBackColor = True
        '
        'rbBMP
        '
        Me.rbBMP.AutoSize = True
        Me.rbBMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbBMP.Location = New System.Drawing.Point(297, 20)
        Me.rbBMP.Margin = New System.Windows.Forms.Padding(4)
        Me.rbBMP.Name = "rbBMP"
        Me.rbBMP.Size = New System.Drawing.Size(50, 19)
        Me.rbBMP.TabIndex = 12
        Me.rbBMP.Text = "BMP"
        Me.rbBMP.UseVisualStyleBackColor = True
        '
        'rbGIF
        '
        Me.rbGIF.AutoSize = True
        Me.rbGIF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbGIF.Location = New System.Drawing.Point(246, 20)
        Me.rbGIF.Margin = New System.Windows.Forms.Padding(4)
        Me.rbGIF.Name = "rbGIF"
        Me.rbGIF.Size = New System.Drawing.Size(42, 19)
        Me.rbGIF.TabIndex = 11
        Me.rbGIF.Text = "GIF"
        Me.rbGIF.UseVisualStyleBackColor = True
        '
        'rbPNG
        '
        Me.rbPNG.AutoSize = True
        Me.rbPNG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbPNG.Location = New System.Drawing.Point(188, 20)
        Me.rbPNG.Margin = New System.Windows.Forms.Padding(4)
        Me.rbPNG.Name = "rbPNG"
        Me.rbPNG.Size = New System.Drawing.Size(49, 19)
        Me.rbPNG.TabIndex = 10
        Me.rbPNG.Text = "PNG"
        Me.rbPNG.UseVisualStyleBackColor = True
        '
        'pPath
        '
        Me.pPath.Controls.Add(Me.bView)
        Me.pPath.Controls.Add(Me.rbSame)
        Me.pPath.Controls.Add(Me.tbPath)
        Me.pPath.Controls.Add(Me.bSel)
        Me.pPath.Controls.Add(Me.rbCustomize)
        Me.pPath.Location = New System.Drawing.Point(135, 140)
        Me.pPath.Name = "pPath"
        Me.pPath.Size = New System.Drawing.Size(443, 59)
        Me.pPath.TabIndex = 35
        '
        'bView
        '
        Me.bView.AccessibleName = "view_folder"
        Me.bView.AutoSize = True
        Me.bView.FlatAppearance.BorderSize = 0
        Me.bView.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bView.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bView.Image = Global.My.Resources.Resources.view24
        Me.bView.Location = New System.Drawing.Point(369, 28)
        Me.bView.Name = "bView"
        Me.bView.Size = New System.Drawing.Size(30, 30)
        Me.bView.TabIndex = 40
        Me.bView.UseVisualStyleBackColor = True
        '
        'rbSame
        '
        Me.rbSame.AccessibleDescription = "source_path"
        Me.rbSame.AutoSize = True
        Me.rbSame.Checked = True
        Me.rbSame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSame.Location = New System.Drawing.Point(0, 0)
        Me.rbSame.Name = "rbSame"
        Me.rbSame.Size = New System.Drawing.Size(276, 19)
        Me.rbSame.TabIndex = 36
        Me.rbSame.TabStop = True
        Me.rbSame.Text = "Saves the converted file(s) in the source &path(s)."
        Me.rbSame.UseVisualStyleBackColor = True
        '
        'tbPath
        '
        Me.tbPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPath.Location = New System.Drawing.Point(123, 32)
        Me.tbPath.Name = "tbPath"
        Me.tbPath.Size = New System.Drawing.Size(235, 23)
        Me.tbPath.TabIndex = 38
        '
        'bSel
        '
        Me.bSel.AccessibleName = "sel_out_tip"
        Me.bSel.AutoSize = True
        Me.bSel.FlatAppearance.BorderSize = 0
        Me.bSel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bSel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bSel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bSel.Image = Global.My.Resources.Resources.open_folder241
        Me.bSel.Location = New System.Drawing.Point(339, 28)
        Me.bSel.Name = "bSel"
        Me.bSel.Size = New System.Drawing.Size(30, 30)
        Me.bSel.TabIndex = 39
        Me.bSel.UseVisualStyleBackColor = True
        '
        'rbCustomize
        '
        Me.rbCustomize.AccessibleDescription = "cust"
        Me.rbCustomize.AutoSize = True
        Me.rbCustomize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbCustomize.Location = New System.Drawing.Point(0, 34)
        Me.rbCustomize.Name = "rbCustomize"
        Me.rbCustomize.Size = New System.Drawing.Size(81, 19)
        Me.rbCustomize.TabIndex = 37
        Me.rbCustomize.Text = "&Customize"
        Me.rbCustomize.UseVisualStyleBackColor = True
        '
        'pColors
        '
        Me.pColors.Controls.Add(Me.rbWB)
        Me.pColors.Controls.Add(Me.rbTrue)
        Me.pColors.Location = New System.Drawing.Point(135, 112)
        Me.pColors.Name = "pColors"
        Me.pColors.Size = New System.Drawing.Size(391, 19)
        Me.pColors.TabIndex = 31
        '
        'rbWB
        '
        Me.rbWB.AccessibleDescription = "white_black"
        Me.rbWB.AutoSize = True
        Me.rbWB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbWB.Location = New System.Drawing.Point(102, 0)
        Me.rbWB.Margin = New System.Windows.Forms.Padding(4)
        Me.rbWB.Name = "rbWB"
        Me.rbWB.Size = New System.Drawing.Size(100, 19)
        Me.rbWB.TabIndex = 33
        Me.rbWB.Text = "&White && Black"
        Me.rbWB.UseVisualStyleBackColor = True
        '
        'rbTrue
        '
        Me.rbTrue.AccessibleDescription = "true_color"
        Me.rbTrue.AutoSize = True
        Me.rbTrue.Checked = True
        Me.rbTrue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbTrue.Location = New System.Drawing.Point(0, 0)
        Me.rbTrue.Margin = New System.Windows.Forms.Padding(4)
        Me.rbTrue.Name = "rbTrue"
        Me.rbTrue.Size = New System.Drawing.Size(86, 19)
        Me.rbTrue.TabIndex = 32
        Me.rbTrue.TabStop = True
        Me.rbTrue.Text = "&True Colors"
        Me.rbTrue.UseVisualStyleBackColor = True
        '
        'pDirection
        '
        Me.pDirection.Controls.Add(Me.rbRight)
        Me.pDirection.Controls.Add(Me.rbLeft)
        Me.pDirection.Location = New System.Drawing.Point(421, 82)
        Me.pDirection.Name = "pDirection"
        Me.pDirection.Size = New System.Drawing.Size(151, 19)
        Me.pDirection.TabIndex = 27
        '
        'rbRight
        '
        Me.rbRight.AccessibleDescription = "right2"
        Me.rbRight.AutoSize = True
        Me.rbRight.Checked = True
        Me.rbRight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRight.Location = New System.Drawing.Point(54, 0)
        Me.rbRight.Margin = New System.Windows.Forms.Padding(4)
        Me.rbRight.Name = "rbRight"
        Me.rbRight.Size = New System.Drawing.Size(53, 19)
        Me.rbRight.TabIndex = 29
        Me.rbRight.TabStop = True
        Me.rbRight.Text = "R&ight"
        Me.rbRight.UseVisualStyleBackColor = True
        '
        'rbLeft
        '
        Me.rbLeft.AccessibleDescription = "left2"
        Me.rbLeft.AutoSize = True
        Me.rbLeft.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbLeft.Location = New System.Drawing.Point(0, 0)
        Me.rbLeft.Margin = New System.Windows.Forms.Padding(4)
        Me.rbLeft.Name = "rbLeft"
        Me.rbLeft.Size = New System.Drawing.Size(45, 19)
        Me.rbLeft.TabIndex = 28
        Me.rbLeft.Text = "&Left"
        Me.rbLeft.UseVisualStyleBackColor = True
        '
        'tt
        '
        Me.tt.IsBalloon = True
        '
        'bDo
        '
        Me.bDo.AccessibleDescription = "convert_all"
        Me.bDo.AccessibleName = "convert_all_tip"
        Me.bDo.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.bDo.ForeColor = System.Drawing.Color.Firebrick
        Me.bDo.Image = Global.My.Resources.Resources.logo128
        Me.bDo.Location = New System.Drawing.Point(568, 217)
        Me.bDo.Margin = New System.Windows.Forms.Padding(4)
        Me.bDo.Name = "bDo"
        Me.bDo.Size = New System.Drawing.Size(158, 204)
        Me.bDo.TabIndex = 41
        Me.bDo.Text = "Convert All &Now!"
        Me.bDo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tt.SetToolTip(Me.bDo, "Converts all above PDF files to images <F5>.")
        Me.bDo.UseVisualStyleBackColor = True
        '
        'bViewOutput
        '
        Me.bViewOutput.AccessibleDescription = "view_out"
        Me.bViewOutput.AccessibleName = "view_out_tip"
        Me.bViewOutput.AutoSize = True
        Me.bViewOutput.FlatAppearance.BorderSize = 0
        Me.bViewOutput.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bViewOutput.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bViewOutput.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bViewOutput.Image = Global.My.Resources.Resources.view24
        Me.bViewOutput.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bViewOutput.Location = New System.Drawing.Point(386, 9)
        Me.bViewOutput.Name = "bViewOutput"
        Me.bViewOutput.Size = New System.Drawing.Size(128, 49)
        Me.bViewOutput.TabIndex = 3
        Me.bViewOutput.Text = "&View Output File(s)"
        Me.bViewOutput.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tt.SetToolTip(Me.bViewOutput, "Views the selected output file(s) <Ctrl+W>.")
        Me.bViewOutput.UseVisualStyleBackColor = True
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
        Me.bOpenPDF.Location = New System.Drawing.Point(141, 106)
        Me.bOpenPDF.Name = "bOpenPDF"
        Me.bOpenPDF.Size = New System.Drawing.Size(26, 26)
        Me.bOpenPDF.TabIndex = 136
        Me.tt.SetToolTip(Me.bOpenPDF, "Opens this PDF file <Double-click>.")
        Me.bOpenPDF.UseVisualStyleBackColor = False
        Me.bOpenPDF.Visible = False
        '
        'bOpenResult
        '
        Me.bOpenResult.AccessibleName = "open_location_tip"
        Me.bOpenResult.BackColor = System.Drawing.SystemColors.Window
        Me.bOpenResult.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bOpenResult.FlatAppearance.BorderSize = 0
        Me.bOpenResult.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Window
        Me.bOpenResult.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Window
        Me.bOpenResult.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bOpenResult.Image = Global.My.Resources.Resources.view24
        Me.bOpenResult.Location = New System.Drawing.Point(452, 153)
        Me.bOpenResult.Name = "bOpenResult"
        Me.bOpenResult.Size = New System.Drawing.Size(26, 26)
        Me.bOpenResult.TabIndex = 135
        Me.tt.SetToolTip(Me.bOpenResult, "Opens the the location of output files.")
        Me.bOpenResult.UseVisualStyleBackColor = False
        Me.bOpenResult.Visible = False
        '
        'bEmpty
        '
        Me.bEmpty.AccessibleDescription = "empty"
        Me.bEmpty.AccessibleName = "empty_tip"
        Me.bEmpty.AutoSize = True
        Me.bEmpty.FlatAppearance.BorderSize = 0
        Me.bEmpty.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bEmpty.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bEmpty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEmpty.Image = Global.My.Resources.Resources.empty24
        Me.bEmpty.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bEmpty.Location = New System.Drawing.Point(314, 9)
        Me.bEmpty.Name = "bEmpty"
        Me.bEmpty.Size = New System.Drawing.Size(53, 49)
        Me.bEmpty.TabIndex = 2
        Me.bEmpty.Text = "&Empty"
        Me.bEmpty.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tt.SetToolTip(Me.bEmpty, "Empties listing <Ctrl+E>.")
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
        Me.bRemove.Location = New System.Drawing.Point(201, 9)
        Me.bRemove.Name = "bRemove"
        Me.bRemove.Size = New System.Drawing.Size(51, 49)
        Me.bRemove.TabIndex = 1
        Me.bRemove.Text = "&Remo"
        Me.bRemove.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tt.SetToolTip(Me.bRemove, "Removes the selected item(s) from listing <Del>.")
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
        Me.bOpen.TabIndex = 0
        Me.bOpen.Text = "&Add pdf pdf files files..."
        Me.bOpen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.bOpen, "Adds PDF files to convert <Ctrl+O>.")
        Me.bOpen.UseVisualStyleBackColor = True
        '
        'lProgress
        '
        Me.lProgress.AutoSize = True
        Me.lProgress.BackColor = System.Drawing.Color.Maroon
        Me.lProgress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lProgress.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.lProgress.ForeColor = System.Drawing.Color.Lime
        Me.lProgress.Location = New System.Drawing.Point(150, 197)
        Me.lProgress.Name = "lProgress"
        Me.lProgress.Size = New System.Drawing.Size(194, 30)
        Me.lProgress.TabIndex = 134
        Me.lProgress.Text = "Testing, please wait..."
        Me.lProgress.Visible = False
        '
        'bReset
        '
        Me.bReset.AccessibleName = "reset1"
        Me.bReset.AutoSize = True
        Me.bReset.FlatAppearance.BorderSize = 0
        Me.bReset.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bReset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bReset.Image = Global.My.Resources.Resources.reset24
        Me.bReset.Location = New System.Drawing.Point(517, 11)
        Me.bReset.Name = "bReset"
        Me.bReset.Size = New System.Drawing.Size(30, 30)
        Me.bReset.TabIndex = 41
        Me.bReset.UseVisualStyleBackColor = True
        '
        'PTJ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(732, 427)
        Me.Controls.Add(Me.bViewOutput)
        Me.Controls.Add(Me.bOpenPDF)
        Me.Controls.Add(Me.bOpenResult)
        Me.Controls.Add(Me.lProgress)
        Me.Controls.Add(Me.bEmpty)
        Me.Controls.Add(Me.bRemove)
        Me.Controls.Add(Me.gbOpt)
        Me.Controls.Add(Me.bOpen)
        Me.Controls.Add(Me.cb)
        Me.Controls.Add(Me.tlv)
        Me.Controls.Add(Me.bDo)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "PTJ"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "PDF to JPG"
        Me.cms.ResumeLayout(False)
        Me.gbOpt.ResumeLayout(False)
        Me.gbOpt.PerformLayout()
        Me.pDegree.ResumeLayout(False)
        Me.pDegree.PerformLayout()
        CType(Me.nudDegree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pPath.ResumeLayout(False)
        Me.pPath.PerformLayout()
        Me.pColors.ResumeLayout(False)
        Me.pColors.PerformLayout()
        Me.pDirection.ResumeLayout(False)
        Me.pDirection.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tlv As TSSFL.UIControl.TListView
    Friend WithEvents chFN As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents chPages As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSelected As System.Windows.Forms.ColumnHeader
    Friend WithEvents chResult As System.Windows.Forms.ColumnHeader
    Friend WithEvents cb As System.Windows.Forms.ComboBox
    Friend WithEvents bDo As System.Windows.Forms.Button
    Friend WithEvents bOpen As System.Windows.Forms.Button
    Friend WithEvents rbJPG As System.Windows.Forms.RadioButton
    Friend WithEvents il As System.Windows.Forms.ImageList
    Friend WithEvents gbOpt As System.Windows.Forms.GroupBox
    Friend WithEvents rbSame As System.Windows.Forms.RadioButton
    Friend WithEvents rbCustomize As System.Windows.Forms.RadioButton
    Friend WithEvents tbPath As System.Windows.Forms.TextBox
    Friend WithEvents bRemove As System.Windows.Forms.Button
    Friend WithEvents bSel As System.Windows.Forms.Button
    Friend WithEvents bView As System.Windows.Forms.Button
    Friend WithEvents tt As System.Windows.Forms.ToolTip
    Friend WithEvents bEmpty As System.Windows.Forms.Button
    Friend WithEvents lProgress As System.Windows.Forms.Label
    Friend WithEvents bOpenResult As System.Windows.Forms.Button
    Friend WithEvents bOpenPDF As System.Windows.Forms.Button
    Friend WithEvents bViewOutput As System.Windows.Forms.Button
    Friend WithEvents cms As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEmpty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiPDF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiOutput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rbPNG As System.Windows.Forms.RadioButton
    Friend WithEvents rbTGA As System.Windows.Forms.RadioButton
    Friend WithEvents rbPCX As System.Windows.Forms.RadioButton
    Friend WithEvents rbTIF As System.Windows.Forms.RadioButton
    Friend WithEvents rbBMP As System.Windows.Forms.RadioButton
    Friend WithEvents rbGIF As System.Windows.Forms.RadioButton
    Friend WithEvents lRes As System.Windows.Forms.Label
    Friend WithEvents nudRes As System.Windows.Forms.NumericUpDown
    Friend WithEvents lPixel As System.Windows.Forms.Label
    Friend WithEvents pColors As System.Windows.Forms.Panel
    Friend WithEvents rbWB As System.Windows.Forms.RadioButton
    Friend WithEvents rbTrue As System.Windows.Forms.RadioButton
    Friend WithEvents lColors As System.Windows.Forms.Label
    Friend WithEvents pPath As System.Windows.Forms.Panel
    Friend WithEvents lPath As System.Windows.Forms.Label
    Friend WithEvents lFormat As System.Windows.Forms.Label
    Friend WithEvents lRotate As System.Windows.Forms.Label
    Friend WithEvents pDegree As System.Windows.Forms.Panel
    Friend WithEvents rb90 As System.Windows.Forms.RadioButton
    Friend WithEvents rb0 As System.Windows.Forms.RadioButton
    Friend WithEvents rb270 As System.Windows.Forms.RadioButton
    Friend WithEvents rb180 As System.Windows.Forms.RadioButton
    Friend WithEvents rbFree As System.Windows.Forms.RadioButton
    Friend WithEvents nudDegree As System.Windows.Forms.NumericUpDown
    Friend WithEvents pDirection As System.Windows.Forms.Panel
    Friend WithEvents rbRight As System.Windows.Forms.RadioButton
    Friend WithEvents rbLeft As System.Windows.Forms.RadioButton
    Friend WithEvents llHF As System.Windows.Forms.LinkLabel
    Friend WithEvents bReset As System.Windows.Forms.Button

End Class
