''' <summary>
''' Edits the header and the footer that PTJ conversions stamp on the images: use, text, font,
''' position (L/C/R), colour and transparency. OK saves them to My.Settings (header_*, footer_*).
''' </summary>
Public Class HeaderFooter

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Not startPath Like "*Debug" Then On Error Resume Next
        LoadLangText()
        LoadPart("header", gbHeader)
        LoadPart("footer", gbFooter)
    End Sub

    Public Sub LoadLangText()
        If Not startPath Like "*Debug" Then On Error Resume Next
        Me.Text = GetWord("head_foot")
        SetLangTexts(Me)
    End Sub

    ''' <summary>The control of the group box by name (late bound, as the parts share one layout).</summary>
    Private Function Part(ByVal gb As GroupBox, ByVal name As String) As Object
        Return gb.Controls(name)
    End Function

    ''' <summary>Shows the settings "use_k" and "k_*" (k = header or footer) in the group box.</summary>
    Private Sub LoadPart(ByVal k As String, ByVal gb As GroupBox)
        Dim p As String = StrConv(k, VbStrConv.ProperCase)
        Dim s As My.MySettings = My.Settings
        Part(gb, "cb" & p).Checked = s("use_" & k)
        Part(gb, "tb" & p).Text = s(k & "_text")
        SetFont(Part(gb, "b" & p & "Font"), New Font(CStr(s(k & "_fn")), CSng(s(k & "_fs")),
            CType(If(s(k & "_bold"), FontStyle.Bold, 0) Or If(s(k & "_italic"), FontStyle.Italic, 0) Or If(s(k & "_under"), FontStyle.Underline, 0), FontStyle)))
        Part(gb, "rb" & p & s(k & "_pos")).Checked = True
        Part(gb, "b" & p & "Color").BackColor = Color.FromArgb(s(k & "_color"))
        Part(gb, "nud" & p & "Trans").Value = s(k & "_trans")
    End Sub

    Private Sub SavePart(ByVal k As String, ByVal gb As GroupBox)
        Dim p As String = StrConv(k, VbStrConv.ProperCase)
        Dim s As My.MySettings = My.Settings
        Dim f As Font = Part(gb, "b" & p & "Font").Tag
        s("use_" & k) = Part(gb, "cb" & p).Checked
        s(k & "_text") = Part(gb, "tb" & p).Text
        s(k & "_fn") = f.Name
        s(k & "_fs") = CInt(f.SizeInPoints)
        s(k & "_bold") = f.Bold
        s(k & "_italic") = f.Italic
        s(k & "_under") = f.Underline
        s(k & "_pos") = If(Part(gb, "rb" & p & "L").Checked, "L", If(Part(gb, "rb" & p & "R").Checked, "R", "C"))
        s(k & "_color") = Part(gb, "b" & p & "Color").BackColor.ToArgb
        s(k & "_trans") = CInt(Part(gb, "nud" & p & "Trans").Value)
    End Sub

    ''' <summary>The font button keeps the font in its Tag and shows its name and size.</summary>
    Private Sub SetFont(ByVal b As Button, ByVal f As Font)
        b.Tag = f
        b.Text = f.Name & ", " & f.SizeInPoints.ToString & If(f.Bold, ", B", "") & If(f.Italic, ", I", "") & If(f.Underline, ", U", "")
    End Sub

    Private Sub bFont_Click(sender As Object, e As EventArgs) Handles bHeaderFont.Click, bFooterFont.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim fd As New FontDialog
        fd.Font = CType(sender, Button).Tag
        If fd.ShowDialog(Me) = DialogResult.OK Then SetFont(sender, fd.Font)
    End Sub

    Private Sub bColor_Click(sender As Object, e As EventArgs) Handles bHeaderColor.Click, bFooterColor.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim cd As New ColorDialog
        cd.Color = CType(sender, Button).BackColor
        If cd.ShowDialog(Me) = DialogResult.OK Then CType(sender, Button).BackColor = cd.Color
    End Sub

    Private Sub bOK_Click(sender As Object, e As EventArgs) Handles bOK.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        SavePart("header", gbHeader)
        SavePart("footer", gbFooter)
        My.Settings.Save()
        Me.Close()
    End Sub

End Class
