' Handles the main form's context-menu clicks and the input file lists. Help and license menu
' items mostly open web pages chosen by the current UI language. The license item checks a typed
' key and saves it. The language menu switches the interface text by reloading a language XML
' file. The four input lists share drop, double-click and context-menu handlers that route by
' control name. Every handler hides its menu first and uses the same error trap, which is armed
' only when startPath does not end in "Debug", so debug runs see exceptions raised.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Runtime.InteropServices
Imports ZALVINIA
Imports TSSFL.Utility
Imports TSSFL.UIControl
Imports TSSFL.UIControl.MessageUtility

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Main Form"
#Region "Menus"
#Region "Help"

    ''' <summary>
    ''' Dispatches on the clicked item's Name. Most items pick a localized setting for de, fr, sc or
    ''' tc and fall back to the default setting for any other language code; for example, lang "ru"
    ''' on tsmiHHelp opens u_help.
    ''' </summary>
    Private Sub cmsHelp_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles cmsHelp.ItemClicked
        ' Like and = share precedence and run left to right, so this reads (startPath Like
        ' "*Debug") = False; outside debug runs any error jumps to eh and the click is silently
        ' dropped.
        If startPath Like "*Debug" = False Then On Error GoTo eh
        ' Hides the menu before the work starts, so it is not left open behind a browser window or
        ' dialog.
        cmsHelp.Visible = False

        Select Case e.ClickedItem.Name
            Case "tsmiCLI"
                Select Case My.Settings.lang
                    Case "de"
                        OpenRes(My.Settings.u_cli_de)
                    Case "sc"
                        OpenRes(My.Settings.u_cli_sc)
                    Case "tc"
                        OpenRes(My.Settings.u_cli_tc)
                    Case "fr"
                        OpenRes(My.Settings.u_cli_fr)
                    Case Else
                        OpenRes(My.Settings.u_cli)
                End Select

            Case "tsmiHHelp"
                Select Case My.Settings.lang
                    Case "de"
                        OpenRes(My.Settings.u_help_de)
                    Case "fr"
                        OpenRes(My.Settings.u_help_fr)
                    Case "sc"
                        OpenRes(My.Settings.u_help_sc)
                    Case "tc"
                        OpenRes(My.Settings.u_help_tc)
                    Case Else
                        OpenRes(My.Settings.u_help)
                End Select
            Case "tsmiHRecommend"
                Select Case My.Settings.lang
                    Case "de"
                        OpenRes(My.Settings.u_recommend_de)
                    Case "sc"
                        OpenRes(My.Settings.u_recommend_sc)
                    Case "tc"
                        OpenRes(My.Settings.u_recommend_tc)
                    Case "fr"
                        OpenRes(My.Settings.u_recommend_fr)
                    Case Else
                        OpenRes(My.Settings.u_recommend)
                End Select

            Case "tsmiHVT" : OpenRes(My.Settings.u_ytb)

            ' Only the Chinese variants have their own updates page; de and fr fall through to
            ' u_updates here, unlike the other items.
            Case "tsmiNew"
                Select Case My.Settings.lang
                    Case "sc"
                        OpenRes(My.Settings.u_updates_sc)
                    Case "tc"
                        OpenRes(My.Settings.u_updates_tc)
                    Case Else
                        OpenRes(My.Settings.u_updates)
                End Select

            Case "tsmiSupport"
                Select Case My.Settings.lang
                    Case "de"
                        OpenRes(My.Settings.u_support_de)
                    Case "sc"
                        OpenRes(My.Settings.u_support_sc)
                    Case "tc"
                        OpenRes(My.Settings.u_support_tc)
                    Case "fr"
                        OpenRes(My.Settings.u_support_fr)
                    Case Else
                        OpenRes(My.Settings.u_support)
                End Select

            Case "tsmiHHome"
                Select Case My.Settings.lang
                    Case "de"
                        OpenRes(My.Settings.u_home_de)
                    Case "sc"
                        OpenRes(My.Settings.u_home_sc)
                    Case "tc"
                        OpenRes(My.Settings.u_home_tc)
                    Case "fr"
                        OpenRes(My.Settings.u_home_fr)
                    Case Else
                        OpenRes(My.Settings.u_home)
                End Select

            Case "tsmiHPH"
                Select Case My.Settings.lang
                    Case "de"
                        OpenRes(My.Settings.u_solution_de)
                    Case "sc"
                        OpenRes(My.Settings.u_solution_sc)
                    Case "tc"
                        OpenRes(My.Settings.u_solution_tc)
                    Case "fr"
                        OpenRes(My.Settings.u_solution_fr)
                    Case Else
                        OpenRes(My.Settings.u_solution)
                End Select

            Case "tsmiHTSSI"
                Select Case My.Settings.lang
                    Case "de"
                        OpenRes(My.Settings.u_company_de)
                    Case "fr"
                        OpenRes(My.Settings.u_company_fr)
                    Case "sc"
                        OpenRes(My.Settings.u_company_sc)
                    Case "tc"
                        OpenRes(My.Settings.u_company_tc)
                    Case Else
                        OpenRes(My.Settings.u_company)
                End Select

            Case "tsmiHTrans" : OpenRes(My.Settings.u_translate)
            Case "tsmiHLatest"
                ' The wait prompt shows progress in lProgress while the synchronous check runs;
                ' AfterPrompt must follow it so the prompt is cleared once the check returns.
                WaitPrompt(GetWord("checking_new"), Me, lProgress)
                CheckLatestVer(False)
                AfterPrompt(Me, lProgress)

            Case "tsmiHFB" : OpenRes(My.Settings.u_facebook)
            Case "tsmiHTwitter" : OpenRes(My.Settings.u_twitter)
            Case "tsmiHAbout" : About.ShowDialog()
        End Select
eh:
    End Sub

    ''' <summary>
    ''' Handles buying, entering and retrieving a license key; only the entry path changes saved
    ''' settings.
    ''' </summary>
    Private Sub cmsLicense_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles cmsLicense.ItemClicked
        If startPath Like "*Debug" = False Then On Error GoTo eh
        cmsLicense.Visible = False

        Select Case e.ClickedItem.Name

            Case "tsmiLBuy" : Purchase(False)

            Case "tsmiLInput"
' Target of the ERR_KEY branch below, so a rejected key reopens the input box until a key passes
' or the user gives an empty answer.
getLic:
                Dim inputKey As String = InputBox(GetWord("input_key_prompt"), "PDF to X").Trim
                ' Cancel and a blank or whitespace-only entry both trim to length 0, which leaves
                ' without verifying or saving anything.
                If inputKey.Length < 1 Then Exit Sub
                'Check License Key
                WaitPrompt(GetWord("verifying"), Me, lProgress)

                ' An empty result string means the key was accepted; any non-empty result is one
                ' of the error codes handled below.
                Dim result As String = VerifyLicense(inputKey, "PTX", licCompany, licUser, licenseType, licensedPCs, licExpire)
                AfterPrompt(Me, lProgress)
                ' Runs before the result is examined, so the license display is refreshed whether
                ' verification succeeded or failed.
                DisplayLicense(Me)
                'Accept, save registration data
                If result.Length > 0 Then
                    Select Case result
                        Case "ERR_KEY" : MsgBox(GetWord("error_key"), MsgBoxStyle.Exclamation, "PDF to X") : GoTo getLic
                        ' A connection failure ends the attempt without re-prompting, unlike a bad
                        ' key.
                        Case "ERR_CONN" : MsgBox(GetWord("internet_err"), MsgBoxStyle.Exclamation, "PDF to X") : Exit Sub
                        Case "ERR_TIME"
                            ' Only Yes leads to the purchase flow; No and Cancel both just leave.
                            If MsgBox(GetWord("lic_expi") & vbCrLf & vbCrLf & GetWord("renew_lic"), MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton1 + MsgBoxStyle.ApplicationModal, "PDF to X") = vbYes Then
                                Purchase(False)
                            End If
                            Exit Sub
                        Case "ERR_PCS"
                            If MsgBox(GetWord("used_up_pcs"), MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton1 + MsgBoxStyle.ApplicationModal, "PDF to X") = vbYes Then
                                Purchase(False)
                            End If
                            Exit Sub
                        ' Any unrecognised result code ends the handler with no message and
                        ' nothing saved.
                        Case Else : Exit Sub

                    End Select
                Else
                    'Success
                    Dim LicDetails As String = licCompany & "|!" & licUser & "|!" & licenseType & "|!" & licensedPCs & "|!" & licExpire
                    'Temp code for updating V19.1 --> (No need to update for future versions)
                    My.Settings.u_show_help = My.Settings.u_support & "/" & Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(LicDetails))
                    ' The key is stored only on success, and Save persists it so it survives a
                    ' restart.
                    My.Settings.key = inputKey
                    My.Settings.Save()
                    MsgBox(GetWord("congratulation"), MsgBoxStyle.Information, "PDF to X")
                End If

            Case "tsmiLRetrieve"
                Select Case My.Settings.lang
                    Case "de"
                        OpenRes(My.Settings.u_key_de)
                    Case "fr"
                        OpenRes(My.Settings.u_key_fr)
                    Case "sc"
                        OpenRes(My.Settings.u_key_sc)
                    Case "tc"
                        OpenRes(My.Settings.u_key_tc)
                    Case Else
                        OpenRes(My.Settings.u_key)
                End Select
        End Select
eh:
    End Sub

    ''' <summary>
    ''' Matches the clicked item's displayed Text rather than its Name, so renaming a menu caption
    ''' breaks its case here.
    ''' </summary>
    Private Sub cmsLangs_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles cmsLangs.ItemClicked
        If startPath Like "*Debug" = False Then On Error GoTo eh
        ' Kept so the expensive reload below runs only when the language really changed.
        Dim prevLang As String = My.Settings.lang
        cmsLangs.Visible = False

        Select Case e.ClickedItem.Text
            Case "English" : My.Settings.lang = "en"
            Case "Bahasa Indonesia" : My.Settings.lang = "in"
            Case "Español" : My.Settings.lang = "es"
            Case "Deutsch" : My.Settings.lang = "de"
            Case "Français" : My.Settings.lang = "fr"
            Case "Nederlands" : My.Settings.lang = "nl"
            Case "Русский" : My.Settings.lang = "ru"
            Case "Polski" : My.Settings.lang = "pl"
            Case "Română" : My.Settings.lang = "ro"
            Case "Slovenčina" : My.Settings.lang = "sk"
            Case "Magyar" : My.Settings.lang = "hu"
            Case "Português (Brasil)" : My.Settings.lang = "pt_br"
            Case "Italiano" : My.Settings.lang = "it"
            Case "简体中文" : My.Settings.lang = "sc"
            Case "日本語" : My.Settings.lang = "ja"
            Case "Türkçe" : My.Settings.lang = "tr"
            Case "한국어" : My.Settings.lang = "ko"
            Case "Svenska" : My.Settings.lang = "sv"
            Case "Slovenščina" : My.Settings.lang = "sl"
            Case "繁體中文" : My.Settings.lang = "tc"
            ' The translation item is compared against the current language's own word; it opens a
            ' page and leaves lang unchanged, so no reload follows.
            Case GetWord("free_key") : OpenRes(My.Settings.u_translate)
        End Select
        ' Settings are saved before the language file loads; if loading fails, the new code stays
        ' persisted while the interface keeps its old text.
        My.Settings.Save()
        If prevLang <> My.Settings.lang Then
            ' Builds the path from the code, for example lang "fr" loads langs\fr.xml under
            ' startPath; xeL then points at the LANG_TEXT element used for interface text.
            xd.Load(startPath & "\langs\" & My.Settings.lang & ".xml")
            xeL = xd.Item("LANG_TEXT")
            ReloadInterfacesWithLang()
        End If
eh:
    End Sub
#End Region

#End Region

#Region "Panel In"

    ''' <summary>
    ''' Only file drops are accepted; other data is ignored. The first two lists share the "PTDJ"
    ''' group and the other two share "PTTH", so a drop on either list of a pair adds to the same
    ''' conversion type.
    ''' </summary>
    Private Sub tlv_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tlvPTD.DragDrop, tlvPTJ.DragDrop, tlvPTT.DragDrop, tlvPTH.DragDrop
        If startPath Like "*Debug" = False Then On Error GoTo eh
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim files() As String = e.Data.GetData(DataFormats.FileDrop)
            Select Case DirectCast(sender, Control).Name
                Case "tlvPTD", "tlvPTJ" : AddFiles("PTDJ", files)
                Case "tlvPTT", "tlvPTH" : AddFiles("PTTH", files)
            End Select
        End If
eh:
    End Sub

    Private Sub tlv_DoubleClick(ByVal sender As Object, _
             ByVal e As System.EventArgs) Handles tlvPTD.DoubleClick, _
      tlvPTJ.DoubleClick, tlvPTT.DoubleClick, tlvPTH.DoubleClick
        If startPath Like "*Debug" = False Then On Error GoTo eh
        Dim tlv As TListView = sender
        ' A double-click with no selected row acts like the Add button.
        If tlv.SelectedItems.Count < 1 Then bOpen.PerformClick() : Exit Sub
        ' In tlvPTD and tlvPTJ the full path sits in the item's tooltip, while the other lists
        ' hold it in the item text. Only the first selected item is opened.
        Dim pdf As String = _
            IIf(InStrings(tlv.Name, "tlvPTD", "tlvPTJ"), _
            tlv.SelectedItems.Item(0).ToolTipText, _
            tlv.SelectedItems.Item(0).Text).ToString
        ' A missing file shows its path in the message instead of attempting to open it.
        If FileIO.FileSystem.FileExists(pdf) Then
            ExecFileFolder(pdf, AppWinStyle.NormalFocus)
        Else
            MsgBox(GetWord("file_no_exist") & vbCrLf & pdf, MsgBoxStyle.Information, "PDF to X")
        End If
eh:
    End Sub

#Region "Context Menu"

    ''' <summary>
    ''' Add, Remove and Empty reuse the buttons' click handlers so their logic stays in one place;
    ''' the view items pass "F" to open a file or "D" to open its folder.
    ''' </summary>
    Private Sub cms_ItemClicked(ByVal sender As Object, _
             ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles cms.ItemClicked
        If startPath Like "*Debug" = False Then On Error GoTo eh
        cms.Visible = False

        Select Case e.ClickedItem.Name
            Case "tsmiAdd" : bOpen.PerformClick()
            Case "tsmiRemove" : bRemove.PerformClick()
            Case "tsmiEmpty" : bEmpty.PerformClick()
            Case "tsmiPDF" : ViewIn("F")
            Case "tsmiPDFLoc" : ViewIn("D")
            Case "tsmiOutput" : ViewOut("F")
            Case "tsmiOutLoc" : ViewOut("D")
        End Select
eh:
    End Sub

    ''' <summary>
    ''' Opens every selected input item, or its containing folder for any type other than "F". A
    ''' message appears only if nothing at all could be opened. For example, with two selected files
    ''' where one was deleted, the remaining file opens and no message is shown.
    ''' </summary>
    Private Sub ViewIn(ByVal type As String)
        If startPath Like "*Debug" = False Then On Error GoTo eh
        Dim opened As Boolean
        ' Works on whichever list GetCurrentList returns, so it applies to the list currently in
        ' use.
        Dim tlv As TListView = GetCurrentList()
        For Each item As ListViewItem In tlv.SelectedItems
            Dim pdf As String = _
                IIf(InStrings(tlv.Name, "tlvPTD", "tlvPTJ"), _
                item.ToolTipText, item.Text).ToString
            If type = "F" Then
                If FileIO.FileSystem.FileExists(pdf) Then ExecFileFolder(pdf, AppWinStyle.NormalFocus) : opened = True
            Else
                ' The folder is checked, not the file, so folder view still works after the file
                ' itself has been removed.
                If FileIO.FileSystem.DirectoryExists(Path.GetDirectoryName(pdf)) Then _
                    ExecFileFolder(Path.GetDirectoryName(pdf), AppWinStyle.NormalFocus) : opened = True
            End If
        Next

        If opened = False Then MsgBox(GetWord("no_pdf_view"), MsgBoxStyle.Information, "PDF to X")
eh:
    End Sub

#End Region

#End Region

#End Region

End Class
