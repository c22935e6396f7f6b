Imports System.Xml

''' <summary>
''' Checks the language files and switching the program's language. Words loads
''' langs/&lt;code&gt;.xml beside the test binary; each child element of its root is one key, named
''' by the element and worded by its text. One test fills both lists and picks Deutsch through the
''' menu's private handler. It then compares the labels, the About title and a row's status with the
''' German words, and goes back to English. The other test compares every file's keys with English.
''' </summary>
Public Class LanguageTests

    Private Shared Function Words(ByVal code As String) As XmlElement
        Dim xml As New XmlDocument
        xml.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "langs", code & ".xml"))
        Return xml.DocumentElement
    End Function

    ''' <summary>Clicks the language menu's entry as a user does, through its ItemClicked handler.</summary>
    Private Sub Pick(ByVal entry As String)
        ' Single fails when no entry, or more than one, bears that text.
        Dim item As ToolStripItem = MainWindow.cmsLangs.Items.Cast(Of ToolStripItem).Single(Function(i) i.Text = entry)
        MainWindow.GetType().GetMethod("cmsLangs_ItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MainWindow, {MainWindow.cmsLangs, New ToolStripItemClickedEventArgs(item)})
    End Sub

    <Fact>
    Public Sub PickingALanguageTurnsTheWindowAndItsRowsIntoIt()
        ' A single page reading x, written under Work/lang.
        Dim pdf As String = MakePdf("lang/l.pdf", "x")
        Dim de As XmlElement = Words("de")
        Dim openAbout As Action = Sub() MainWindow.GetType().GetMethod("cmsHelp_ItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MainWindow, {MainWindow.cmsHelp, New ToolStripItemClickedEventArgs(MainWindow.tsmiHAbout)})
        Run(Sub()
                MainWindow.rbPTH.Checked = True
                MainWindow.bEmpty.PerformClick()
                MainWindow.rbSame.Checked = True
                MainWindow.AddFiles("PTTH", {pdf})
                My.Settings.files = 0
                ' Two No answers for the two message boxes that bDo is expected to raise;
                ' AssertAllAnswered fails if fewer open.
                Answer(DialogResult.No)
                Answer(DialogResult.No)
                MainWindow.bDo.PerformClick()
                Answer(Sub(f) f.Close())
                openAbout()
                AssertAllAnswered()
                MainWindow.rbPTD.Checked = True
                MainWindow.bEmpty.PerformClick()
                MainWindow.AddFiles("PTDJ", {pdf})
                MainWindow.tlvPTD.Items(0).Selected = True
                Pick("Deutsch")
                ' The output name column of the PTH row must come through the language change
                ' unchanged.
                Assert.Equal("l.html", MainWindow.tlvPTH.Items(0).SubItems(2).Text)
                Assert.Equal(de.Item("all").InnerText, MainWindow.cb.Text)
                Answer(Sub(f)
                           Assert.Equal(de.Item("about").InnerText & "PDF to X", f.Text)
                           f.Close()
                       End Sub)
                openAbout()
                AssertAllAnswered()
                Assert.Equal("de", My.Settings.lang)
                Assert.Equal(de.Item("add").InnerText, MainWindow.bOpen.Text)
                Assert.StartsWith(de.Item("pdf_list").InnerText, MainWindow.tlvPTD.Columns(0).Text)
                ' Column 4 holds the row's status, which is expected to be retranslated in place.
                Assert.Equal(de.Item("ready").InnerText, MainWindow.tlvPTD.Items(0).SubItems(4).Text)
                Assert.Equal(de.Item("purchase").InnerText, MainWindow.tsmiLBuy.Text)
                Assert.Contains(de.Item("trial_version").InnerText, MainWindow.Text)
                ' Items holds ToolStripItem, so the cast is needed to read Checked.
                Assert.True(CType(MainWindow.cmsLangs.Items.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Deutsch"), ToolStripMenuItem).Checked)
                Pick("English")
                Assert.Equal("en", My.Settings.lang)
                Assert.Equal(Words("en").Item("ready").InnerText, MainWindow.tlvPTD.Items(0).SubItems(4).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub EveryLanguageOfTheMenuHasAFileWithExactlyTheKeysOfEnglish()
        ' The keys are taken in document order. Comparing the arrays needs the same keys in the
        ' same order and count, so a file with a key missing, extra or moved fails.
        Dim keys As String() = Words("en").ChildNodes.OfType(Of XmlElement).Select(Function(e) e.Name).ToArray
        For Each code In {"in", "de", "es", "fr", "it", "hu", "nl", "pl", "pt_br", "ro", "sk", "sl", "sv", "tr", "ru", "sc", "tc", "ja", "ko"}
            Assert.Equal(keys, Words(code).ChildNodes.OfType(Of XmlElement).Select(Function(e) e.Name).ToArray)
        Next
    End Sub

End Class
