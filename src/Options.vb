''' <summary>
''' Tab 0: the sound played when a batch ends. Tab 1: the image settings that PTJ conversions use
''' (resolution, rotation, direction, colours) and the link to HeaderFooter. OK saves them.
''' </summary>
Public Class Options

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Not startPath Like "*Debug" Then On Error Resume Next
        LoadLangText()
        ' Mono's TabControl, set while the dialog was hidden, moves only its header, so only the
        ' page of the selected tab is shown here.
        For Each tp As TabPage In tc.TabPages
            If tp Is tc.SelectedTab Then tp.Show() Else tp.Hide()
        Next
        tbSound.Text = My.Settings.play_sound
        ' Values below 2 are unset and show 110; other angles than the four are free angles.
        If My.Settings.resolution < 2 Then nudRes.Value = 110 Else nudRes.Value = My.Settings.resolution
        Select Case My.Settings.rotate
            Case 0 : rb0.Checked = True
            Case 90 : rb90.Checked = True
            Case 180 : rb180.Checked = True
            Case 270 : rb270.Checked = True
            Case Else
                rbFree.Checked = True
                nudDegree.Value = My.Settings.rotate
        End Select
        ' An empty direction is left and an empty colour is true colour, as PTJ loaded them.
        rbRight.Checked = My.Settings.direction = "R"
        rbLeft.Checked = Not rbRight.Checked
        rbWB.Checked = My.Settings.color = "W"
        rbTrue.Checked = Not rbWB.Checked
    End Sub

    Public Sub LoadLangText()
        If Not startPath Like "*Debug" Then On Error Resume Next
        Me.Text = GetWord("options")
        SetLangTexts(Me)
    End Sub

    Private Sub bOK_Click(sender As Object, e As EventArgs) Handles bOK.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        My.Settings.play_sound = tbSound.Text
        My.Settings.resolution = CInt(nudRes.Value)
        Select Case True
            Case rb0.Checked : My.Settings.rotate = 0
            Case rb90.Checked : My.Settings.rotate = 90
            Case rb180.Checked : My.Settings.rotate = 180
            Case rb270.Checked : My.Settings.rotate = 270
            Case Else : My.Settings.rotate = CInt(nudDegree.Value)
        End Select
        My.Settings.direction = If(rbRight.Checked, "R", "L")
        My.Settings.color = If(rbWB.Checked, "W", "T")
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub bSound_Click(sender As Object, e As EventArgs) Handles bSound.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim ofd As New OpenFileDialog
        ofd.Filter = "*.wav|*.wav"
        If ofd.ShowDialog(Me) = DialogResult.OK Then tbSound.Text = ofd.FileName
    End Sub

    Private Sub rbFree_CheckedChanged(sender As Object, e As EventArgs) Handles rbFree.CheckedChanged
        If Not startPath Like "*Debug" Then On Error Resume Next
        nudDegree.Enabled = rbFree.Checked
    End Sub

    Private Sub llHF_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llHF.LinkClicked
        If Not startPath Like "*Debug" Then On Error Resume Next
        HeaderFooter.ShowDialog(Me)
    End Sub

End Class
