''' <summary>
''' Checks that a key is refused and the program stays a trial, and that the version check compares
''' the number in the file named by u_latest with the running one. Seen is cleared first so that its
''' indexes count only this test's windows.
''' </summary>
Public Class LicenseTests

    <Fact>
    Public Sub AKeyIsRefusedAndTheCopyStaysATrial()
        Run(Sub()
                Seen.Clear()
                AnswerInput("ABCD-1234")
                ' Seen(1), checked below, is this error box, answered OK between the two input
                ' boxes.
                Answer(DialogResult.OK)
                AnswerInput("")
                MainWindow.GetType().GetMethod("cmsLicense_ItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MainWindow, {MainWindow.cmsLicense, New ToolStripItemClickedEventArgs(MainWindow.tsmiLInput)})
                AssertAllAnswered()
                Assert.Equal(GetWord("error_key"), Seen(1))
                Assert.Equal("", licenseType)
                Assert.Equal("", My.Settings.key)
                Assert.Contains(GetWord("trial_version"), MainWindow.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub CheckLatestVersionSaysWhichIsNewer()
        Dim source As String = Path.Combine(Work, "latest.txt")
        Run(Sub()
                My.Settings.u_latest = source
                File.WriteAllText(source, "19.2.000")
                Seen.Clear()
                Answer(DialogResult.Yes)
                CheckLatestVer(False)
                File.WriteAllText(source, "19.1.078")
                Answer(DialogResult.OK)
                CheckLatestVer(False)
                ' With True no window is expected, since Seen must still hold two.
                CheckLatestVer(True)
                AssertAllAnswered()
                Assert.StartsWith(GetWord("new_ver") & "19.2.0", Seen(0))
                Assert.Equal(GetWord("latest_ver"), Seen(1))
                Assert.Equal(2, Seen.Count)
            End Sub)
        ' Called outside Run, as Opened sleeps while it polls the opener's log.
        Assert.True(Opened(My.Settings.u_updates))
    End Sub

End Class
