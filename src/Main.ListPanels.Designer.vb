Partial Class Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmsLangs As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tBg As System.Windows.Forms.Timer
    Friend WithEvents lProgress As System.Windows.Forms.Label

    Friend WithEvents cms As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEmpty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiPDF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiOutput As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents bOpenPDF As System.Windows.Forms.Button
    Friend WithEvents bOpenResult As System.Windows.Forms.Button
    Friend WithEvents cb As System.Windows.Forms.ComboBox

    Friend WithEvents pPTT As System.Windows.Forms.Panel
    Friend WithEvents tlvPTT As TSSFL.UIControl.TListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents bPTTOpenPDF As System.Windows.Forms.Button
    Friend WithEvents bPTTOpenResult As System.Windows.Forms.Button

    Friend WithEvents pPTH As System.Windows.Forms.Panel
    Friend WithEvents bPTHOpenPDF As System.Windows.Forms.Button
    Friend WithEvents bPTHOpenResult As System.Windows.Forms.Button
    Friend WithEvents tlvPTH As TSSFL.UIControl.TListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader

    Friend WithEvents pPTJ As System.Windows.Forms.Panel
    Friend WithEvents bPTJOpenPDF As System.Windows.Forms.Button
    Friend WithEvents bPTJOpenResult As System.Windows.Forms.Button
    Friend WithEvents cbPTJPages As System.Windows.Forms.ComboBox
    Friend WithEvents tlvPTJ As TSSFL.UIControl.TListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents llPTJOther As System.Windows.Forms.LinkLabel
    Friend WithEvents lFormat As System.Windows.Forms.Label
    Friend WithEvents tsmiPDFLoc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiOutLoc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pProgress As System.Windows.Forms.Panel
    Friend WithEvents lProgText As System.Windows.Forms.Label
    Friend WithEvents rbTGA As System.Windows.Forms.RadioButton
    Friend WithEvents rbPCX As System.Windows.Forms.RadioButton
    Friend WithEvents rbTIF As System.Windows.Forms.RadioButton
    Friend WithEvents rbBMP As System.Windows.Forms.RadioButton
End Class
