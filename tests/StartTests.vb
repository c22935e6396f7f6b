Imports System.Xml

Public Class StartTests

    <Fact>
    Public Sub MainStartsWithTheLanguageFileTexts()
        ' The expected texts are read from langs/en.xml next to the test binaries, so the checks
        ' follow that file rather than fixed strings.
        Dim en As New XmlDocument
        en.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "langs", "en.xml"))
        ' Item(k) returns the first child element named k; for a missing key it returns Nothing,
        ' and reading InnerText then throws.
        Dim word = Function(k As String) en.DocumentElement.Item(k).InnerText
        Run(Sub()
                Assert.Equal(word("add"), MainWindow.bOpen.Text)
                Assert.Equal(word("convert_all_btn"), MainWindow.bDo.Text)
                Assert.Equal(word("output_path"), MainWindow.gbPath.Text)
                Assert.Equal(word("wordpad"), MainWindow.rbRTF.Text)
                ' StartsWith is used because column headers can carry more text, such as the
                ' arrows that sorting adds.
                Assert.StartsWith(word("pdf_list"), MainWindow.tlvPTD.Columns(0).Text)
                Assert.Equal(word("purchase"), MainWindow.tsmiLBuy.Text)
                ' Checking rbPTT shows pPTT and hides pPTD; rbPTD is checked again afterwards to
                ' leave the PTD tab selected.
                MainWindow.rbPTT.Checked = True
                Assert.True(MainWindow.pPTT.Visible)
                Assert.False(MainWindow.pPTD.Visible)
                MainWindow.rbPTD.Checked = True
                ' The saved key is checked in the background; tBg then shows the trial in the title.
                Dim wait As Stopwatch = Stopwatch.StartNew
                ' Polls for up to 5 seconds, calling DoEvents so that the title update can run on
                ' this thread.
                Do Until MainWindow.Text.Contains(word("trial_version")) OrElse wait.ElapsedMilliseconds > 5000
                    Application.DoEvents()
                    Threading.Thread.Sleep(50)
                Loop
                Assert.True(verifiedKey)
                ' The exact title is the fixed product text, a dash, and the trial word.
                Assert.Equal("PDF to X - " & word("trial_version"), MainWindow.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheModuleUsedLastIsRestored()
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Run(Sub()
                MainWindow.rbPTH.Checked = True
                ' Me_FormClosed is invoked directly, with a user-closing reason, so the window
                ' stays open; Reload then reads back the stored last_module.
                MainWindow.GetType().GetMethod("Me_FormClosed", flags).Invoke(MainWindow, {MainWindow, New FormClosedEventArgs(CloseReason.UserClosing)})
                My.Settings.Reload()
                Assert.Equal("PTH", My.Settings.last_module)
                MainWindow.rbPTD.Checked = True
                ' rbPTD is checked first, so LoadSettings has to switch back to PTH for the
                ' assertions to pass.
                MainWindow.GetType().GetMethod("LoadSettings", flags).Invoke(MainWindow, Nothing)
                Assert.True(MainWindow.rbPTH.Checked)
                Assert.True(MainWindow.pPTH.Visible)
                MainWindow.rbPTD.Checked = True
            End Sub)
    End Sub

    <Fact>
    Public Sub SettingsKeepTheirDefaultsThroughASave()
        Run(Sub()
                My.Settings.Save()
                My.Settings.Reload()
                ' Each of the four settings is compared with its declared default after a Save and
                ' Reload; CStr turns both sides into strings whatever the setting's type.
                For Each name As String In {"lang", "u_home_clean", "u_help_fr", "header_trans"}
                    Assert.Equal(CStr(My.Settings.Properties(name).DefaultValue), CStr(My.Settings(name)))
                Next
            End Sub)
    End Sub

End Class
