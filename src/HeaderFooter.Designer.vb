<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HeaderFooter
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
        Me.gbHeader = New System.Windows.Forms.GroupBox()
        Me.cbHeader = New System.Windows.Forms.CheckBox()
        Me.lHeaderText = New System.Windows.Forms.Label()
        Me.tbHeader = New System.Windows.Forms.TextBox()
        Me.lHeaderFont = New System.Windows.Forms.Label()
        Me.bHeaderFont = New System.Windows.Forms.Button()
        Me.lHeaderPos = New System.Windows.Forms.Label()
        Me.rbHeaderL = New System.Windows.Forms.RadioButton()
        Me.rbHeaderC = New System.Windows.Forms.RadioButton()
        Me.rbHeaderR = New System.Windows.Forms.RadioButton()
        Me.lHeaderColor = New System.Windows.Forms.Label()
        Me.bHeaderColor = New System.Windows.Forms.Button()
        Me.lHeaderTrans = New System.Windows.Forms.Label()
        Me.nudHeaderTrans = New System.Windows.Forms.NumericUpDown()
        Me.gbFooter = New System.Windows.Forms.GroupBox()
        Me.cbFooter = New System.Windows.Forms.CheckBox()
        Me.lFooterText = New System.Windows.Forms.Label()
        Me.tbFooter = New System.Windows.Forms.TextBox()
        Me.lFooterFont = New System.Windows.Forms.Label()
        Me.bFooterFont = New System.Windows.Forms.Button()
        Me.lFooterPos = New System.Windows.Forms.Label()
        Me.rbFooterL = New System.Windows.Forms.RadioButton()
        Me.rbFooterC = New System.Windows.Forms.RadioButton()
        Me.rbFooterR = New System.Windows.Forms.RadioButton()
        Me.lFooterColor = New System.Windows.Forms.Label()
        Me.bFooterColor = New System.Windows.Forms.Button()
        Me.lFooterTrans = New System.Windows.Forms.Label()
        Me.nudFooterTrans = New System.Windows.Forms.NumericUpDown()
        Me.bOK = New System.Windows.Forms.Button()
        Me.bCancel = New System.Windows.Forms.Button()
        CType(Me.nudHeaderTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFooterTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbHeader.SuspendLayout()
        Me.gbFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbHeader
        '
        Me.gbHeader.Controls.Add(Me.nudHeaderTrans)
        Me.gbHeader.Controls.Add(Me.lHeaderTrans)
        Me.gbHeader.Controls.Add(Me.bHeaderColor)
        Me.gbHeader.Controls.Add(Me.lHeaderColor)
        Me.gbHeader.Controls.Add(Me.rbHeaderR)
        Me.gbHeader.Controls.Add(Me.rbHeaderC)
        Me.gbHeader.Controls.Add(Me.rbHeaderL)
        Me.gbHeader.Controls.Add(Me.lHeaderPos)
        Me.gbHeader.Controls.Add(Me.bHeaderFont)
        Me.gbHeader.Controls.Add(Me.lHeaderFont)
        Me.gbHeader.Controls.Add(Me.tbHeader)
        Me.gbHeader.Controls.Add(Me.lHeaderText)
        Me.gbHeader.Controls.Add(Me.cbHeader)
        Me.gbHeader.Location = New System.Drawing.Point(9, 9)
        Me.gbHeader.Name = "gbHeader"
        Me.gbHeader.Size = New System.Drawing.Size(436, 170)
        Me.gbHeader.TabIndex = 0
        '
        'cbHeader
        '
        Me.cbHeader.AccessibleDescription = "header"
        Me.cbHeader.AutoSize = True
        Me.cbHeader.BackColor = System.Drawing.SystemColors.Control
        Me.cbHeader.Location = New System.Drawing.Point(9, 0)
        Me.cbHeader.Name = "cbHeader"
        Me.cbHeader.TabIndex = 0
        Me.cbHeader.Text = "Header"
        '
        'lHeaderText
        '
        Me.lHeaderText.AccessibleDescription = "hf_text"
        Me.lHeaderText.AutoSize = True
        Me.lHeaderText.Location = New System.Drawing.Point(9, 29)
        Me.lHeaderText.Name = "lHeaderText"
        Me.lHeaderText.TabIndex = 1
        Me.lHeaderText.Text = "Text"
        '
        'tbHeader
        '
        Me.tbHeader.Location = New System.Drawing.Point(120, 25)
        Me.tbHeader.Name = "tbHeader"
        Me.tbHeader.Size = New System.Drawing.Size(305, 23)
        Me.tbHeader.TabIndex = 2
        '
        'lHeaderFont
        '
        Me.lHeaderFont.AccessibleDescription = "font"
        Me.lHeaderFont.AutoSize = True
        Me.lHeaderFont.Location = New System.Drawing.Point(9, 59)
        Me.lHeaderFont.Name = "lHeaderFont"
        Me.lHeaderFont.TabIndex = 3
        Me.lHeaderFont.Text = "Font"
        '
        'bHeaderFont
        '
        Me.bHeaderFont.Location = New System.Drawing.Point(120, 54)
        Me.bHeaderFont.Name = "bHeaderFont"
        Me.bHeaderFont.Size = New System.Drawing.Size(305, 27)
        Me.bHeaderFont.TabIndex = 4
        Me.bHeaderFont.Text = "Arial, 12"
        Me.bHeaderFont.UseVisualStyleBackColor = True
        '
        'lHeaderPos
        '
        Me.lHeaderPos.AccessibleDescription = "position"
        Me.lHeaderPos.AutoSize = True
        Me.lHeaderPos.Location = New System.Drawing.Point(9, 90)
        Me.lHeaderPos.Name = "lHeaderPos"
        Me.lHeaderPos.TabIndex = 5
        Me.lHeaderPos.Text = "Position"
        '
        'rbHeaderL
        '
        Me.rbHeaderL.AccessibleDescription = "left2"
        Me.rbHeaderL.AutoSize = True
        Me.rbHeaderL.Location = New System.Drawing.Point(120, 88)
        Me.rbHeaderL.Name = "rbHeaderL"
        Me.rbHeaderL.TabIndex = 6
        Me.rbHeaderL.Text = "Left"
        '
        'rbHeaderC
        '
        Me.rbHeaderC.AccessibleDescription = "center"
        Me.rbHeaderC.AutoSize = True
        Me.rbHeaderC.Location = New System.Drawing.Point(220, 88)
        Me.rbHeaderC.Name = "rbHeaderC"
        Me.rbHeaderC.TabIndex = 7
        Me.rbHeaderC.Text = "Center"
        '
        'rbHeaderR
        '
        Me.rbHeaderR.AccessibleDescription = "right2"
        Me.rbHeaderR.AutoSize = True
        Me.rbHeaderR.Location = New System.Drawing.Point(320, 88)
        Me.rbHeaderR.Name = "rbHeaderR"
        Me.rbHeaderR.TabIndex = 8
        Me.rbHeaderR.Text = "Right"
        '
        'lHeaderColor
        '
        Me.lHeaderColor.AccessibleDescription = "color"
        Me.lHeaderColor.AutoSize = True
        Me.lHeaderColor.Location = New System.Drawing.Point(9, 124)
        Me.lHeaderColor.Name = "lHeaderColor"
        Me.lHeaderColor.TabIndex = 9
        Me.lHeaderColor.Text = "Color"
        '
        'bHeaderColor
        '
        Me.bHeaderColor.BackColor = System.Drawing.Color.Black
        Me.bHeaderColor.Location = New System.Drawing.Point(120, 119)
        Me.bHeaderColor.Name = "bHeaderColor"
        Me.bHeaderColor.Size = New System.Drawing.Size(60, 27)
        Me.bHeaderColor.TabIndex = 10
        '
        'lHeaderTrans
        '
        Me.lHeaderTrans.AccessibleDescription = "transparency"
        Me.lHeaderTrans.AutoSize = True
        Me.lHeaderTrans.Location = New System.Drawing.Point(200, 124)
        Me.lHeaderTrans.Name = "lHeaderTrans"
        Me.lHeaderTrans.TabIndex = 11
        Me.lHeaderTrans.Text = "Transparency (%)"
        '
        'nudHeaderTrans
        '
        Me.nudHeaderTrans.Location = New System.Drawing.Point(365, 120)
        Me.nudHeaderTrans.Name = "nudHeaderTrans"
        Me.nudHeaderTrans.Size = New System.Drawing.Size(60, 23)
        Me.nudHeaderTrans.TabIndex = 12
        '
        'gbFooter
        '
        Me.gbFooter.Controls.Add(Me.nudFooterTrans)
        Me.gbFooter.Controls.Add(Me.lFooterTrans)
        Me.gbFooter.Controls.Add(Me.bFooterColor)
        Me.gbFooter.Controls.Add(Me.lFooterColor)
        Me.gbFooter.Controls.Add(Me.rbFooterR)
        Me.gbFooter.Controls.Add(Me.rbFooterC)
        Me.gbFooter.Controls.Add(Me.rbFooterL)
        Me.gbFooter.Controls.Add(Me.lFooterPos)
        Me.gbFooter.Controls.Add(Me.bFooterFont)
        Me.gbFooter.Controls.Add(Me.lFooterFont)
        Me.gbFooter.Controls.Add(Me.tbFooter)
        Me.gbFooter.Controls.Add(Me.lFooterText)
        Me.gbFooter.Controls.Add(Me.cbFooter)
        Me.gbFooter.Location = New System.Drawing.Point(9, 187)
        Me.gbFooter.Name = "gbFooter"
        Me.gbFooter.Size = New System.Drawing.Size(436, 170)
        Me.gbFooter.TabIndex = 1
        '
        'cbFooter
        '
        Me.cbFooter.AccessibleDescription = "footer"
        Me.cbFooter.AutoSize = True
        Me.cbFooter.BackColor = System.Drawing.SystemColors.Control
        Me.cbFooter.Location = New System.Drawing.Point(9, 0)
        Me.cbFooter.Name = "cbFooter"
        Me.cbFooter.TabIndex = 0
        Me.cbFooter.Text = "Footer"
        '
        'lFooterText
        '
        Me.lFooterText.AccessibleDescription = "hf_text"
        Me.lFooterText.AutoSize = True
        Me.lFooterText.Location = New System.Drawing.Point(9, 29)
        Me.lFooterText.Name = "lFooterText"
        Me.lFooterText.TabIndex = 1
        Me.lFooterText.Text = "Text"
        '
        'tbFooter
        '
        Me.tbFooter.Location = New System.Drawing.Point(120, 25)
        Me.tbFooter.Name = "tbFooter"
        Me.tbFooter.Size = New System.Drawing.Size(305, 23)
        Me.tbFooter.TabIndex = 2
        '
        'lFooterFont
        '
        Me.lFooterFont.AccessibleDescription = "font"
        Me.lFooterFont.AutoSize = True
        Me.lFooterFont.Location = New System.Drawing.Point(9, 59)
        Me.lFooterFont.Name = "lFooterFont"
        Me.lFooterFont.TabIndex = 3
        Me.lFooterFont.Text = "Font"
        '
        'bFooterFont
        '
        Me.bFooterFont.Location = New System.Drawing.Point(120, 54)
        Me.bFooterFont.Name = "bFooterFont"
        Me.bFooterFont.Size = New System.Drawing.Size(305, 27)
        Me.bFooterFont.TabIndex = 4
        Me.bFooterFont.Text = "Arial, 12"
        Me.bFooterFont.UseVisualStyleBackColor = True
        '
        'lFooterPos
        '
        Me.lFooterPos.AccessibleDescription = "position"
        Me.lFooterPos.AutoSize = True
        Me.lFooterPos.Location = New System.Drawing.Point(9, 90)
        Me.lFooterPos.Name = "lFooterPos"
        Me.lFooterPos.TabIndex = 5
        Me.lFooterPos.Text = "Position"
        '
        'rbFooterL
        '
        Me.rbFooterL.AccessibleDescription = "left2"
        Me.rbFooterL.AutoSize = True
        Me.rbFooterL.Location = New System.Drawing.Point(120, 88)
        Me.rbFooterL.Name = "rbFooterL"
        Me.rbFooterL.TabIndex = 6
        Me.rbFooterL.Text = "Left"
        '
        'rbFooterC
        '
        Me.rbFooterC.AccessibleDescription = "center"
        Me.rbFooterC.AutoSize = True
        Me.rbFooterC.Location = New System.Drawing.Point(220, 88)
        Me.rbFooterC.Name = "rbFooterC"
        Me.rbFooterC.TabIndex = 7
        Me.rbFooterC.Text = "Center"
        '
        'rbFooterR
        '
        Me.rbFooterR.AccessibleDescription = "right2"
        Me.rbFooterR.AutoSize = True
        Me.rbFooterR.Location = New System.Drawing.Point(320, 88)
        Me.rbFooterR.Name = "rbFooterR"
        Me.rbFooterR.TabIndex = 8
        Me.rbFooterR.Text = "Right"
        '
        'lFooterColor
        '
        Me.lFooterColor.AccessibleDescription = "color"
        Me.lFooterColor.AutoSize = True
        Me.lFooterColor.Location = New System.Drawing.Point(9, 124)
        Me.lFooterColor.Name = "lFooterColor"
        Me.lFooterColor.TabIndex = 9
        Me.lFooterColor.Text = "Color"
        '
        'bFooterColor
        '
        Me.bFooterColor.BackColor = System.Drawing.Color.Black
        Me.bFooterColor.Location = New System.Drawing.Point(120, 119)
        Me.bFooterColor.Name = "bFooterColor"
        Me.bFooterColor.Size = New System.Drawing.Size(60, 27)
        Me.bFooterColor.TabIndex = 10
        '
        'lFooterTrans
        '
        Me.lFooterTrans.AccessibleDescription = "transparency"
        Me.lFooterTrans.AutoSize = True
        Me.lFooterTrans.Location = New System.Drawing.Point(200, 124)
        Me.lFooterTrans.Name = "lFooterTrans"
        Me.lFooterTrans.TabIndex = 11
        Me.lFooterTrans.Text = "Transparency (%)"
        '
        'nudFooterTrans
        '
        Me.nudFooterTrans.Location = New System.Drawing.Point(365, 120)
        Me.nudFooterTrans.Name = "nudFooterTrans"
        Me.nudFooterTrans.Size = New System.Drawing.Size(60, 23)
        Me.nudFooterTrans.TabIndex = 12
        '
        'bOK
        '
        Me.bOK.AccessibleDescription = "ok"
        Me.bOK.Location = New System.Drawing.Point(289, 366)
        Me.bOK.Name = "bOK"
        Me.bOK.Size = New System.Drawing.Size(75, 27)
        Me.bOK.TabIndex = 2
        Me.bOK.Text = "OK"
        Me.bOK.UseVisualStyleBackColor = True
        '
        'bCancel
        '
        Me.bCancel.AccessibleDescription = "cancel"
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(370, 366)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(75, 27)
        Me.bCancel.TabIndex = 3
        Me.bCancel.Text = "Cancel"
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'HeaderFooter
        '
        Me.AcceptButton = Me.bOK
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(454, 402)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Header && footer"
        Me.Controls.Add(Me.gbHeader)
        Me.Controls.Add(Me.gbFooter)
        Me.Controls.Add(Me.bOK)
        Me.Controls.Add(Me.bCancel)
        Me.Name = "HeaderFooter"
        CType(Me.nudHeaderTrans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFooterTrans, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbHeader.ResumeLayout(False)
        Me.gbHeader.PerformLayout()
        Me.gbFooter.ResumeLayout(False)
        Me.gbFooter.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbHeader As System.Windows.Forms.GroupBox
    Friend WithEvents cbHeader As System.Windows.Forms.CheckBox
    Friend WithEvents lHeaderText As System.Windows.Forms.Label
    Friend WithEvents tbHeader As System.Windows.Forms.TextBox
    Friend WithEvents lHeaderFont As System.Windows.Forms.Label
    Friend WithEvents bHeaderFont As System.Windows.Forms.Button
    Friend WithEvents lHeaderPos As System.Windows.Forms.Label
    Friend WithEvents rbHeaderL As System.Windows.Forms.RadioButton
    Friend WithEvents rbHeaderC As System.Windows.Forms.RadioButton
    Friend WithEvents rbHeaderR As System.Windows.Forms.RadioButton
    Friend WithEvents lHeaderColor As System.Windows.Forms.Label
    Friend WithEvents bHeaderColor As System.Windows.Forms.Button
    Friend WithEvents lHeaderTrans As System.Windows.Forms.Label
    Friend WithEvents nudHeaderTrans As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbFooter As System.Windows.Forms.GroupBox
    Friend WithEvents cbFooter As System.Windows.Forms.CheckBox
    Friend WithEvents lFooterText As System.Windows.Forms.Label
    Friend WithEvents tbFooter As System.Windows.Forms.TextBox
    Friend WithEvents lFooterFont As System.Windows.Forms.Label
    Friend WithEvents bFooterFont As System.Windows.Forms.Button
    Friend WithEvents lFooterPos As System.Windows.Forms.Label
    Friend WithEvents rbFooterL As System.Windows.Forms.RadioButton
    Friend WithEvents rbFooterC As System.Windows.Forms.RadioButton
    Friend WithEvents rbFooterR As System.Windows.Forms.RadioButton
    Friend WithEvents lFooterColor As System.Windows.Forms.Label
    Friend WithEvents bFooterColor As System.Windows.Forms.Button
    Friend WithEvents lFooterTrans As System.Windows.Forms.Label
    Friend WithEvents nudFooterTrans As System.Windows.Forms.NumericUpDown
    Friend WithEvents bOK As System.Windows.Forms.Button
    Friend WithEvents bCancel As System.Windows.Forms.Button
End Class
