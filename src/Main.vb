' Declares part of a Windows Forms window: radio buttons, timers and menu items wired through
' WithEvents, plus private flags and a counter, with a constructor that builds the controls and a
' Dispose override that releases them.
Imports System.Drawing.Drawing2D
Imports TSSFL.UIControl
Imports EasyConverterLib
Imports System.Threading

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents rbGIF As System.Windows.Forms.RadioButton
    Friend WithEvents rbPNG As System.Windows.Forms.RadioButton
    Friend WithEvents rbJPG As System.Windows.Forms.RadioButton
    Friend WithEvents tDS As System.Windows.Forms.Timer
    Friend WithEvents tsmiVFS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tLK As System.Windows.Forms.Timer
    Friend WithEvents tCU As System.Windows.Forms.Timer
    Friend WithEvents tsmiVCU As System.Windows.Forms.ToolStripMenuItem

    'Declaration
    Private _removing As Boolean
    Private _chgColWid As Boolean
    Private _sorting As Boolean
    Private _count As Integer = 0
    Private _oneSuccess As Boolean
    Private _convertAgain As MsgBoxResult

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit Dispose call, not from finalization,
            ' and is skipped when it is Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running this in Finally means the base form is still disposed even if releasing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
