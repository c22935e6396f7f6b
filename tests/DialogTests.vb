''' <summary>
''' Checks that the options dialog and the header/footer dialog write what their controls are set to
''' into My.Settings. Each test runs on the UI thread through Run and uses Answer to queue what to
''' do to the next modal window before the call that opens it. It then calls AssertAllAnswered,
''' which fails on an answer that threw or was never used. Last, it resets settings that would carry
''' into later tests.
''' </summary>
Public Class DialogTests

    <Fact>
    Public Sub OptionsSavesWhatItsControlsAreSetTo()
        Dim sound As String = Path.Combine(Work, "done.wav")
        ' The answer is queued first because the opening call blocks in ShowDialog. Gui's timer
        ' then finds the modal window and runs the answer, and Click holds back the OK press until
        ' that answer has returned.
        Run(Sub()
                Answer(Sub(f)
                           ' Opened from the JPG link with rbPTJ checked, the dialog is expected
                           ' on its second tab, index 1.
                           Assert.Equal(1, Find(Of TabControl)(f, "tc").SelectedIndex)
                           Find(Of TextBox)(f, "tbSound").Text = sound
                           Find(Of NumericUpDown)(f, "nudRes").Value = 300
                           Find(Of RadioButton)(f, "rbFree").Checked = True
                           Find(Of NumericUpDown)(f, "nudDegree").Value = 45
                           Find(Of RadioButton)(f, "rbRight").Checked = True
                           Find(Of RadioButton)(f, "rbWB").Checked = True
                           Click(Find(Of Button)(f, "bOK"))
                       End Sub)
                MainWindow.rbPTJ.Checked = True
                ' Buttons_Click is private, so reflection calls it with the link label as sender,
                ' as a click on the link would.
                MainWindow.GetType().GetMethod("Buttons_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MainWindow, {MainWindow.llPTJOther, EventArgs.Empty})
                AssertAllAnswered()
                ' Numbers are compared as text; R and W are what rbRight and rbWB are expected to
                ' save.
                Assert.Equal({sound, "300", "45", "R", "W"}, {My.Settings.play_sound, My.Settings.resolution.ToString, My.Settings.rotate.ToString, My.Settings.direction, My.Settings.color})
                ' Opened again from the options button: its first tab, showing the saved values.
                Answer(Sub(f)
                           Assert.Equal(0, Find(Of TabControl)(f, "tc").SelectedIndex)
                           Assert.False(Find(Of TabPage)(f, "tpImage").Visible)
                           Assert.Equal(300D, Find(Of NumericUpDown)(f, "nudRes").Value)
                           Assert.True(Find(Of RadioButton)(f, "rbFree").Checked)
                           Click(Find(Of Button)(f, "bCancel"))
                       End Sub)
                MainWindow.bOpt.PerformClick()
                AssertAllAnswered()
                ' Cleared so that the sound file in the temp folder does not follow into later
                ' tests.
                My.Settings.play_sound = ""
            End Sub)
    End Sub

    <Fact>
    Public Sub HeaderFooterSavesBothParts()
        Dim font As New Font("Arial", 16, FontStyle.Bold Or FontStyle.Underline)
        Run(Sub()
                Answer(Sub(f)
                           Find(Of CheckBox)(f, "cbHeader").Checked = True
                           Find(Of TextBox)(f, "tbHeader").Text = "Top words"
                           Find(Of RadioButton)(f, "rbHeaderR").Checked = True
                           Find(Of Button)(f, "bHeaderColor").BackColor = Color.Green
                           Find(Of CheckBox)(f, "cbFooter").Checked = True
                           ' The font goes into the button's Tag, where the dialog is expected to
                           ' find the chosen font, so no font picker opens.
                           Find(Of Button)(f, "bFooterFont").Tag = font
                           Find(Of RadioButton)(f, "rbFooterL").Checked = True
                           Find(Of NumericUpDown)(f, "nudFooterTrans").Value = 40
                           Click(Find(Of Button)(f, "bOK"))
                       End Sub)
                My.Forms.HeaderFooter.ShowDialog(MainWindow)
                AssertAllAnswered()
                With My.Settings
                    Assert.True(.use_header AndAlso .use_footer)
                    Assert.Equal({"Top words", "R", "L", font.Name}, { .header_text, .header_pos, .footer_pos, .footer_fn})
                    Assert.Equal(Color.Green.ToArgb, .header_color)
                    ' 16 comes from the font's size and 40 from nudFooterTrans.
                    Assert.Equal({16, 40}, { .footer_fs, .footer_trans})
                    Assert.True(.footer_bold AndAlso .footer_under AndAlso Not .footer_italic AndAlso Not .header_bold)
                End With
                My.Settings.use_header = False
                My.Settings.use_footer = False
            End Sub)
    End Sub

End Class
