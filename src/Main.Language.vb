' Re-applies the current interface language to the main form and handles its lifecycle events.
' LoadLangText walks the form's controls and swaps each caption, tooltip, header or cell for
' GetWord's text, using keys stored in AccessibleDescription, AccessibleName or Tag. It then
' rebuilds the language menu, checks the entry matching My.Settings.lang, reflows the controls
' whose width depends on the new text, and hands layout to Me_Resize. The other handlers save
' settings and delete temporary data on close, open language-specific help, place the form on
' load, and poll for license verification on a timer.
Imports TSSFL.Utility
Imports TSSFL.UIControl

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Public Sub LoadLangText()
        ' When startPath does not end in "Debug", On Error Resume Next makes a failing step, such
        ' as a missing column or subitem, skip to the next line instead of aborting the relabel;
        ' under Debug, errors propagate.
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Button's default AutoSizeMode only grows, so these buttons are turned off and shrunk to
        ' 10 px; turning AutoSize back on near the end then fits them to the translated text, and
        ' their Left positions are recomputed after that.
        bRemove.AutoSize = False
        bEmpty.AutoSize = False
        bViewOutput.AutoSize = False
        bRemove.Width = 10
        bEmpty.Width = 10
        bViewOutput.Width = 10

        ' sortedColumn starts at 0 and is not reset inside the list-view loop, so a list whose
        ' headers carry no arrow reuses the previous list's index.
        Dim sortedColumn As Integer
        Dim found As Boolean
        ' Captions are translated for top-level controls, for one level inside group boxes and for
        ' two levels inside panels; deeper controls keep their text. AccessibleDescription holds
        ' the caption key and AccessibleName the tooltip key.
        For Each ctrl As Control In Me.Controls
            If ctrl.AccessibleDescription IsNot Nothing AndAlso ctrl.AccessibleDescription.Length > 0 Then ctrl.Text = GetWord(ctrl.AccessibleDescription)
            If TypeOf ctrl Is Button Then
                If ctrl.AccessibleName IsNot Nothing AndAlso ctrl.AccessibleName.Length > 0 Then tt.SetToolTip(ctrl, GetWord(ctrl.AccessibleName))
            End If
            If TypeOf ctrl Is GroupBox Then
                For Each gpc As Control In ctrl.Controls
                    If gpc.AccessibleDescription IsNot Nothing AndAlso gpc.AccessibleDescription.Length > 0 Then gpc.Text = GetWord(gpc.AccessibleDescription)
                Next
            End If
            If TypeOf ctrl Is Panel Then
                For Each gpc As Control In ctrl.Controls
                    If gpc.AccessibleDescription IsNot Nothing AndAlso gpc.AccessibleDescription.Length > 0 Then gpc.Text = GetWord(gpc.AccessibleDescription)
                    If TypeOf gpc Is Button Or TypeOf gpc Is RadioButton Then
                        If gpc.AccessibleName IsNot Nothing AndAlso gpc.AccessibleName.Length > 0 Then tt.SetToolTip(gpc, GetWord(gpc.AccessibleName))
                    End If
                    If TypeOf gpc Is Panel Then
                        For Each gpp As Control In gpc.Controls
                            If gpp.AccessibleDescription IsNot Nothing AndAlso gpp.AccessibleDescription.Length > 0 Then gpp.Text = GetWord(gpp.AccessibleDescription)
                        Next
                    End If
                Next
            End If
        Next

        ' Clearing first keeps entries from piling up on repeated language changes; afterwards
        ' "all" is at index 0 and "range" at index 1 in both boxes.
        cb.Items.Clear()
        cbPTJPages.Items.Clear()
        cb.Items.AddRange(New Object() {GetWord("all"), GetWord("range")})
        cbPTJPages.Items.AddRange(New Object() {GetWord("all"), GetWord("range")})
        ' Select Case True takes the first checked radio button; if none is checked, bDo keeps its
        ' current tooltip.
        Select Case True
            Case rbPTD.Checked
                tt.SetToolTip(bDo, GetWord("convert_doc_tip"))
            Case rbPTT.Checked
                tt.SetToolTip(bDo, GetWord("convert_tip"))
            Case rbPTH.Checked
                tt.SetToolTip(bDo, GetWord("convert_html_tip"))
            Case rbPTJ.Checked
                tt.SetToolTip(bDo, GetWord("convert_all_tip"))
        End Select
        Dim lists As New List(Of TListView) From {
            tlvPTD, tlvPTT, tlvPTH, tlvPTJ
        }
        For Each ctrl As TListView In lists
            For Each lvhTitle As ColumnHeader In ctrl.Columns
                ' The arrow is located before the header text is replaced from its Tag key,
                ' because the translated text carries no arrow; it is appended again below.
                If lvhTitle.Text.Contains("▲") OrElse lvhTitle.Text.Contains("▼") Then
                    sortedColumn = lvhTitle.Index
                End If
                If lvhTitle.Tag IsNot Nothing AndAlso lvhTitle.Tag.ToString.Length > 0 Then lvhTitle.Text = GetWord(lvhTitle.Tag.ToString)
            Next

            ' Any Sorting other than Ascending, including None, shows ▼.
            If ctrl.Sorting = SortOrder.Ascending Then
                ctrl.Columns(sortedColumn).Text &= " ▲"
            Else
                ctrl.Columns(sortedColumn).Text &= " ▼"
            End If

            ' In tlvPTD and tlvPTJ the keys sit on subitem tags: subitem 2's key is translated
            ' into column 3 and subitem 3's key into column 4, and a "need_pass" key also rewrites
            ' column 2. Other lists keep one key on the item Tag, translated into column 2.
            If InStrings(ctrl.Name, New String() {"tlvPTD", "tlvPTJ"}) Then
                For Each lvi As ListViewItem In ctrl.Items
                    If lvi.SubItems(2).Tag IsNot Nothing AndAlso lvi.SubItems(2).Tag.ToString.Length > 0 Then lvi.SubItems(3).Text = GetWord(lvi.SubItems(2).Tag.ToString)
                    If lvi.SubItems(3).Tag IsNot Nothing AndAlso lvi.SubItems(3).Tag.ToString.Length > 0 Then
                        lvi.SubItems(4).Text = GetWord(lvi.SubItems(3).Tag.ToString)
                        If lvi.SubItems(3).Tag.ToString = "need_pass" Then lvi.SubItems(2).Text = GetWord("need_pass")
                    End If
                Next
            Else
                For Each lvi As ListViewItem In ctrl.Items
                    If lvi.Tag IsNot Nothing AndAlso lvi.Tag.ToString.Length > 0 Then
                        ' A compound key is translated part by part and rejoined, so Tag "x/y"
                        ' becomes GetWord("x") & "/" & GetWord("y"); anything after a second slash
                        ' is dropped.
                        If lvi.Tag.ToString.Contains("/") Then
                            lvi.SubItems(2).Text = GetWord(lvi.Tag.ToString.Split("/"c)(0)) & "/" & GetWord(lvi.Tag.ToString.Split("/"c)(1))
                        Else
                            lvi.SubItems(2).Text = GetWord(lvi.Tag.ToString)
                        End If
                    End If
                Next
            End If

            ' The list is re-sorted after its text changed, so rows are reordered under the list's
            ' current sorting.
            ctrl.Sort()
        Next
        ' The range box over a selected row shows that row's range, now in the new language.
        If tlvPTD.SelectedItems.Count = 1 Then cb.Text = tlvPTD.SelectedItems(0).SubItems(3).Text
        If tlvPTJ.SelectedItems.Count = 1 Then cbPTJPages.Text = tlvPTJ.SelectedItems(0).SubItems(3).Text

        ' Typing the loop variable as ToolStripMenuItem requires every cmsLicense item to be a
        ' menu item; the cmsHelp and cms loops test the type instead, so separators there are
        ' skipped.
        For Each tsmi As ToolStripMenuItem In cmsLicense.Items
            If tsmi.AccessibleDescription IsNot Nothing AndAlso tsmi.AccessibleDescription.Length > 0 Then tsmi.Text = GetWord(tsmi.AccessibleDescription)
        Next

        For Each obj As Object In cmsHelp.Items
            If TypeOf obj Is ToolStripMenuItem Then
                Dim tsmi As ToolStripMenuItem = DirectCast(obj, ToolStripMenuItem)
                If tsmi.AccessibleDescription IsNot Nothing AndAlso tsmi.AccessibleDescription.Length > 0 Then tsmi.Text = GetWord(tsmi.AccessibleDescription)
            End If
        Next

        ' No space is inserted, so any spacing between the two parts must come from the "about"
        ' text.
        tsmiHAbout.Text = GetWord("about") & "PDF to X"

        For Each obj As Object In cms.Items
            If TypeOf obj Is ToolStripMenuItem Then
                Dim tsmi As ToolStripMenuItem = DirectCast(obj, ToolStripMenuItem)
                If tsmi.AccessibleDescription IsNot Nothing AndAlso tsmi.AccessibleDescription.Length > 0 Then tsmi.Text = GetWord(tsmi.AccessibleDescription)
            End If
        Next

        bRemove.AutoSize = True
        bEmpty.AutoSize = True
        bViewOutput.AutoSize = True
        bEmpty.Left = bRemove.Left + bRemove.Width + 9
        bViewOutput.Left = bEmpty.Left + bEmpty.Width + 9
        rbRTF.Left = lOutType.Left + lOutType.Width + 9
        rbWord.Left = rbRTF.Left + rbRTF.Width + 9
        tbPath.Left = rbCustomize.Left + rbCustomize.Width + 9
        rbJPG.Left = lFormat.Left + lFormat.Width + 9
        rbPNG.Left = rbJPG.Left + rbJPG.Width + 9
        rbGIF.Left = rbPNG.Left + rbPNG.Width + 9
        rbBMP.Left = rbGIF.Left + rbGIF.Width + 9
        rbTIF.Left = rbBMP.Left + rbBMP.Width + 9
        rbPCX.Left = rbTIF.Left + rbTIF.Width + 9
        rbTGA.Left = rbPCX.Left + rbPCX.Width + 9
        llPTJOther.Left = rbTGA.Left + rbTGA.Width + 9

        ' The menu is rebuilt on each call, so no check mark from an earlier language survives.
        ' Language names stay in their native form; only the last entry is translated.
        With cmsLangs
            .Items.Clear()
            .Items.Add("Bahasa Indonesia")
            .Items.Add("Deutsch")
            .Items.Add("English")
            .Items.Add("Español")
            .Items.Add("Français")
            .Items.Add("Italiano")
            .Items.Add("Magyar")
            .Items.Add("Nederlands")
            .Items.Add("Polski")
            .Items.Add("Português (Brasil)")
            .Items.Add("Română")
            .Items.Add("Slovenčina")
            .Items.Add("Slovenščina")
            .Items.Add("Svenska")
            .Items.Add("Türkçe")
            .Items.Add("Русский")
            .Items.Add("简体中文")
            .Items.Add("繁體中文")
            .Items.Add("日本語")
            .Items.Add("한국어")
            .Items.Add("-")
            .Items.Add(GetWord("free_key"))
        End With

        ' Each language code is paired with its native menu name; the first match is checked and
        ' the search stops.
        For Each obj As Object In cmsLangs.Items
            If TypeOf obj Is ToolStripMenuItem Then
                Dim tsmi As ToolStripMenuItem = obj
                If (My.Settings.lang = "en" AndAlso tsmi.Text = "English") OrElse (My.Settings.lang = "pt_br" AndAlso tsmi.Text = "Português (Brasil)") OrElse (My.Settings.lang = "de" AndAlso tsmi.Text = "Deutsch") OrElse (My.Settings.lang = "nl" AndAlso tsmi.Text = "Nederlands") OrElse (My.Settings.lang = "ru" AndAlso tsmi.Text = "Русский") OrElse (My.Settings.lang = "sc" AndAlso tsmi.Text = "简体中文") OrElse (My.Settings.lang = "pl" AndAlso tsmi.Text = "Polski") OrElse (My.Settings.lang = "sk" AndAlso tsmi.Text = "Slovenčina") OrElse (My.Settings.lang = "hu" AndAlso tsmi.Text = "Magyar") OrElse (My.Settings.lang = "fr" AndAlso tsmi.Text = "Français") OrElse (My.Settings.lang = "in" AndAlso tsmi.Text = "Bahasa Indonesia") OrElse (My.Settings.lang = "sv" AndAlso tsmi.Text = "Svenska") OrElse (My.Settings.lang = "ro" AndAlso tsmi.Text = "Română") OrElse (My.Settings.lang = "sl" AndAlso tsmi.Text = "Slovenščina") OrElse (My.Settings.lang = "it" AndAlso tsmi.Text = "Italiano") OrElse (My.Settings.lang = "tr" AndAlso tsmi.Text = "Türkçe") OrElse (My.Settings.lang = "es" AndAlso tsmi.Text = "Español") OrElse (My.Settings.lang = "ja" AndAlso tsmi.Text = "日本語") OrElse (My.Settings.lang = "ko" AndAlso tsmi.Text = "한국어") OrElse (My.Settings.lang = "tc" AndAlso tsmi.Text = "繁體中文") Then
                    tsmi.Checked = True
                    found = True
                    Exit For
                End If
            End If
        Next
        ' An unknown or empty language code falls back to checking English.
        If Not found Then
            For Each obj As Object In cmsLangs.Items
                If TypeOf obj Is ToolStripMenuItem Then
                    Dim tsmi As ToolStripMenuItem = obj
                    If tsmi.Text = "English" Then
                        tsmi.Checked = True
                        Exit For
                    End If
                End If
            Next
        End If

        ' Spare width beyond the columns, less a 40 px margin, is spread 30/12/18/20/20 percent.
        ' Example: a 600 px list with 400 px of columns gives i = 200, then 160, so the columns
        ' grow by 48, 19, 29, 32 and 32. Rounding can make the total differ from i by a pixel, and
        ' once the columns fill all but 40 px, later calls change nothing.
        Dim i = tlvPTD.Width - tlvPTD.Columns(0).Width - tlvPTD.Columns(1).Width - tlvPTD.Columns(2).Width - tlvPTD.Columns(3).Width - tlvPTD.Columns(4).Width
        If i > 40 Then
            i -= 40
            tlvPTD.Columns(0).Width += CInt(i * 0.3)
            tlvPTD.Columns(1).Width += CInt(i * 0.12)
            tlvPTD.Columns(2).Width += CInt(i * 0.18)
            tlvPTD.Columns(3).Width += CInt(i * 0.2)
            tlvPTD.Columns(4).Width += CInt(i * 0.2)
        End If
        ' The three-column lists split their spare width 40/20/40.
        i = tlvPTT.Width - tlvPTT.Columns(0).Width - tlvPTT.Columns(1).Width - tlvPTT.Columns(2).Width
        If i > 40 Then
            i -= 40
            tlvPTT.Columns(0).Width += CInt(i * 0.4)
            tlvPTT.Columns(1).Width += CInt(i * 0.2)
            tlvPTT.Columns(2).Width += CInt(i * 0.4)
        End If
        i = tlvPTH.Width - tlvPTH.Columns(0).Width - tlvPTH.Columns(1).Width - tlvPTH.Columns(2).Width
        If i > 40 Then
            i -= 40
            tlvPTH.Columns(0).Width += CInt(i * 0.4)
            tlvPTH.Columns(1).Width += CInt(i * 0.2)
            tlvPTH.Columns(2).Width += CInt(i * 0.4)
        End If
        i = tlvPTJ.Width - tlvPTJ.Columns(0).Width - tlvPTJ.Columns(1).Width - tlvPTJ.Columns(2).Width - tlvPTJ.Columns(3).Width - tlvPTJ.Columns(4).Width
        If i > 40 Then
            i -= 40
            tlvPTJ.Columns(0).Width += CInt(i * 0.3)
            tlvPTJ.Columns(1).Width += CInt(i * 0.12)
            tlvPTJ.Columns(2).Width += CInt(i * 0.18)
            tlvPTJ.Columns(3).Width += CInt(i * 0.2)
            tlvPTJ.Columns(4).Width += CInt(i * 0.2)
        End If
        ' The form's resize handler runs directly so the layout is redone with the new widths and
        ' positions.
        Me_Resize(Me, New System.EventArgs)
    End Sub

    Private Sub Me_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Settings are saved before the temporary folder is removed; outside Debug, a failed
        ' delete, for example of a file still in use, is ignored.
        SaveSettings()
        If FileIO.FileSystem.DirectoryExists(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\TSSPTX_Temp_Data") Then FileIO.FileSystem.DeleteDirectory(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\TSSPTX_Temp_Data", FileIO.DeleteDirectoryOption.DeleteAllContents)
    End Sub

    Private Sub Me_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles Me.HelpRequested
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Only German, Simplified Chinese, French and Traditional Chinese have their own help
        ' setting; every other code opens u_help.
        Select Case My.Settings.lang
            Case "de"
                OpenRes(My.Settings.u_help_de)
            Case "sc"
                OpenRes(My.Settings.u_help_sc)
            Case "fr"
                OpenRes(My.Settings.u_help_fr)
            Case "tc"
                OpenRes(My.Settings.u_help_tc)
            Case Else
                OpenRes(My.Settings.u_help)
        End Select
    End Sub

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' A factor of 0.382 puts the form above and left of centre. Example: a 1920 px wide
        ' working area and an 800 px wide form give 1120 × 0.382 ≈ 428 for Left.
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) * 0.382
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) * 0.382
    End Sub

    Private Sub tBg_Tick(sender As Object, e As EventArgs) Handles tBg.Tick
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' The timer keeps ticking until verifiedKey becomes true, then shows the license once and
        ' stops itself.
        If verifiedKey Then
            DisplayLicense(Me)
            tBg.Stop()
        End If
    End Sub

End Class
