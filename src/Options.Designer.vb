<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Options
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
        Me.tc = New System.Windows.Forms.TabControl()
        Me.tpGeneral = New System.Windows.Forms.TabPage()
        Me.tpImage = New System.Windows.Forms.TabPage()
        Me.lSound = New System.Windows.Forms.Label()
        Me.tbSound = New System.Windows.Forms.TextBox()
        Me.bSound = New System.Windows.Forms.Button()
        Me.lRes = New System.Windows.Forms.Label()
        Me.nudRes = New System.Windows.Forms.NumericUpDown()
        Me.lPixel = New System.Windows.Forms.Label()
        Me.llHF = New System.Windows.Forms.LinkLabel()
        Me.lRotate = New System.Windows.Forms.Label()
        Me.pDegree = New System.Windows.Forms.Panel()
        Me.rb0 = New System.Windows.Forms.RadioButton()
        Me.rb90 = New System.Windows.Forms.RadioButton()
        Me.rb180 = New System.Windows.Forms.RadioButton()
        Me.rb270 = New System.Windows.Forms.RadioButton()
        Me.rbFree = New System.Windows.Forms.RadioButton()
        Me.nudDegree = New System.Windows.Forms.NumericUpDown()
        Me.pDirection = New System.Windows.Forms.Panel()
        Me.rbLeft = New System.Windows.Forms.RadioButton()
        Me.rbRight = New System.Windows.Forms.RadioButton()
        Me.lColors = New System.Windows.Forms.Label()
        Me.pColors = New System.Windows.Forms.Panel()
        Me.rbTrue = New System.Windows.Forms.RadioButton()
        Me.rbWB = New System.Windows.Forms.RadioButton()
        Me.bOK = New System.Windows.Forms.Button()
        Me.bCancel = New System.Windows.Forms.Button()
        CType(Me.nudRes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDegree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tc.SuspendLayout()
        Me.tpGeneral.SuspendLayout()
        Me.tpImage.SuspendLayout()
        Me.pDegree.SuspendLayout()
        Me.pDirection.SuspendLayout()
        Me.pColors.SuspendLayout()
        Me.SuspendLayout()
        '
        'tc
        '
        Me.tc.Controls.Add(Me.tpGeneral)
        Me.tc.Controls.Add(Me.tpImage)
        Me.tc.Location = New System.Drawing.Point(9, 9)
        Me.tc.Name = "tc"
        Me.tc.Size = New System.Drawing.Size(446, 190)
        Me.tc.TabIndex = 0
        '
        'tpGeneral
        '
        Me.tpGeneral.Controls.Add(Me.bSound)
        Me.tpGeneral.Controls.Add(Me.tbSound)
        Me.tpGeneral.Controls.Add(Me.lSound)
        Me.tpGeneral.AccessibleDescription = "general"
        Me.tpGeneral.Name = "tpGeneral"
        Me.tpGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGeneral.TabIndex = 0
        Me.tpGeneral.Text = "General"
        '
        'tpImage
        '
        Me.tpImage.Controls.Add(Me.pColors)
        Me.tpImage.Controls.Add(Me.lColors)
        Me.tpImage.Controls.Add(Me.pDirection)
        Me.tpImage.Controls.Add(Me.pDegree)
        Me.tpImage.Controls.Add(Me.lRotate)
        Me.tpImage.Controls.Add(Me.llHF)
        Me.tpImage.Controls.Add(Me.lPixel)
        Me.tpImage.Controls.Add(Me.nudRes)
        Me.tpImage.Controls.Add(Me.lRes)
        Me.tpImage.AccessibleDescription = "out_set"
        Me.tpImage.Name = "tpImage"
        Me.tpImage.Padding = New System.Windows.Forms.Padding(3)
        Me.tpImage.TabIndex = 1
        Me.tpImage.Text = "Output Settings"
        '
        'lSound
        '
        Me.lSound.AccessibleDescription = "sound"
        Me.lSound.AutoSize = True
        Me.lSound.Location = New System.Drawing.Point(9, 14)
        Me.lSound.Name = "lSound"
        Me.lSound.TabIndex = 0
        Me.lSound.Text = "Sound played when a conversion is done:"
        '
        'tbSound
        '
        Me.tbSound.Location = New System.Drawing.Point(9, 38)
        Me.tbSound.Name = "tbSound"
        Me.tbSound.Size = New System.Drawing.Size(330, 23)
        Me.tbSound.TabIndex = 1
        '
        'bSound
        '
        Me.bSound.AccessibleDescription = "sel"
        Me.bSound.Location = New System.Drawing.Point(345, 36)
        Me.bSound.Name = "bSound"
        Me.bSound.Size = New System.Drawing.Size(80, 27)
        Me.bSound.TabIndex = 2
        Me.bSound.Text = "Select"
        Me.bSound.UseVisualStyleBackColor = True
        '
        'lRes
        '
        Me.lRes.AccessibleDescription = "resolution"
        Me.lRes.AutoSize = True
        Me.lRes.Location = New System.Drawing.Point(9, 14)
        Me.lRes.Name = "lRes"
        Me.lRes.TabIndex = 0
        Me.lRes.Text = "Resolution"
        '
        'nudRes
        '
        Me.nudRes.Location = New System.Drawing.Point(110, 10)
        Me.nudRes.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudRes.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudRes.Name = "nudRes"
        Me.nudRes.Size = New System.Drawing.Size(60, 23)
        Me.nudRes.TabIndex = 1
        Me.nudRes.Value = New Decimal(New Integer() {110, 0, 0, 0})
        '
        'lPixel
        '
        Me.lPixel.AccessibleDescription = "pixels_inch"
        Me.lPixel.AutoSize = True
        Me.lPixel.Location = New System.Drawing.Point(176, 14)
        Me.lPixel.Name = "lPixel"
        Me.lPixel.TabIndex = 2
        Me.lPixel.Text = "Pixels / Inch"
        '
        'llHF
        '
        Me.llHF.AccessibleDescription = "head_foot"
        Me.llHF.AutoSize = True
        Me.llHF.Location = New System.Drawing.Point(300, 14)
        Me.llHF.Name = "llHF"
        Me.llHF.TabIndex = 3
        Me.llHF.Text = "Header && footer"
        '
        'lRotate
        '
        Me.lRotate.AccessibleDescription = "rotate"
        Me.lRotate.AutoSize = True
        Me.lRotate.Location = New System.Drawing.Point(9, 48)
        Me.lRotate.Name = "lRotate"
        Me.lRotate.TabIndex = 4
        Me.lRotate.Text = "Rotate"
        '
        'pDegree
        '
        Me.pDegree.Controls.Add(Me.nudDegree)
        Me.pDegree.Controls.Add(Me.rbFree)
        Me.pDegree.Controls.Add(Me.rb270)
        Me.pDegree.Controls.Add(Me.rb180)
        Me.pDegree.Controls.Add(Me.rb90)
        Me.pDegree.Controls.Add(Me.rb0)
        Me.pDegree.Location = New System.Drawing.Point(110, 44)
        Me.pDegree.Name = "pDegree"
        Me.pDegree.Size = New System.Drawing.Size(280, 25)
        Me.pDegree.TabIndex = 5
        '
        'rb0
        '
        Me.rb0.Location = New System.Drawing.Point(0, 2)
        Me.rb0.Name = "rb0"
        Me.rb0.Size = New System.Drawing.Size(40, 19)
        Me.rb0.TabIndex = 0
        Me.rb0.Text = "0°"
        '
        'rb90
        '
        Me.rb90.Location = New System.Drawing.Point(45, 2)
        Me.rb90.Name = "rb90"
        Me.rb90.Size = New System.Drawing.Size(45, 19)
        Me.rb90.TabIndex = 1
        Me.rb90.Text = "90°"
        '
        'rb180
        '
        Me.rb180.Location = New System.Drawing.Point(96, 2)
        Me.rb180.Name = "rb180"
        Me.rb180.Size = New System.Drawing.Size(52, 19)
        Me.rb180.TabIndex = 2
        Me.rb180.Text = "180°"
        '
        'rb270
        '
        Me.rb270.Location = New System.Drawing.Point(153, 2)
        Me.rb270.Name = "rb270"
        Me.rb270.Size = New System.Drawing.Size(52, 19)
        Me.rb270.TabIndex = 3
        Me.rb270.Text = "270°"
        '
        'rbFree
        '
        Me.rbFree.Location = New System.Drawing.Point(210, 5)
        Me.rbFree.Name = "rbFree"
        Me.rbFree.Size = New System.Drawing.Size(14, 13)
        Me.rbFree.TabIndex = 4
        Me.rbFree.Text = ""
        '
        'nudDegree
        '
        Me.nudDegree.Enabled = False
        Me.nudDegree.Location = New System.Drawing.Point(230, 0)
        Me.nudDegree.Maximum = New Decimal(New Integer() {359, 0, 0, 0})
        Me.nudDegree.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDegree.Name = "nudDegree"
        Me.nudDegree.Size = New System.Drawing.Size(48, 23)
        Me.nudDegree.TabIndex = 5
        Me.nudDegree.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'pDirection
        '
        Me.pDirection.Controls.Add(Me.rbRight)
        Me.pDirection.Controls.Add(Me.rbLeft)
        Me.pDirection.Location = New System.Drawing.Point(110, 76)
        Me.pDirection.Name = "pDirection"
        Me.pDirection.Size = New System.Drawing.Size(300, 22)
        Me.pDirection.TabIndex = 6
        '
        'rbLeft
        '
        Me.rbLeft.AccessibleDescription = "left2"
        Me.rbLeft.AutoSize = True
        Me.rbLeft.Location = New System.Drawing.Point(0, 0)
        Me.rbLeft.Name = "rbLeft"
        Me.rbLeft.TabIndex = 0
        Me.rbLeft.Text = "Left"
        '
        'rbRight
        '
        Me.rbRight.AccessibleDescription = "right2"
        Me.rbRight.AutoSize = True
        Me.rbRight.Location = New System.Drawing.Point(100, 0)
        Me.rbRight.Name = "rbRight"
        Me.rbRight.TabIndex = 1
        Me.rbRight.Text = "Right"
        '
        'lColors
        '
        Me.lColors.AccessibleDescription = "colors"
        Me.lColors.AutoSize = True
        Me.lColors.Location = New System.Drawing.Point(9, 112)
        Me.lColors.Name = "lColors"
        Me.lColors.TabIndex = 7
        Me.lColors.Text = "Colors"
        '
        'pColors
        '
        Me.pColors.Controls.Add(Me.rbWB)
        Me.pColors.Controls.Add(Me.rbTrue)
        Me.pColors.Location = New System.Drawing.Point(110, 108)
        Me.pColors.Name = "pColors"
        Me.pColors.Size = New System.Drawing.Size(300, 22)
        Me.pColors.TabIndex = 8
        '
        'rbTrue
        '
        Me.rbTrue.AccessibleDescription = "true_color"
        Me.rbTrue.AutoSize = True
        Me.rbTrue.Location = New System.Drawing.Point(0, 0)
        Me.rbTrue.Name = "rbTrue"
        Me.rbTrue.TabIndex = 0
        Me.rbTrue.Text = "True Colors"
        '
        'rbWB
        '
        Me.rbWB.AccessibleDescription = "white_black"
        Me.rbWB.AutoSize = True
        Me.rbWB.Location = New System.Drawing.Point(130, 0)
        Me.rbWB.Name = "rbWB"
        Me.rbWB.TabIndex = 1
        Me.rbWB.Text = "White && Black"
        '
        'bOK
        '
        Me.bOK.AccessibleDescription = "ok"
        Me.bOK.Location = New System.Drawing.Point(299, 207)
        Me.bOK.Name = "bOK"
        Me.bOK.Size = New System.Drawing.Size(75, 27)
        Me.bOK.TabIndex = 1
        Me.bOK.Text = "OK"
        Me.bOK.UseVisualStyleBackColor = True
        '
        'bCancel
        '
        Me.bCancel.AccessibleDescription = "cancel"
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(380, 207)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(75, 27)
        Me.bCancel.TabIndex = 2
        Me.bCancel.Text = "Cancel"
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'Options
        '
        Me.AcceptButton = Me.bOK
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(464, 243)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.bOK)
        Me.Controls.Add(Me.bCancel)
        Me.Name = "Options"
        CType(Me.nudRes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDegree, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tc.ResumeLayout(False)
        Me.tc.PerformLayout()
        Me.tpGeneral.ResumeLayout(False)
        Me.tpGeneral.PerformLayout()
        Me.tpImage.ResumeLayout(False)
        Me.tpImage.PerformLayout()
        Me.pDegree.ResumeLayout(False)
        Me.pDegree.PerformLayout()
        Me.pDirection.ResumeLayout(False)
        Me.pDirection.PerformLayout()
        Me.pColors.ResumeLayout(False)
        Me.pColors.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents tpGeneral As System.Windows.Forms.TabPage
    Friend WithEvents tpImage As System.Windows.Forms.TabPage
    Friend WithEvents lSound As System.Windows.Forms.Label
    Friend WithEvents tbSound As System.Windows.Forms.TextBox
    Friend WithEvents bSound As System.Windows.Forms.Button
    Friend WithEvents lRes As System.Windows.Forms.Label
    Friend WithEvents nudRes As System.Windows.Forms.NumericUpDown
    Friend WithEvents lPixel As System.Windows.Forms.Label
    Friend WithEvents llHF As System.Windows.Forms.LinkLabel
    Friend WithEvents lRotate As System.Windows.Forms.Label
    Friend WithEvents pDegree As System.Windows.Forms.Panel
    Friend WithEvents rb0 As System.Windows.Forms.RadioButton
    Friend WithEvents rb90 As System.Windows.Forms.RadioButton
    Friend WithEvents rb180 As System.Windows.Forms.RadioButton
    Friend WithEvents rb270 As System.Windows.Forms.RadioButton
    Friend WithEvents rbFree As System.Windows.Forms.RadioButton
    Friend WithEvents nudDegree As System.Windows.Forms.NumericUpDown
    Friend WithEvents pDirection As System.Windows.Forms.Panel
    Friend WithEvents rbLeft As System.Windows.Forms.RadioButton
    Friend WithEvents rbRight As System.Windows.Forms.RadioButton
    Friend WithEvents lColors As System.Windows.Forms.Label
    Friend WithEvents pColors As System.Windows.Forms.Panel
    Friend WithEvents rbTrue As System.Windows.Forms.RadioButton
    Friend WithEvents rbWB As System.Windows.Forms.RadioButton
    Friend WithEvents bOK As System.Windows.Forms.Button
    Friend WithEvents bCancel As System.Windows.Forms.Button
End Class
