''' <summary>
''' Drives the help and licence context menus, the F1 key and the About item of MainWindow by
''' calling its private event handlers through reflection, then checks which pages were opened and
''' what the About form shows. ClickItem picks the handler name by comparing the menu with cmsHelp,
''' so any other menu goes to the licence handler. Window work happens inside Run, while the Opened
''' checks for the menu and F1 tests come after Run returns. The language is switched to "de" for
''' two clicks and then set back to "en", so the tests that follow see English again.
''' </summary>
Public Class MenuTests

    Private Sub ClickItem(ByVal menu As ContextMenuStrip, ByVal item As ToolStripItem)
        ' Only cmsHelp maps to the help handler; every other menu passed in, cmsLicense or not,
        ' resolves to cmsLicense_ItemClicked.
        Dim handler As String = If(menu Is MainWindow.cmsHelp, "cmsHelp_ItemClicked", "cmsLicense_ItemClicked")
        ' GetMethod is asked only for non-public instance methods, so renaming either handler
        ' makes it return Nothing and the Invoke call then throws.
        MainWindow.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MainWindow, {menu, New ToolStripItemClickedEventArgs(item)})
    End Sub

    <Fact>
    Public Sub HelpAndLicenceItemsOpenTheirPagesForTheLanguage()
        ' Declared outside Run so the item-to-setting pairs filled on the window's side are still
        ' there for the assertions after Run.
        Dim pages As New Dictionary(Of ToolStripItem, String)
        Run(Sub()
                With MainWindow
                    pages.Add(.tsmiCLI, My.Settings.u_cli)
                    pages.Add(.tsmiHHelp, My.Settings.u_help)
                    pages.Add(.tsmiHVT, My.Settings.u_ytb)
                    pages.Add(.tsmiNew, My.Settings.u_updates)
                    pages.Add(.tsmiSupport, My.Settings.u_support)
                    pages.Add(.tsmiHHome, My.Settings.u_home)
                    pages.Add(.tsmiHPH, My.Settings.u_solution)
                    pages.Add(.tsmiHTSSI, My.Settings.u_company)
                    pages.Add(.tsmiHTrans, My.Settings.u_translate)
                    pages.Add(.tsmiHRecommend, My.Settings.u_recommend)
                    pages.Add(.tsmiHFB, My.Settings.u_facebook)
                    pages.Add(.tsmiHTwitter, My.Settings.u_twitter)
                    pages.Add(.tsmiLBuy, My.Settings.u_order_clean)
                    pages.Add(.tsmiLRetrieve, My.Settings.u_key)
                    For Each page In pages
                        ' Each item is routed by its Owner: items owned by cmsHelp go to the help
                        ' handler, and all others go to the licence handler.
                        ClickItem(If(page.Key.Owner Is .cmsHelp, .cmsHelp, .cmsLicense), page.Key)
                    Next
                    ' Only the help item and the buy item are clicked again under "de", and the
                    ' test expects the _de variants of exactly those two settings to be opened.
                    My.Settings.lang = "de"
                    ClickItem(.cmsHelp, .tsmiHHelp)
                    ClickItem(.cmsLicense, .tsmiLBuy)
                    My.Settings.lang = "en"
                End With
            End Sub)
        For Each page In pages
            ' The setting value is passed as the failure message, so a page that was not opened is
            ' named in the output.
            Assert.True(Opened(page.Value), page.Value)
        Next
        Assert.True(Opened(My.Settings.u_help_de))
        Assert.True(Opened(My.Settings.u_order_clean_de))
    End Sub

    <Fact>
    Public Sub F1OpensTheHelpPage()
        Run(Sub()
                My.Settings.lang = "en"
                ' lang is set to "en" first so F1 should lead to u_help itself; Me_KeyUp gets the
                ' window as sender and a bare F1 key with no modifiers.
                MainWindow.GetType().GetMethod("Me_KeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MainWindow, {MainWindow, New KeyEventArgs(Keys.F1)})
            End Sub)
        Assert.True(Opened(My.Settings.u_help))
    End Sub

    <Fact>
    Public Sub AboutShowsVersionCopyrightAndTheTrial()
        Run(Sub()
                Answer(Sub(f)
                           Assert.Equal(GetWord("version") & "19.1 (" & GetWord("build") & "078)", Find(Of Label)(f, "lVer").Text)
                           Assert.Contains(copyright & " Contoso Ltd. " & GetWord("rights"), Find(Of Label)(f, "lCopyright").Text)
                           Assert.Equal(GetWord("trial_version"), Find(Of Label)(f, "lLicenseType").Text)
                           Assert.Equal(Color.FromArgb(243, 82, 37), Find(Of Label)(f, "lLicenseType").ForeColor)
                           ' The form is closed inside the callback once its labels have been
                           ' checked.
                           f.Close()
                       End Sub)
                ClickItem(MainWindow.cmsHelp, MainWindow.tsmiHAbout)
                AssertAllAnswered()
            End Sub)
    End Sub

End Class
