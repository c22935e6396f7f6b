<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PTD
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PTD))
        Me.tlv = New TSSFL.UIControl.TListView()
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
        Me.tsmiOutput = New System.Windows.Forms.ToolStripMenuItem()
        Me.il = New System.Windows.Forms.ImageList(Me.components)
        Me.cb = New System.Windows.Forms.ComboBox()
        Me.rbWord = New System.Windows.Forms.RadioButton()
        Me.rbRTF = New System.Windows.Forms.RadioButton()
        Me.gbType = New System.Windows.Forms.GroupBox()
        Me.gbPath = New System.Windows.Forms.GroupBox()
        Me.bView = New System.Windows.Forms.Button()
        Me.tbPath = New System.Windows.Forms.TextBox()
        Me.rbCustomize = New System.Windows.Forms.RadioButton()
        Me.bSel = New System.Windows.Forms.Button()
        Me.rbSame = New System.Windows.Forms.RadioButton()
        Me.tt = New System.Windows.Forms.ToolTip(Me.components)
        Me.lProgress = New System.Windows.Forms.Label()
        Me.bViewOutput = New System.Windows.Forms.Button()
        Me.bOpenPDF = New System.Windows.Forms.Button()
        Me.bOpenResult = New System.Windows.Forms.Button()
        Me.bEmpty = New System.Windows.Forms.Button()
        Me.bRemove = New System.Windows.Forms.Button()
        Me.bOpen = New System.Windows.Forms.Button()
        Me.bDo = New System.Windows.Forms.Button()
        Me.cms.SuspendLayout()
        Me.gbType.SuspendLayout()
        Me.gbPath.SuspendLayout()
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
        Me.tlv.Location = New System.Drawing.Point(9, 68)
        Me.tlv.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tlv.Name = "tlv"
        Me.tlv.ShowItemToolTips = True
        Me.tlv.Size = New System.Drawing.Size(717, 204)
        Me.tlv.SmallImageList = Me.il
        Me.tlv.TabIndex = 11
        Me.tlv.UseCompatibleStateImageBehavior = False
        Me.tlv.View = System.Windows.Forms.View.Details
        '
        'chFN
        '
        Me.chFN.Tag = "file_name"
        Me.chFN.Text = "File Name"
        Me.chFN.Width = 192
        '
        'chSize
        '
        Me.chSize.Tag = "size"
        Me.chSize.Text = "Size"
        Me.chSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chSize.Width = 80
        '
        'chPages
        '
        Me.chPages.Tag = "total_pages"
        Me.chPages.Text = "Total Pages"
        Me.chPages.Width = 140
        '
        'chSelected
        '
        Me.chSelected.Tag = "selected_pages"
        Me.chSelected.Text = "Selected Pages"
        Me.chSelected.Width = 143
        '
        'chResult
        '
        Me.chResult.Tag = "result"
        Me.chResult.Text = "Result"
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
        Me.tsmiAdd.Image = My.Resources.Resources.add32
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
        Me.tsmiRemove.Image = My.Resources.Resources.remove24
        Me.tsmiRemove.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiRemove.Name = "tsmiRemove"
        Me.tsmiRemove.Size = New System.Drawing.Size(220, 38)
        Me.tsmiRemove.Text = "Remove Selected Item(s)"
        '
        'tsmiEmpty
        '
        Me.tsmiEmpty.AccessibleDescription = "empty_list"
        Me.tsmiEmpty.Image = My.Resources.Resources.empty24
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
        Me.tsmiPDF.Image = My.Resources.Resources.view24
        Me.tsmiPDF.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiPDF.Name = "tsmiPDF"
        Me.tsmiPDF.Size = New System.Drawing.Size(220, 38)
        Me.tsmiPDF.Text = "View PDF File(s)"
        '
        'tsmiOutput
        '
        Me.tsmiOutput.AccessibleDescription = "view_out_right"
        Me.tsmiOutput.Image = My.Resources.Resources.view24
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
        Me.cb.Items.AddRange(New Object() {"All", "Range, e.g. 3-10"})
        Me.cb.Location = New System.Drawing.Point(230, 124)
        Me.cb.Margin = New System.Windows.Forms.Padding(4)
        Me.cb.Name = "cb"
        Me.cb.Size = New System.Drawing.Size(211, 23)
        Me.cb.TabIndex = 2
        Me.cb.Visible = False
        '
        'rbWord
        '
        Me.rbWord.AccessibleDescription = "word"
        Me.rbWord.AutoSize = True
        Me.rbWord.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbWord.Location = New System.Drawing.Point(248, 20)
        Me.rbWord.Margin = New System.Windows.Forms.Padding(4)
        Me.rbWord.Name = "rbWord"
        Me.rbWord.Size = New System.Drawing.Size(157, 19)
        Me.rbWord.TabIndex = 14
        Me.rbWord.Text = "Word Documents (*.doc)"
        Me.rbWord.UseVisualStyleBackColor = True
        '
        'rbRTF
        '
        Me.rbRTF.AccessibleDescription = "wordpad"
        Me.rbRTF.AutoSize = True
        Me.rbRTF.Checked = True
        Me.rbRTF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRTF.Location = New System.Drawing.Point(9, 20)
        Me.rbRTF.Margin = New System.Windows.Forms.Padding(4)
        Me.rbRTF.Name = "rbRTF"
        Me.rbRTF.Size = New System.Drawing.Size(169, 19)
        Me.rbRTF.TabIndex = 13
        Me.rbRTF.TabStop = True
        Me.rbRTF.Text = "WordPad Documents (*.rtf)"
        Me.rbRTF.UseVisualStyleBackColor = True
        '
        'gbType
        '
        Me.gbType.AccessibleDescription = "output_type"
        Me.gbType.Controls.Add(Me.rbWord)
        Me.gbType.Controls.Add(Me.rbRTF)
        Me.gbType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbType.Location = New System.Drawing.Point(9, 281)
        Me.gbType.Name = "gbType"
        Me.gbType.Size = New System.Drawing.Size(535, 49)
        Me.gbType.TabIndex = 12
        Me.gbType.TabStop = False
        Me.gbType.Text = "Output Type"
        '
        'gbPath
        '
        Me.gbPath.AccessibleDescription = "output_path"
        Me.gbPath.Controls.Add(Me.bView)
        Me.gbPath.Controls.Add(Me.tbPath)
        Me.gbPath.Controls.Add(Me.rbCustomize)
        Me.gbPath.Controls.Add(Me.bSel)
        Me.gbPath.Controls.Add(Me.rbSame)
        Me.gbPath.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbPath.Location = New System.Drawing.Point(9, 339)
        Me.gbPath.Name = "gbPath"
        Me.gbPath.Size = New System.Drawing.Size(535, 81)
        Me.gbPath.TabIndex = 15
        Me.gbPath.TabStop = False
        Me.gbPath.Text = "Output Path"
        '
        'bView
        '
        Me.bView.AccessibleName = "view_folder"
        Me.bView.AutoSize = True
        Me.bView.FlatAppearance.BorderSize = 0
        Me.bView.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bView.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bView.Image = My.Resources.Resources.view24
        Me.bView.Location = New System.Drawing.Point(501, 48)
        Me.bView.Name = "bView"
        Me.bView.Size = New System.Drawing.Size(30, 30)
        Me.bView.TabIndex = 20
        Me.bView.UseVisualStyleBackColor = True
        '
        'tbPath
        '
        Me.tbPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPath.Location = New System.Drawing.Point(107, 52)
        Me.tbPath.Name = "tbPath"
        Me.tbPath.Size = New System.Drawing.Size(235, 23)
        Me.tbPath.TabIndex = 18
        '
        'rbCustomize
        '
        Me.rbCustomize.AccessibleDescription = "cust"
        Me.rbCustomize.AutoSize = True
        Me.rbCustomize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbCustomize.Location = New System.Drawing.Point(9, 54)
        Me.rbCustomize.Name = "rbCustomize"
        Me.rbCustomize.Size = New System.Drawing.Size(81, 19)
        Me.rbCustomize.TabIndex = 17
        Me.rbCustomize.Text = "Customize"
        Me.rbCustomize.UseVisualStyleBackColor = True
        '
        'bSel
        '
        Me.bSel.AccessibleName = "sel_out_tip"
        Me.bSel.AutoSize = True
        Me.bSel.FlatAppearance.BorderSize = 0
        Me.bSel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bSel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bSel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bSel.Image = My.Resources.Resources.open_folder24
        Me.bSel.Location = New System.Drawing.Point(470, 48)
        Me.bSel.Name = "bSel"
        Me.bSel.Size = New System.Drawing.Size(30, 30)
        Me.bSel.TabIndex = 19
        Me.bSel.UseVisualStyleBackColor = True
        '
        'rbSame
        '
        Me.rbSame.AccessibleDescription = "source_path"
        Me.rbSame.AutoSize = True
        Me.rbSame.Checked = True
        Me.rbSame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSame.Location = New System.Drawing.Point(9, 20)
        Me.rbSame.Name = "rbSame"
        Me.rbSame.Size = New System.Drawing.Size(276, 19)
        Me.rbSame.TabIndex = 16
        Me.rbSame.TabStop = True
        Me.rbSame.Text = "Saves the converted file(s) in the source path(s)."
        Me.rbSame.UseVisualStyleBackColor = True
        '
        'tt
        '
        Me.tt.IsBalloon = True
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
        Me.lProgress.Size = New System.Drawing.Size(192, 30)
        Me.lProgress.TabIndex = 134
        Me.lProgress.Text = "Testing, please wait..."
        Me.lProgress.Visible = False
        '
        'bViewOutput
        '
        Me.bViewOutput.AccessibleDescription = "view_out"
        Me.bViewOutput.AccessibleName = "view_out_tip"
        Me.bViewOutput.FlatAppearance.BorderSize = 0
        Me.bViewOutput.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bViewOutput.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bViewOutput.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bViewOutput.Image = My.Resources.Resources.view24
        Me.bViewOutput.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bViewOutput.Location = New System.Drawing.Point(386, 10)
        Me.bViewOutput.Name = "bViewOutput"
        Me.bViewOutput.Size = New System.Drawing.Size(128, 49)
        Me.bViewOutput.TabIndex = 7
        Me.bViewOutput.Text = "View Output File(s)"
        Me.bViewOutput.TextAlign = System.Drawing.ContentAlignment.BottomCenter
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
        Me.bOpenPDF.Image = My.Resources.Resources.view24
        Me.bOpenPDF.Location = New System.Drawing.Point(141, 106)
        Me.bOpenPDF.Name = "bOpenPDF"
        Me.bOpenPDF.Size = New System.Drawing.Size(26, 26)
        Me.bOpenPDF.TabIndex = 136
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
        Me.bOpenResult.Image = My.Resources.Resources.view24
        Me.bOpenResult.Location = New System.Drawing.Point(452, 153)
        Me.bOpenResult.Name = "bOpenResult"
        Me.bOpenResult.Size = New System.Drawing.Size(26, 26)
        Me.bOpenResult.TabIndex = 135
        Me.bOpenResult.UseVisualStyleBackColor = False
        Me.bOpenResult.Visible = False
        '
        'bEmpty
        '
        Me.bEmpty.AccessibleDescription = "empty"
        Me.bEmpty.AccessibleName = "empty_tip"
        Me.bEmpty.FlatAppearance.BorderSize = 0
        Me.bEmpty.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bEmpty.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bEmpty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEmpty.Image = My.Resources.Resources.empty24
        Me.bEmpty.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bEmpty.Location = New System.Drawing.Point(314, 10)
        Me.bEmpty.Name = "bEmpty"
        Me.bEmpty.Size = New System.Drawing.Size(53, 49)
        Me.bEmpty.TabIndex = 6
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
        Me.bRemove.Image = My.Resources.Resources.remove24
        Me.bRemove.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bRemove.Location = New System.Drawing.Point(201, 10)
        Me.bRemove.Name = "bRemove"
        Me.bRemove.Size = New System.Drawing.Size(64, 49)
        Me.bRemove.TabIndex = 5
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
        Me.bOpen.Image = My.Resources.Resources.add32
        Me.bOpen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bOpen.Location = New System.Drawing.Point(9, 9)
        Me.bOpen.Margin = New System.Windows.Forms.Padding(4)
        Me.bOpen.Name = "bOpen"
        Me.bOpen.Size = New System.Drawing.Size(183, 50)
        Me.bOpen.TabIndex = 4
        Me.bOpen.Text = "add"
        Me.bOpen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bOpen.UseVisualStyleBackColor = True
        '
        'bDo
        '
        Me.bDo.AccessibleDescription = "convert_all"
        Me.bDo.AccessibleName = "convert_doc_tip"
        Me.bDo.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.bDo.ForeColor = System.Drawing.Color.Firebrick
        Me.bDo.Image = My.Resources.Resources.convert100
        Me.bDo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bDo.Location = New System.Drawing.Point(553, 281)
        Me.bDo.Margin = New System.Windows.Forms.Padding(4)
        Me.bDo.Name = "bDo"
        Me.bDo.Size = New System.Drawing.Size(173, 140)
        Me.bDo.TabIndex = 21
        Me.bDo.Text = "Convert All Now!"
        Me.bDo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bDo.UseVisualStyleBackColor = True
        '
        'PTD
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
        Me.Controls.Add(Me.gbPath)
        Me.Controls.Add(Me.gbType)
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
        Me.Name = "PTD"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "PDF to DOC"
        Me.cms.ResumeLayout(False)
        Me.gbType.ResumeLayout(False)
        Me.gbType.PerformLayout()
        Me.gbPath.ResumeLayout(False)
        Me.gbPath.PerformLayout()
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
    Friend WithEvents rbWord As System.Windows.Forms.RadioButton
    Friend WithEvents rbRTF As System.Windows.Forms.RadioButton
    Friend WithEvents il As System.Windows.Forms.ImageList
    Friend WithEvents gbType As System.Windows.Forms.GroupBox
    Friend WithEvents gbPath As System.Windows.Forms.GroupBox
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
End Class
