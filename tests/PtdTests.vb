''' <summary>
''' Exercises the PTD tab end to end. PDFs are built with MakePdf, added through AddFiles("PTDJ",
''' ...), converted by clicking bDo, and then the list rows and the written files are checked. Each
''' test starts from Fresh, and the conversion tests set up two No answers before the click. Rows
''' are read by index: column 2 is the page count, 3 the range, and 4 the status, which is replaced
''' by the output name after a successful run. Further tests cover names on clashes, skipped inputs,
''' sorting and the list buttons, the range rules and a damaged file.
''' </summary>
Public Class PtdTests

    ''' <summary>Empties the PTD list and checks its tab, with output beside the sources as RTF.</summary>
    Private Sub Fresh()
        MainWindow.rbPTD.Checked = True
        MainWindow.bEmpty.PerformClick()
        MainWindow.rbRTF.Checked = True
        MainWindow.rbSame.Checked = True
    End Sub

    <Fact>
    Public Sub ConvertsTheFirstPageOfTheRangeToRtfInATrial()
        Dim pdf As String = MakePdf("ptd/report one.pdf", "Alpha page text", "Bravo page text", "Charlie page text")
        Run(Sub()
                Fresh()
                MainWindow.AddFiles("PTDJ", {pdf})
                Dim row As ListViewItem = MainWindow.tlvPTD.Items(0)
                Assert.Equal({"report one.pdf", "3", "All", "Ready"}, {row.Text, row.SubItems(2).Text, row.SubItems(3).Text, row.SubItems(4).Text})
                ' The range is written straight into the cell. With 2-3 on a trial, only page 2
                ' ("Bravo") is expected in the output, so the trial keeps just the first page of
                ' the range.
                row.SubItems(3).Text = "2-3"
                Answer(DialogResult.No)
                Answer(DialogResult.No)
                MainWindow.bDo.PerformClick()
                AssertAllAnswered()
                ' After a successful conversion, column 4 shows the output file name in blue in
                ' place of the status.
                Assert.Equal("report one.rtf", row.SubItems(4).Text)
                Assert.Equal(Color.Blue, row.SubItems(4).ForeColor)
            End Sub)
        Dim rtf As String = File.ReadAllText(Path.Combine(Work, "ptd", "report one.rtf"))
        Assert.StartsWith("{\rtf1", rtf)
        Assert.Contains("Bravo page text", rtf)
        ' Alpha is page 1, outside the range, while Charlie is page 3, inside it but past its
        ' first page; the absence of Charlie is what shows the trial limit.
        Assert.DoesNotContain("Alpha", rtf)
        Assert.DoesNotContain("Charlie", rtf)
    End Sub

    <Fact>
    Public Sub SecondRunAsksAndWritesANewName()
        Dim pdf As String = MakePdf("ptd2/twice.pdf", "Only page")
        Run(Sub()
                Fresh()
                ' Word output gives a .doc file, as the expected names show.
                MainWindow.rbWord.Checked = True
                MainWindow.AddFiles("PTDJ", {pdf})
                Answer(DialogResult.No)
                Answer(DialogResult.No)
                MainWindow.bDo.PerformClick()
                ' Seen is cleared here so that Seen(0) below is the first message of the second
                ' run.
                Seen.Clear()
                ' Yes answers the already_converted question, and the two usual No answers follow
                ' it.
                Answer(DialogResult.Yes)
                Answer(DialogResult.No)
                Answer(DialogResult.No)
                MainWindow.bDo.PerformClick()
                AssertAllAnswered()
                Assert.Equal(GetWord("already_converted"), Seen(0))
                ' The first twice.doc stays in place, and the second run writes to the name with
                ' the " - 0" suffix.
                Assert.Equal("twice - 0.doc", MainWindow.tlvPTD.Items(0).SubItems(4).Text)
            End Sub)
        Assert.True(File.Exists(Path.Combine(Work, "ptd2", "twice.doc")))
    End Sub

    <Fact>
    Public Sub SameNamesInOneFolderGetNamesThatAreFreeInTheBatchAndOnDisk()
        Dim a As String = MakePdf("ptd7/a/x.pdf", "From folder a")
        Dim b As String = MakePdf("ptd7/b/x.pdf", "From folder b")
        Dim out As String = Path.Combine(Work, "ptd7", "out")
        Directory.CreateDirectory(out)
        ' A file that already holds "kept" takes the " - 0" name on disk, to show that naming
        ' skips a taken name instead of overwriting it.
        File.WriteAllText(Path.Combine(out, "x - 0.rtf"), "kept")
        Run(Sub()
                Fresh()
                MainWindow.rbCustomize.Checked = True
                MainWindow.tbPath.Text = out
                ' Both sources are named x.pdf but go to one custom folder: one gets x.rtf, and
                ' since " - 0" is taken on disk, the other gets x - 1.rtf.
                MainWindow.AddFiles("PTDJ", {a, b})
                Answer(DialogResult.No)
                Answer(DialogResult.No)
                MainWindow.bDo.PerformClick()
                AssertAllAnswered()
                MainWindow.rbSame.Checked = True
            End Sub)
        Assert.Equal("kept", File.ReadAllText(Path.Combine(out, "x - 0.rtf")))
        ' The test does not fix which source got which name, so the two outputs are joined and
        ' both texts are searched.
        Dim texts As String = File.ReadAllText(Path.Combine(out, "x.rtf")) & File.ReadAllText(Path.Combine(out, "x - 1.rtf"))
        Assert.Contains("From folder a", texts)
        Assert.Contains("From folder b", texts)
    End Sub

    <Fact>
    Public Sub AddFilesSkipsWhatIsNotANewPdf()
        Dim pdf As String = MakePdf("ptd3/a.pdf", "a")
        File.WriteAllText(Path.Combine(Work, "ptd3", "note.txt"), "not a pdf")
        Run(Sub()
                Fresh()
                MainWindow.AddFiles("PTDJ", {pdf})
                Seen.Clear()
                Answer(DialogResult.OK)
                ' The call gets a .txt file, a path that does not exist and the PDF that is
                ' already listed. Seen.Single demands exactly one message, the exist_skip one, and
                ' the row count stays at one.
                MainWindow.AddFiles("PTDJ", {Path.Combine(Work, "ptd3", "note.txt"), Path.Combine(Work, "ptd3", "missing.pdf"), pdf})
                AssertAllAnswered()
                Assert.StartsWith(GetWord("exist_skip"), Seen.Single)
                Assert.Equal(1, MainWindow.tlvPTD.Items.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub ListActionsSortRemoveOpenAndEmpty()
        Dim small As String = MakePdf("ptd5/b small.pdf", "x")
        ' The large file gets a long first page and two more pages. The names are chosen so that
        ' their alphabetical order disagrees with the ascending order that column 1 produces.
        Dim large As String = MakePdf("ptd5/a large.pdf", String.Join(ChrW(10), Enumerable.Repeat("many words on many lines", 40)), "more", "and more")
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Run(Sub()
                Fresh()
                MainWindow.AddFiles("PTDJ", {small, large})
                ' The first click on column 1 marks its header with ▼ and puts the large file
                ' first, and the second click switches to ▲ with the small file first.
                MainWindow.GetType().GetMethod("tlv_ColumnClick", flags).Invoke(MainWindow, {MainWindow.tlvPTD, New ColumnClickEventArgs(1)})
                Assert.EndsWith(" ▼", MainWindow.tlvPTD.Columns(1).Text)
                Assert.Equal("a large.pdf", MainWindow.tlvPTD.Items(0).Text)
                MainWindow.GetType().GetMethod("tlv_ColumnClick", flags).Invoke(MainWindow, {MainWindow.tlvPTD, New ColumnClickEventArgs(1)})
                Assert.EndsWith(" ▲", MainWindow.tlvPTD.Columns(1).Text)
                Assert.Equal("b small.pdf", MainWindow.tlvPTD.Items(0).Text)
                ' The selection is cleared first so that bOpenPDF and bRemove act only on the
                ' first row, the small file.
                MainWindow.tlvPTD.SelectedItems.Clear()
                MainWindow.tlvPTD.Items(0).Selected = True
                MainWindow.bOpenPDF.PerformClick()
                MainWindow.bRemove.PerformClick()
                Assert.Equal({"a large.pdf"}, MainWindow.tlvPTD.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                MainWindow.bEmpty.PerformClick()
                Assert.Empty(MainWindow.tlvPTD.Items)
            End Sub)
        Assert.True(Opened(small))
    End Sub

    <Fact>
    Public Sub CheckPagesRangeRules()
        Run(Sub()
                ' Accepted ranges are All, a single page, or from-to with spaces around the parts,
                ' all within 1 to the page count. A reversed range, zero, a page past the count,
                ' three parts or non-numbers are refused.
                Assert.True(CheckPagesRange("All", 3))
                Assert.True(CheckPagesRange("2", 3))
                Assert.True(CheckPagesRange(" 1 - 3 ", 3))
                Assert.False(CheckPagesRange("3-2", 3))
                Assert.False(CheckPagesRange("0", 3))
                Assert.False(CheckPagesRange("2-4", 3))
                Assert.False(CheckPagesRange("1-2-3", 3))
                Assert.False(CheckPagesRange("abc", 3))
            End Sub)
    End Sub

    <Fact>
    Public Sub AnInvalidRangeSaysSoAndSetsAllBack()
        Dim pdf As String = MakePdf("ptd4/r.pdf", "1", "2")
        Run(Sub()
                Fresh()
                MainWindow.AddFiles("PTDJ", {pdf})
                Seen.Clear()
                Answer(DialogResult.OK)
                ' 9-1 is both reversed and past the two pages. cbPages_LostFocus is invoked
                ' directly, with cb as sender, to run the range check.
                MainWindow.cb.Text = "9-1"
                MainWindow.GetType().GetMethod("cbPages_LostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MainWindow, {MainWindow.cb, EventArgs.Empty})
                AssertAllAnswered()
                Assert.StartsWith(GetWord("invalid_range"), Seen.Single)
                ' The refused range is replaced by the all text in column 3.
                Assert.Equal(GetWord("all"), MainWindow.tlvPTD.Items(0).SubItems(3).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ADamagedPdfGetsAWholeRowAndEndsInError()
        Dim good As String = MakePdf("ptd6/good.pdf", "Good text")
        Dim broken As String = Path.Combine(Work, "ptd6", "broken.pdf")
        ' Plain text under a .pdf name; AddFiles still gives it a whole row with range all and
        ' status ready.
        File.WriteAllText(broken, "not a pdf")
        Run(Sub()
                Fresh()
                MainWindow.AddFiles("PTDJ", {good, broken})
                Dim row As ListViewItem = MainWindow.tlvPTD.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "broken.pdf")
                Assert.Equal({GetWord("all"), GetWord("ready")}, {row.SubItems(3).Text, row.SubItems(4).Text})
                Answer(DialogResult.No)
                Answer(DialogResult.No)
                MainWindow.bDo.PerformClick()
                AssertAllAnswered()
                ' The broken row ends with the error text, while the good file in the same batch
                ' is still converted.
                Assert.Equal(GetWord("error"), row.SubItems(4).Text)
                Assert.Equal("good.rtf", MainWindow.tlvPTD.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "good.pdf").SubItems(4).Text)
            End Sub)
    End Sub

End Class
