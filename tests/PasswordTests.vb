''' <summary>
''' Checks how a password-protected PDF is handled when it is added to the PTD list. What to type
''' into tbPwd and which button to press are set up with Type before AddFiles is called, and
''' afterwards the row's columns, Tag and image index are inspected. Locked builds a two-page PDF
''' encrypted with "secret", and Fresh resets the tab to RTF output beside the source.
''' </summary>
Public Class PasswordTests

    Private Function Locked(ByVal name As String) As String
        ' The password is always "secret", which the first test types and then expects to find in
        ' the row's Tag.
        Return Encrypt(MakePdf(name, "Secret page", "Second page"), "secret")
    End Function

    Private Sub Fresh()
        MainWindow.rbPTD.Checked = True
        MainWindow.bEmpty.PerformClick()
        MainWindow.rbRTF.Checked = True
        MainWindow.rbSame.Checked = True
    End Sub

    ''' <summary>
    ''' button is the control name on the prompt form, such as bOK or bCancel.
    ''' </summary>
    Private Sub Type(ByVal password As String, ByVal button As String)
        Answer(Sub(f)
                   Find(Of TextBox)(f, "tbPwd").Text = password
                   Click(Find(Of Button)(f, button))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheRightPasswordUnlocksTheRowAndConvertsIt()
        Dim pdf As String = Locked("pwd/p.pdf")
        Run(Sub()
                Fresh()
                Type("secret", "bOK")
                MainWindow.AddFiles("PTDJ", {pdf})
                AssertAllAnswered()
                Dim row As ListViewItem = MainWindow.tlvPTD.Items(0)
                ' Column 2 holds the page count (two, from Locked), column 3 the range, column 4
                ' the status, and Tag keeps the accepted password.
                Assert.Equal({"2", GetWord("all"), GetWord("ready"), "secret"}, {row.SubItems(2).Text, row.SubItems(3).Text, row.SubItems(4).Text, row.Tag})
                ' Image index 1 marks the unlocked row, against 0 for the row left locked in the
                ' next test.
                Assert.Equal(1, row.ImageIndex)
                Assert.True(MainWindow.cb.Visible)
                Answer(DialogResult.No)
                Answer(DialogResult.No)
                MainWindow.bDo.PerformClick()
                AssertAllAnswered()
            End Sub)
        ' The expected output name gets "-locked" appended to the source name before .rtf.
        Assert.Contains("Secret page", File.ReadAllText(Path.Combine(Work, "pwd", "p-locked.rtf")))
    End Sub

    <Fact>
    Public Sub AWrongOrEmptyPasswordIsRefusedAndCancelKeepsTheRowLocked()
        Dim pdf As String = Locked("pwd2/q.pdf")
        Run(Sub()
                Fresh()
                Seen.Clear()
                ' Three prompts are set up in order: a wrong password and then an empty one, each
                ' followed by an OK for the message that comes after it, and finally Cancel.
                Type("wrong", "bOK")
                Answer(DialogResult.OK)
                Type("", "bOK")
                Answer(DialogResult.OK)
                Type("", "bCancel")
                MainWindow.AddFiles("PTDJ", {pdf})
                AssertAllAnswered()
                ' The wrong and the empty password both lead to the wrong_pwd text, which gives
                ' the count of 2.
                Assert.Equal(2, Seen.Where(Function(t) t = GetWord("wrong_pwd")).Count)
                Dim row As ListViewItem = MainWindow.tlvPTD.Items(0)
                ' After Cancel the row stays in the list, with need_pass in both the pages column
                ' and the status column.
                Assert.Equal({GetWord("need_pass"), GetWord("need_pass")}, {row.SubItems(2).Text, row.SubItems(4).Text})
                Assert.Equal(0, row.ImageIndex)
            End Sub)
    End Sub

End Class
