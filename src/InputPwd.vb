''' <summary>
''' Asks the password of the locked row selected in the list of the window that opened it, and
''' unlocks that row when GetPages opens the file with it.
''' </summary>
Public Class InputPwd

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Not startPath Like "*Debug" Then On Error Resume Next
        LoadLangText()
        tbPwd.Text = String.Empty
        tbPwd.Select()
    End Sub

    Public Sub LoadLangText()
        If Not startPath Like "*Debug" Then On Error Resume Next
        Me.Text = GetWord("need_pass")
        SetLangTexts(Me)
    End Sub

    Private Sub bOK_Click(sender As Object, e As EventArgs) Handles bOK.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Main's list is the one of its checked tab; PTD and PTJ hold a single list named tlv.
        Dim tlv As ListView = If(TypeOf Owner Is Main, CType(Owner, Main).GetCurrentList(), Owner.Controls("tlv"))
        Dim lvi As ListViewItem = tlv.SelectedItems(0)
        Dim pages As Integer = GetPages(lvi.ToolTipText, tbPwd.Text)
        ' An empty or wrong password leaves the file locked (-1 pages).
        If pages < 0 Then
            MsgBox(GetWord("wrong_pwd"), MsgBoxStyle.Exclamation, "PDF to X")
            tbPwd.SelectAll()
            tbPwd.Select()
            Exit Sub
        End If

        lvi.Tag = tbPwd.Text
        lvi.ImageIndex = 1
        lvi.SubItems(2).Text = Format(pages, "#,0")
        lvi.SubItems(2).ForeColor = tlv.ForeColor
        lvi.SubItems(2).Tag = "all"
        lvi.SubItems(3).Text = GetWord("all")
        lvi.SubItems(3).Tag = "ready"
        lvi.SubItems(4).Text = GetWord("ready")
        lvi.SubItems(4).ForeColor = tlv.ForeColor
        Me.Close()
        ' Selecting the row again shows its range box and buttons as for any unlocked row.
        lvi.Selected = False
        lvi.Selected = True
    End Sub

End Class
