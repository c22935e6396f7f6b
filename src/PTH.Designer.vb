<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PTH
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PTH))
        Me.tlv = New TSSFL.UIControl.TListView()
        Me.chFN = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chSize = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chResult = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEmpty = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiPDF = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiOutput = New System.Windows.Forms.ToolStripMenuItem()
        Me.gbPath = New System.Windows.Forms.GroupBox()
        Me.bView = New System.Windows.Forms.Button()
        Me.tbPath = New System.Windows.Forms.TextBox()
        Me.rbCustomize = New System.Windows.Forms.RadioButton()
        Me.bSel = New System.Windows.Forms.Button()
        Me.rbSame = New System.Windows.Forms.RadioButton()
        Me.tt = New System.Windows.Forms.ToolTip(Me.components)
        Me.bViewOutput = New System.Windows.Forms.Button()
        Me.bOpenPDF = New System.Windows.Forms.Button()
        Me.bOpenResult = New System.Windows.Forms.Button()
        Me.bEmpty = New System.Windows.Forms.Button()
        Me.bRemove = New System.Windows.Forms.Button()
        Me.bOpen = New System.Windows.Forms.Button()
        Me.bDo = New System.Windows.Forms.Button()
        Me.lProgress = New System.Windows.Forms.Label()
        Me.cms.SuspendLayout()
        Me.gbPath.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlv
        '
        Me.tlv.AllowDrop = True
        Me.tlv.BackColor = System.Drawing.SystemColors.Window
        Me.tlv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tlv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chFN, Me.chSize, Me.chResult})
        Me.tlv.ContextMenuStrip = Me.cms
        Me.tlv.FullRowSelect = True
        Me.tlv.GridLines = True
        Me.tlv.HideSelection = False
        Me.tlv.Location = New System.Drawing.Point(9, 68)
        Me.tlv.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tlv.Name = "tlv"
        Me.tlv.Size = New System.Drawing.Size(717, 262)
        Me.tlv.TabIndex = 1
        Me.tlv.UseCompatibleStateImageBehavior = False
        Me.tlv.View = System.Windows.Forms.View.Details
        '
        'chFN
        '
        Me.chFN.Tag = "pdf_list"
        Me.chFN.Text = "PDF File"
        Me.chFN.Width = 373
        '
        'chSize
        '
        Me.chSize.Tag = "size"
        Me.chSize.Text = "Size"
        Me.chSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chSize.Width = 105
        '
        'chResult
        '
        Me.chResult.Tag = "result"
        Me.chResult.Text = "Result"
        Me.chResult.Width = 237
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
        Me.gbPath.Size = New System.Drawing.Size(554, 83)
        Me.gbPath.TabIndex = 9
        Me.gbPath.TabStop = False
        Me.gbPath.Text = "Output Path"
        '
        'bView
        '
        Me.bView.AccessibleDescription = ""
        Me.bView.AccessibleName = "view_folder"
        Me.bView.AutoSize = True
        Me.bView.FlatAppearance.BorderSize = 0
        Me.bView.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bView.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bView.Image = Global.My.Resources.Resources.view24
        Me.bView.Location = New System.Drawing.Point(436, 44)
        Me.bView.Name = "bView"
        Me.bView.Size = New System.Drawing.Size(30, 30)
        Me.bView.TabIndex = 12
        Me.tt.SetToolTip(Me.bView, "Views current output folder.")
        Me.bView.UseVisualStyleBackColor = True
        '
        'tbPath
        '
        Me.tbPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPath.Location = New System.Drawing.Point(132, 48)
        Me.tbPath.Name = "tbPath"
        Me.tbPath.Size = New System.Drawing.Size(274, 23)
        Me.tbPath.TabIndex = 1
        '
        'rbCustomize
        '
        Me.rbCustomize.AccessibleDescription = "cust"
        Me.rbCustomize.AutoSize = True
        Me.rbCustomize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbCustomize.Location = New System.Drawing.Point(9, 50)
        Me.rbCustomize.Name = "rbCustomize"
        Me.rbCustomize.Size = New System.Drawing.Size(81, 19)
        Me.rbCustomize.TabIndex = 0
        Me.rbCustomize.Text = "Customize"
        Me.rbCustomize.UseVisualStyleBackColor = True
        '
        'bSel
        '
        Me.bSel.AccessibleDescription = ""
        Me.bSel.AccessibleName = "sel_out_tip"
        Me.bSel.AutoSize = True
        Me.bSel.FlatAppearance.BorderSize = 0
        Me.bSel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bSel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bSel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bSel.Image = Global.My.Resources.Resources.open_folder24
        Me.bSel.Location = New System.Drawing.Point(406, 44)
        Me.bSel.Name = "bSel"
        Me.bSel.Size = New System.Drawing.Size(30, 30)
        Me.bSel.TabIndex = 11
        Me.tt.SetToolTip(Me.bSel, "Selects the output folder.")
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
        Me.rbSame.TabIndex = 0
        Me.rbSame.TabStop = True
        Me.rbSame.Text = "Saves the converted file(s) in the source path(s)."
        Me.rbSame.UseVisualStyleBackColor = True
        '
        'tt
        '
        Me.tt.IsBalloon = True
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
        Me.bViewOutput.Location = New System.Drawing.Point(354, 10)
        Me.bViewOutput.Name = "bViewOutput"
        Me.bViewOutput.Size = New System.Drawing.Size(190, 49)
        Me.bViewOutput.TabIndex = 137
        Me.bViewOutput.Text = "View Output File(s)"
        Me.bViewOutput.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tt.SetToolTip(Me.bViewOutput, "Views the selected output file(s) <Ctrl+W>.")
        Me.bViewOutput.UseVisualStyleBackColor = True
        '
        'bOpenPDF
        '
        Me.bOpenPDF.AccessibleDescription = ""
        Me.bOpenPDF.AccessibleName = "open_pdf_tip"
        Me.bOpenPDF.BackColor = System.Drawing.SystemColors.Window
        Me.bOpenPDF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bOpenPDF.FlatAppearance.BorderSize = 0
        Me.bOpenPDF.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Window
        Me.bOpenPDF.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Window
        Me.bOpenPDF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bOpenPDF.Image = Global.My.Resources.Resources.view16
        Me.bOpenPDF.Location = New System.Drawing.Point(141, 106)
        Me.bOpenPDF.Name = "bOpenPDF"
        Me.bOpenPDF.Size = New System.Drawing.Size(22, 22)
        Me.bOpenPDF.TabIndex = 136
        Me.tt.SetToolTip(Me.bOpenPDF, "Opens this PDF file <Double-click>.")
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
        Me.bOpenResult.Image = Global.My.Resources.Resources.view16
        Me.bOpenResult.Location = New System.Drawing.Point(452, 153)
        Me.bOpenResult.Name = "bOpenResult"
        Me.bOpenResult.Size = New System.Drawing.Size(22, 22)
        Me.bOpenResult.TabIndex = 135
        Me.tt.SetToolTip(Me.bOpenResult, "Opens the output file.")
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
        Me.bEmpty.Location = New System.Drawing.Point(278, 10)
        Me.bEmpty.Name = "bEmpty"
        Me.bEmpty.Size = New System.Drawing.Size(67, 49)
        Me.bEmpty.TabIndex = 14
        Me.bEmpty.Text = "Empty"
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
        Me.bRemove.Location = New System.Drawing.Point(201, 10)
        Me.bRemove.Name = "bRemove"
        Me.bRemove.Size = New System.Drawing.Size(68, 49)
        Me.bRemove.TabIndex = 10
        Me.bRemove.Text = "Remove"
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
        Me.bOpen.TabIndex = 4
        Me.bOpen.Text = "Add PDF Files..."
        Me.bOpen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.bOpen, "Adds PDF files to convert <Ctrl+O>.")
        Me.bOpen.UseVisualStyleBackColor = True
        '
        'bDo
        '
        Me.bDo.AccessibleDescription = "convert_all_btn"
        Me.bDo.AccessibleName = "convert_html_tip"
        Me.bDo.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.bDo.ForeColor = System.Drawing.Color.Firebrick
        Me.bDo.Image = Global.My.Resources.Resources.pth40
        Me.bDo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bDo.Location = New System.Drawing.Point(572, 339)
        Me.bDo.Margin = New System.Windows.Forms.Padding(4)
        Me.bDo.Name = "bDo"
        Me.bDo.Size = New System.Drawing.Size(154, 83)
        Me.bDo.TabIndex = 3
        Me.bDo.Text = "Convert All"
        Me.bDo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tt.SetToolTip(Me.bDo, "Converts all above PDF files to HTML web pages <F5>.")
        Me.bDo.UseVisualStyleBackColor = True
        '
        'lProgress
        '
        Me.lProgress.AutoSize = True
        Me.lProgress.BackColor = System.Drawing.Color.Maroon
        Me.lProgress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lProgress.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.lProgress.ForeColor = System.Drawing.Color.Lime
        Me.lProgress.Location = New System.Drawing.Point(157, 167)
        Me.lProgress.Name = "lProgress"
        Me.lProgress.Size = New System.Drawing.Size(194, 30)
        Me.lProgress.TabIndex = 134
        Me.lProgress.Text = "Testing, please wait..."
        Me.lProgress.Visible = False
        '
        'PTH
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(732, 427)
        Me.Controls.Add(Me.bViewOutput)
        Me.Controls.Add(Me.bOpenPDF)
        Me.Controls.Add(Me.bOpenResult)
        Me.Controls.Add(Me.bEmpty)
        Me.Controls.Add(Me.lProgress)
        Me.Controls.Add(Me.bRemove)
        Me.Controls.Add(Me.bOpen)
        Me.Controls.Add(Me.tlv)
        Me.Controls.Add(Me.bDo)
        Me.Controls.Add(Me.gbPath)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "PTH"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "PDF to HTML"
        Me.cms.ResumeLayout(False)
        Me.gbPath.ResumeLayout(False)
        Me.gbPath.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tlv As TSSFL.UIControl.TListView
    Friend WithEvents chFN As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents chResult As System.Windows.Forms.ColumnHeader
    Friend WithEvents bDo As System.Windows.Forms.Button
    Friend WithEvents bOpen As System.Windows.Forms.Button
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
