''' <summary>
''' Covers the PTT and PTH tabs, whose files are added through AddFiles("PTTH", ...) and written as
''' .txt or .html next to the source. The tests check the trial cut and footer in text output, how a
''' locked file is marked, dashed names when the output already exists, HTML escaping, a non-ASCII
''' source name, and the trial count kept in My.Settings.files. The HTML tests set that count at
''' their start, and the stop test sets it back to 0.
''' </summary>
Public Class PttPthTests

    ''' <summary>
    ''' Forty short lines on one page, enough for the trial cut to drop the end of the text.
    ''' </summary>
    Private Shared ReadOnly LongText As String = String.Join(ChrW(10), Enumerable.Range(1, 40).Select(Function(i) "Line " & i & " of a long page of text"))

    ''' <summary>Empties the list of the tab, with output beside the sources.</summary>
    Private Sub Fresh(ByVal tab As RadioButton)
        tab.Checked = True
        MainWindow.bEmpty.PerformClick()
        MainWindow.rbSame.Checked = True
    End Sub

    <Fact>
    Public Sub TextKeepsTheTrialPartAndFooterAndMarksALockedFile()
        Dim pdf As String = MakePdf("ptt/long.pdf", LongText)
        Dim locked As String = Encrypt(MakePdf("ptt/secret.pdf", "hidden"), "secret")
        Run(Sub()
                Fresh(MainWindow.rbPTT)
                MainWindow.AddFiles("PTTH", {pdf, locked})
                ' On this tab column 0 holds the full path, not just the file name as on the PTD
                ' tab.
                Assert.Equal(pdf, MainWindow.tlvPTT.Items(0).Text)
                Answer(DialogResult.No)
                Answer(DialogResult.No)
                MainWindow.bDo.PerformClick()
                AssertAllAnswered()
                Assert.Equal("long.txt", MainWindow.tlvPTT.Items(0).SubItems(2).Text)
                ' The locked file gets need_pass and error joined by a slash, in red, and no
                ' secret-locked.txt is written.
                Assert.Equal(GetWord("need_pass") & "/" & GetWord("error"), MainWindow.tlvPTT.Items(1).SubItems(2).Text)
                Assert.Equal(Color.Red, MainWindow.tlvPTT.Items(1).SubItems(2).ForeColor)
            End Sub)
        Dim text As String = File.ReadAllText(Path.Combine(Work, "ptt", "long.txt"))
        Assert.StartsWith("Line 1 of a long page", text)
        Assert.DoesNotContain("Line 40 ", text)
        Assert.Contains(GetWord("footer_ptx"), text)
        ' The buy_page text must be followed by CRLF and then the u_order_clean setting.
        Assert.Contains(GetWord("buy_page") & vbCrLf & My.Settings.u_order_clean, text)
        Assert.False(File.Exists(Path.Combine(Work, "ptt", "secret-locked.txt")))
    End Sub

    <Fact>
    Public Sub AnExistingTextOutputGivesADashedName()
        Dim pdf As String = MakePdf("ptt2/a.pdf", "short")
        File.WriteAllText(Path.Combine(Work, "ptt2", "a.txt"), "kept")
        Run(Sub()
                Fresh(MainWindow.rbPTT)
                MainWindow.AddFiles("PTTH", {pdf})
                Answer(DialogResult.No)
                Answer(DialogResult.No)
                MainWindow.bDo.PerformClick()
                AssertAllAnswered()
                ' The text tab joins the suffix with a bare dash, as in a-0, unlike the " - 0"
                ' names on the PTD tab.
                Assert.Equal("a-0.txt", MainWindow.tlvPTT.Items(0).SubItems(2).Text)
            End Sub)
        Assert.Equal("kept", File.ReadAllText(Path.Combine(Work, "ptt2", "a.txt")))
        Assert.Contains("short", File.ReadAllText(Path.Combine(Work, "ptt2", "a-0.txt")))
    End Sub

    <Fact>
    Public Sub HtmlCountsTheTrialConversionsAndNamesNonAsciiFilesOutput()
        ' The &, < and > characters in the page text must come out as HTML entities.
        Dim pdf As String = MakePdf("pth/page.pdf", "Fish & chips <b>")
        Dim other As String = MakePdf("pth/café.pdf", "Second file")
        Run(Sub()
                ' Starting from 1, the two files raise the count to 3, and the first message is
                ' expected to contain pth_left followed by 5.
                My.Settings.files = 1
                Fresh(MainWindow.rbPTH)
                MainWindow.AddFiles("PTTH", {pdf, other})
                Seen.Clear()
                Answer(DialogResult.No)
                Answer(DialogResult.No)
                MainWindow.bDo.PerformClick()
                AssertAllAnswered()
                Assert.Contains(GetWord("pth_left") & "5", Seen(0))
                Assert.Equal(3, My.Settings.files)
                ' café.pdf has a non-ASCII character in its name, so its output is named
                ' output.html instead.
                Assert.Equal("output.html", MainWindow.tlvPTH.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = other).SubItems(2).Text)
            End Sub)
        Assert.Contains("Fish &amp; chips &lt;b&gt;", File.ReadAllText(Path.Combine(Work, "pth", "page.html")))
        Assert.Contains("Second file", File.ReadAllText(Path.Combine(Work, "pth", "output.html")))
    End Sub

    <Fact>
    Public Sub HtmlStopsATrialAtSix()
        Dim pdf As String = MakePdf("pth2/p.pdf", "x")
        Run(Sub()
                ' With the count at 6, only one answer is set up and only the pth_run_out message
                ' appears, the row stays ready and no html is written; files is put back to 0
                ' afterwards.
                My.Settings.files = 6
                Fresh(MainWindow.rbPTH)
                MainWindow.AddFiles("PTTH", {pdf})
                Seen.Clear()
                Answer(DialogResult.No)
                MainWindow.bDo.PerformClick()
                AssertAllAnswered()
                Assert.Contains(GetWord("pth_run_out"), Seen.Single)
                Assert.Equal(GetWord("ready"), MainWindow.tlvPTH.Items(0).SubItems(2).Text)
                My.Settings.files = 0
            End Sub)
        Assert.False(File.Exists(Path.Combine(Work, "pth2", "p.html")))
    End Sub

End Class
