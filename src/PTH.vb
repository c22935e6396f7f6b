' Keeps a list of PDF files, converts each one to an HTML file and lets the user open the sources,
' the results or the output folder. Files come in through the open dialog, drag-drop or the
' command line, and AddFiles gives each a row with three columns: full path, size and status.
' bDo_Click checks the output folder, the reconvert choice and the free-use count, then Convert
' processes every row. The status column shows translated text, item.Tag holds the untranslated
' word key and SubItems(2).Tag holds the output path, which LoadLangText and the open handlers
' read. The output folder choice is saved on close and restored on load.
Imports System.IO
Imports TSSFL
Imports TSSFL.Utility
Imports TSSFL.UIControl

Partial Public Class PTH
    ''' <summary>
    ''' Holds the reply to the "already converted" prompt. bDo_Click sets it to Yes before asking
    ''' and returns on Cancel, so Convert only ever sees Yes or No; only No stops finished rows from
    ''' being converted again.
    ''' </summary>
    Dim _convertAgain As MsgBoxResult

    Private Sub Me_Activated(sender As System.Object, e As System.EventArgs) Handles Me.Activated
        ' Outside a path ending in "Debug", On Error Resume Next makes any runtime error skip to
        ' the next statement; every handler here starts with the same guard.
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        'Reset window position
        If Me.Left + Me.Width > Screen.PrimaryScreen.WorkingArea.Width Then
            ' If the form runs past the right edge of the primary screen, Main is moved to 27 and
            ' this form is placed 11 px to the right of Main.rbPTH.
            Main.Left = 27
            ' Main is moved first, so the new Left is worked out from Main's new position.
            Me.Left = Main.Left + Main.rbPTH.Left + Main.rbPTH.Width + 11
        End If
    End Sub

    Private Sub tlv_DoubleClick(sender As Object, e As System.EventArgs) Handles tlv.DoubleClick
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        'Open document
        If tlv.SelectedItems.Count < 1 Then
            ' With no row selected, a double-click opens the add dialog instead of a file.
            bOpen_Click(bOpen, New EventArgs)
            Exit Sub
        End If

        ' Column 0 holds the full path written by AddFiles, so it can be opened directly.
        If FileIO.FileSystem.FileExists(tlv.SelectedItems.Item(0).Text) Then
            TSSFL.Utility.TFile.ExecFileFolder(tlv.SelectedItems.Item(0).Text, AppWinStyle.NormalFocus)
        Else
            MsgBox(GetWord("file_no_exist") & vbNewLine & tlv.SelectedItems.Item(0).Text, MsgBoxStyle.Information, "PDF to X")
        End If
    End Sub

    Private Sub tlv_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles tlv.DragEnter
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Every drag is accepted here; DragDrop keeps only the file-drop format and AddFiles keeps
        ' only existing .pdf files.
        e.Effect = DragDropEffects.All ' Show the copy cursor
    End Sub

    Private Sub tlv_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles tlv.DragDrop
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' The file-drop data is an array of full paths, so AddFiles's duplicate check compares
            ' like with like.
            Dim s() As String = e.Data.GetData(DataFormats.FileDrop)
            AddFiles(s)
        End If
    End Sub

    Private Sub tlv_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles tlv.SelectedIndexChanged
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        'Display action buttons for item(s) selected.
        If tlv.SelectedItems.Count = 1 Then
            Dim item As ListViewItem = tlv.SelectedItems.Item(0)
            bOpenPDF.Visible = True
            ' Places the button over the right end of column 0 on the selected row, e.g. tlv.Left
            ' 10 and width 300 give Left 289. Position.Y is relative to the list, so tlv.Top is
            ' added.
            bOpenPDF.Left = tlv.Left + tlv.Columns(0).Width - 21
            bOpenPDF.Top = tlv.Top + item.Position.Y
            bOpenPDF.BringToFront()
            ' "ready", "no_exist" and the joined "need_pass/error" text mean there is no output;
            ' any other status is an output file name, so only then is the result button shown.
            If General.InStrings(item.SubItems(2).Text, {GetWord("ready"), GetWord("no_exist"), GetWord("need_pass") & "/" & GetWord("error")}) Then
                bOpenResult.Visible = False
            Else
                bOpenResult.Visible = True
                ' Sits 21 px inside the right edge of column 2, the status column.
                bOpenResult.Left = tlv.Left + tlv.Columns(0).Width + tlv.Columns(1).Width + tlv.Columns(2).Width - 21
                bOpenResult.Top = tlv.Top + item.Position.Y
                bOpenResult.BringToFront()
            End If
        Else
            ' With zero or several rows selected, both overlay buttons are hidden.
            bOpenResult.Visible = False
            bOpenPDF.Visible = False
        End If
    End Sub

    Private Sub bOpen_Click(sender As System.Object, e As System.EventArgs) Handles bOpen.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        'Select multiple PDF files.
        Dim opnDlg As New OpenFileDialog
        opnDlg.Filter = GetWord("pdf_file")
        opnDlg.Multiselect = True
        ' The dialog result is not checked; after Cancel, FileNames is empty and AddFiles returns
        ' at its length check.
        opnDlg.ShowDialog()
        AddFiles(opnDlg.FileNames)
    End Sub

    Private Sub bDo_Click(sender As System.Object, e As System.EventArgs) Handles bDo.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        'Convert PDF files.
        If tlv.Items.Count < 1 Then
            MsgBox(GetWord("no_pdf"), MsgBoxStyle.Information, "PDF to X")
            Exit Sub
        End If

        If rbCustomize.Checked Then
            ' A missing custom folder is created, and the second check catches a failed create,
            ' since errors are otherwise swallowed.
            If Not FileIO.FileSystem.DirectoryExists(tbPath.Text) Then
                FileIO.FileSystem.CreateDirectory(tbPath.Text)
                If Not FileIO.FileSystem.DirectoryExists(tbPath.Text) Then
                    MsgBox(GetWord("path_no_exist") & vbNewLine & tbPath.Text, MsgBoxStyle.Information, "PDF to X")
                    tbPath.Select()
                    Exit Sub
                End If
            End If
        End If

        ' Defaults to Yes, so Convert handles every row when none has been converted yet.
        _convertAgain = MsgBoxResult.Yes
        For Each item As ListViewItem In tlv.Items
            ' The first finished row shows one prompt for the whole list, and the loop stops after
            ' it.
            If Not General.InStrings(item.SubItems(2).Text, {GetWord("ready"), GetWord("no_exist"), GetWord("need_pass") & "/" & GetWord("error")}) Then
                _convertAgain = MsgBox(GetWord("already_converted"), MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "PDF to X")
                If _convertAgain = MsgBoxResult.Cancel Then Exit Sub
                Exit For
            End If
        Next

        ' An empty licenseType means the limited mode: My.Settings.files counts successful
        ' conversions. At 6 or more nothing is converted, and Yes only opens Purchase. Below 6 the
        ' rest is shown, e.g. files 4 gives 2. Cancel stops, Yes opens Purchase and then converts,
        ' No converts.
        If Declarer.licenseType.Length < 1 Then
            If My.Settings.files >= 6 Then
                If MsgBox(GetWord("dear_user") & vbNewLine & vbNewLine & GetWord("pth_run_out") & vbNewLine & vbNewLine & GetWord("ask_purchase"), MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "PDF to X") = MsgBoxResult.Yes Then Purchase()
                Exit Sub
            Else
                Select Case MsgBox(GetWord("dear_user") & vbNewLine & vbNewLine & GetWord("pth_left") & (6 - My.Settings.files).ToString & vbNewLine & vbNewLine & GetWord("ask_purchase"), MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "PDF to X")
                    Case MsgBoxResult.Cancel
                        Exit Sub
                    Case MsgBoxResult.Yes
                        Purchase()
                End Select
            End If
        End If

        Convert()
    End Sub

    Private Sub Me_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        'Load when start.
        tbPath.Text = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

        'Sort by name at first run.
        tlv.Columns(0).Text &= " ▲"
        ' The comparer and the ▲ marker agree on column 0 ascending; LoadLangText finds the sorted
        ' column from this marker.
        tlv.ListViewItemSorter = New ListViewItemComparer(0, Windows.Forms.SortOrder.Ascending)
        tlv.Sorting = Windows.Forms.SortOrder.Ascending

        ' LoadLangText runs before LoadSettings; the Desktop default in tbPath is replaced only
        ' when a custom path was saved.
        LoadLangText()
        LoadSettings()
    End Sub

    Private Sub rbCustomize_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbCustomize.CheckedChanged
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Selecting tbPath raises its GotFocus, which sets rbCustomize again with no further
        ' effect.
        If rbCustomize.Checked Then tbPath.Select()
    End Sub

    Private Sub bSel_Click(sender As System.Object, e As System.EventArgs) Handles bSel.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Custom mode is chosen before the dialog, so it stays chosen even if the dialog is
        ' cancelled.
        rbCustomize.Checked = True
        Dim fd As New FolderBrowserDialog
        fd.Description = GetWord("sel_out")
        fd.ShowDialog()

        ' A cancelled dialog returns an empty path, which leaves the current text alone.
        If fd.SelectedPath.Length < 1 Then Return
        tbPath.Text = fd.SelectedPath
    End Sub

    Private Sub bView_Click(sender As System.Object, e As System.EventArgs) Handles bView.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Uses the same create-then-recheck steps as bDo_Click before opening the folder.
        If FileIO.FileSystem.DirectoryExists(tbPath.Text) Then
            OpenRes(tbPath.Text)
        Else
            FileIO.FileSystem.CreateDirectory(tbPath.Text)
            If Not FileIO.FileSystem.DirectoryExists(tbPath.Text) Then
                MsgBox(GetWord("path_no_exist") & vbNewLine & tbPath.Text, MsgBoxStyle.Information, "PDF to X")
                tbPath.Select()
            Else
                OpenRes(tbPath.Text)
            End If
        End If
    End Sub

    Private Sub tbPath_GotFocus(sender As Object, e As EventArgs) Handles tbPath.GotFocus
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Clicking into the path box implies a custom output folder.
        rbCustomize.Checked = True
    End Sub

    ''' <summary>
    ''' Called from bDo_Click after its checks. Each row is processed in list order, and the status,
    ''' colour and tags of each row are updated as it finishes.
    ''' </summary>
    Private Sub Convert()
        'Convert PDF files.
        Dim ok As Boolean
        Const fe As String = ".html"
        Dim fs As String = String.Empty
        Dim fd As FileInfo
        Dim isName As Boolean

        'Go through every item.
        For Each item As ListViewItem In tlv.Items
            ' A missing source is marked red as "no_exist" whatever the reconvert choice is.
            If Not FileIO.FileSystem.FileExists(item.Text) Then
                item.SubItems(2).Text = GetWord("no_exist")
                item.Tag = "no_exist"
                item.SubItems(2).ForeColor = Color.Red
                Continue For
            End If

            'Allow converted item(s) to be converted again.
            If General.InStrings(item.SubItems(2).Text, {GetWord("ready"), GetWord("no_exist"), GetWord("need_pass") & "/" & GetWord("error")}) OrElse _convertAgain <> MsgBoxResult.No Then
                ' A row is converted when it has no output yet, or when the reconvert reply was
                ' not No.
                fd = New FileInfo(item.Text)
                isName = True
                ' The source name is kept only if every character has an Asc code from 1 to 128;
                ' any other character, e.g. an accented letter, gives "output.html".
                For Each c As Char In fd.Name
                    If Asc(c) > 128 OrElse Asc(c) < 1 Then
                        isName = False
                        Exit For
                    End If
                Next
                If isName Then
                    ' Drops the last 4 characters, which AddFiles ensures are ".pdf": "report.pdf"
                    ' becomes "report.html".
                    fs = fd.Name.Substring(0, fd.Name.Length - 4) & fe
                Else
                    fs = "output" & fe
                End If

                ' rbSame writes next to the source; otherwise the text in tbPath is the folder.
                If rbSame.Checked Then
                    fs = fd.DirectoryName & "\" & fs
                Else
                    fs = tbPath.Text & "\" & fs
                End If
                ' A taken name gets a suffix from -0 to -9999: if "C:\out\report.html" exists,
                ' "C:\out\report-0.html" is tried, then -1. If all are taken, fs stays the
                ' existing path.
                If FileIO.FileSystem.FileExists(fs) Then
                    Dim fsa = fs.Substring(0, fs.Length - 5)
                    For i = 0 To 9999
                        If Not FileIO.FileSystem.FileExists(fsa & "-" & i.ToString & fe) Then
                            fs = fsa & "-" & i.ToString & fe
                            Exit For
                        End If
                    Next
                End If

                ' The wait prompt is shown before each file, and AfterPrompt closes it once after
                ' the loop.
                WaitPrompt(GetWord("converting"), Me, lProgress)

                Try
                    ' Success is judged only by whether fs exists afterwards, not by anything this
                    ' call returns.
                    PDF_to_HTML_VB6(item.Text, fs)

                    If Not FileIO.FileSystem.FileExists(fs) Then
                        ' item.Tag keeps the "need_pass/error" key so LoadLangText can split it
                        ' and translate it again; clearing SubItems(2).Tag makes the open handlers
                        ' skip the row.
                        item.SubItems(2).Text = GetWord("need_pass") & "/" & GetWord("error")
                        item.Tag = "need_pass/error"
                        item.SubItems(2).ForeColor = Color.Red
                        item.SubItems(2).Tag = Nothing
                    Else
                        ' The status shows the output name, SubItems(2).Tag keeps the full path
                        ' for opening, and ok records that at least one file succeeded.
                        item.SubItems(2).Text = New FileInfo(fs).Name
                        item.SubItems(2).Tag = fs
                        item.SubItems(2).ForeColor = Color.Blue
                        ok = True

                        ' In the limited mode each successful file is counted and saved at once,
                        ' so the count carries over to later sessions.
                        If Declarer.licenseType.Length < 1 Then
                            My.Settings.files += 1
                            My.Settings.Save()
                            DisplayLicense(Me)
                        End If
                    End If
                Catch ex As Exception
                    ' An exception is treated the same as missing output.
                    item.SubItems(2).Text = GetWord("need_pass") & "/" & GetWord("error")
                    item.Tag = "need_pass/error"
                    item.SubItems(2).ForeColor = Color.Red
                    item.SubItems(2).Tag = Nothing
                End Try
            End If
        Next

        AfterPrompt(Me, lProgress)

        ' The sound plays only when the configured file exists.
        If FileIO.FileSystem.FileExists(My.Settings.play_sound) Then My.Computer.Audio.Play(My.Settings.play_sound)

        ' Asked only if something succeeded; Yes opens every row that has an output path,
        ' including rows converted in earlier runs.
        If ok AndAlso MsgBox(GetWord("complete") & vbNewLine & GetWord("view_now_other"), MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "PDF to X") = MsgBoxResult.Yes Then
            For Each item As ListViewItem In tlv.Items
                If item.SubItems(2).Tag Is Nothing Then Continue For
                If FileIO.FileSystem.FileExists(item.SubItems(2).Tag.ToString) Then TSSFL.Utility.TFile.ExecFileFolder(item.SubItems(2).Tag.ToString, AppWinStyle.NormalFocus)
            Next
        End If
    End Sub

    Private Sub bRemove_Click(sender As System.Object, e As System.EventArgs) Handles bRemove.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        'Remove selected items.
        tlv.BeginUpdate()
        Dim ok As Boolean
        For Each item As ListViewItem In tlv.SelectedItems
            item.Remove()
            ok = True
        Next
        tlv.EndUpdate()
        ' The message appears only when no row was selected.
        If Not ok Then MsgBox(GetWord("no_remove"), MsgBoxStyle.Information, "PDF to X")
    End Sub

    Private Sub bOpenResult_Click(sender As System.Object, e As System.EventArgs) Handles bOpenResult.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Assumes one row is selected; SelectedIndexChanged shows this button only in that case.
        If tlv.SelectedItems.Item(0).SubItems(2).Tag Is Nothing Then Exit Sub
        If FileIO.FileSystem.FileExists(tlv.SelectedItems.Item(0).SubItems(2).Tag.ToString) Then
            TSSFL.Utility.TFile.ExecFileFolder(tlv.SelectedItems.Item(0).SubItems(2).Tag.ToString, AppWinStyle.NormalFocus)
        Else
            MsgBox(GetWord("file_no_exist") & vbNewLine & tlv.SelectedItems.Item(0).SubItems(2).Tag.ToString, MsgBoxStyle.Information, "PDF to X")
        End If
    End Sub

    Private Sub bOpenPDF_Click(sender As System.Object, e As System.EventArgs) Handles bOpenPDF.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Works like the double-click, but only for the selected row that the button overlays.
        If FileIO.FileSystem.FileExists(tlv.SelectedItems.Item(0).Text) Then
            TSSFL.Utility.TFile.ExecFileFolder(tlv.SelectedItems.Item(0).Text, AppWinStyle.NormalFocus)
        Else
            MsgBox(GetWord("file_no_exist") & vbNewLine & tlv.SelectedItems.Item(0).Text, MsgBoxStyle.Information, "PDF to X")
        End If
    End Sub

    Private Sub bEmpty_Click(sender As System.Object, e As System.EventArgs) Handles bEmpty.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        'Empty listing items.
        tlv.Items.Clear()
        ' The overlay buttons are hidden because the rows they pointed at are gone.
        bOpenResult.Visible = False
        bOpenPDF.Visible = False
    End Sub

    Private Sub bViewOutput_Click(sender As System.Object, e As System.EventArgs) Handles bViewOutput.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        Dim viewed As Boolean
        For Each item As ListViewItem In tlv.SelectedItems
            If item.SubItems(2).Tag Is Nothing Then Continue For
            If FileIO.FileSystem.FileExists(item.SubItems(2).Tag.ToString) Then
                TSSFL.Utility.TFile.ExecFileFolder(item.SubItems(2).Tag.ToString, AppWinStyle.NormalFocus)
                ' viewed is set once at least one output opens; the message shows only when none
                ' did.
                viewed = True
            End If
        Next
        If Not viewed Then MsgBox(GetWord("no_view"), MsgBoxStyle.Information, "PDF to X")
    End Sub

    Private Sub cms_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles cms.ItemClicked
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' The menu is hidden before the action runs, so any dialog opens without it.
        cms.Visible = False
        Select Case e.ClickedItem.Name
            Case "tsmiAdd" : bOpen_Click(Me, New EventArgs)
            Case "tsmiRemove" : bRemove_Click(Me, New EventArgs)
            Case "tsmiEmpty" : bEmpty_Click(Me, New EventArgs)
            ' Unlike bOpenPDF, this opens every selected source, and warns only if none exists.
            Case "tsmiPDF"
                Dim opened As Boolean
                For Each item As ListViewItem In tlv.SelectedItems
                    If FileIO.FileSystem.FileExists(item.Text) Then
                        TSSFL.Utility.TFile.ExecFileFolder(item.Text, AppWinStyle.NormalFocus)
                        opened = True
                    End If
                Next
                If Not opened Then MsgBox(GetWord("no_pdf_view"), MsgBoxStyle.Information, "PDF to X")
            Case "tsmiOutput" : bViewOutput_Click(Me, New EventArgs)
        End Select
    End Sub

    Private Sub Me_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        'Keyboard shortcut(s):
        Select Case e.KeyCode
            Case Keys.Delete
                ' In the path box, Delete edits text rather than removing rows.
                If Me.ActiveControl.Name <> "tbPath" Then bRemove_Click(Me, New EventArgs)
            Case Keys.F5 : bDo_Click(Me, New EventArgs)
        End Select
        ' Ctrl+O adds, Ctrl+E empties and Ctrl+W opens outputs, through the same handlers as the
        ' buttons.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.O : bOpen_Click(Me, New EventArgs)
                Case Keys.E : bEmpty_Click(Me, New EventArgs)
                Case Keys.W : bViewOutput_Click(Me, New EventArgs)
            End Select
        End If
    End Sub

    Private Sub AddFiles(ByRef fn() As String)
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' An empty array, e.g. from a cancelled dialog, does nothing.
        If fn.Length < 1 Then Exit Sub

        For Each s As String In fn
            If Not File.Exists(s) Then Continue For
            ' The length check keeps Substring valid; "a.pdf" is the shortest accepted name, and
            ' the extension check ignores case.
            If s.Length < 5 OrElse s.Substring(s.Length - 4).ToLower <> ".pdf" Then Continue For
            For Each item As ListViewItem In tlv.Items
                ' Duplicates are found by case-insensitive path comparison, with a message for
                ' each skipped file.
                If s.ToLower = item.Text.ToLower Then
                    MsgBox(GetWord("exist_skip") & vbNewLine & s, MsgBoxStyle.Information, "PDF to X")
                    GoTo nextItem
                End If
            Next

            Dim fi As New FileInfo(s)
            Dim newItem = tlv.Items.Add(fi.FullName)
            ' Lets Convert colour the status column on its own.
            newItem.UseItemStyleForSubItems = False
            ' The size is rounded to KB with grouping: 1,536,000 bytes / 1024 = 1500, shown as
            ' "1,500 KB". SubItems(1).Tag keeps the exact byte count after "BYNUM".
            newItem.SubItems.Add(Format(Math.Round(fi.Length / 1024), "#,0") & " KB")
            newItem.SubItems(1).Tag = "BYNUM" & fi.Length.ToString
            newItem.SubItems.Add(GetWord("ready"))
            ' The "ready" key lets LoadLangText translate the status again.
            newItem.Tag = "ready"
nextItem:
        Next

        ' The first row, not the newly added one, is selected, and focus goes to the list.
        If tlv.Items.Count > 0 Then
            tlv.Items.Item(0).Selected = True
            tlv.Select()
        End If
    End Sub

    Public Sub LoadLangText()
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        'Clear widths.
        bRemove.AutoSize = False
        bEmpty.AutoSize = False
        bViewOutput.AutoSize = False
        bRemove.Width = 10
        bEmpty.Width = 10
        bViewOutput.Width = 10

        Dim sortedColumn As Integer

        'Load language variables to interface.
        For Each c As Control In Me.Controls
            ' AccessibleDescription holds the word key for a control's text, and AccessibleName
            ' the key for a button's tooltip; top-level controls and one level inside group boxes
            ' are covered.
            If c.AccessibleDescription IsNot Nothing Then
                If c.AccessibleDescription.Length > 0 Then c.Text = GetWord(c.AccessibleDescription)
            End If
            If TypeOf c Is Button Then
                If c.AccessibleName IsNot Nothing Then
                    If c.AccessibleName.Length > 0 Then tt.SetToolTip(c, GetWord(c.AccessibleName))
                End If
            End If
            If TypeOf c Is GroupBox Then
                For Each cc As Control In c.Controls
                    If cc.AccessibleDescription IsNot Nothing Then
                        If cc.AccessibleDescription.Length > 0 Then cc.Text = GetWord(cc.AccessibleDescription)
                    End If
                    If TypeOf cc Is Button Then
                        If cc.AccessibleName IsNot Nothing Then
                            If cc.AccessibleName.Length > 0 Then tt.SetToolTip(cc, GetWord(cc.AccessibleName))
                        End If
                    End If
                Next
            End If
        Next

        For Each ch As ColumnHeader In tlv.Columns
            ' The arrow is read before the header text is replaced from its Tag key; with no
            ' arrow, sortedColumn stays 0.
            If ch.Text.Contains("▲") OrElse ch.Text.Contains("▼") Then sortedColumn = ch.Index
            If ch.Tag IsNot Nothing Then
                If ch.Tag.ToString.Length > 0 Then ch.Text = GetWord(ch.Tag.ToString)
            End If
        Next

        For Each item As ListViewItem In tlv.Items
            If item.Tag IsNot Nothing Then
                If item.Tag.ToString.Length > 0 Then
                    If item.Tag.ToString.Contains("/") Then
                        ' A composite key such as "need_pass/error" is split, and each part is
                        ' translated, matching how Convert builds the text.
                        item.SubItems(2).Text = GetWord(item.Tag.ToString.Split("/")(0)) & "/" & GetWord(item.Tag.ToString.Split("/")(1))
                    Else
                        item.SubItems(2).Text = GetWord(item.Tag.ToString)
                    End If
                End If
            End If
        Next

        ' The arrow removed when the header was translated is added back according to the current
        ' order.
        If tlv.Sorting = Windows.Forms.SortOrder.Ascending Then
            tlv.Columns(sortedColumn).Text &= " ▲"
        Else
            tlv.Columns(sortedColumn).Text &= " ▼"
        End If

        'Load context menu.
        For Each o In cms.Items
            If TypeOf o Is ToolStripMenuItem Then
                Dim tsmi As ToolStripMenuItem = o
                If tsmi.AccessibleDescription IsNot Nothing Then
                    If tsmi.AccessibleDescription.Length > 0 Then tsmi.Text = GetWord(tsmi.AccessibleDescription)
                End If
            End If
        Next

        bRemove.AutoSize = True
        bEmpty.AutoSize = True
        bViewOutput.AutoSize = True
        ' Buttons are laid out left to right with 9 px gaps, using their new auto-sized widths.
        bEmpty.Left = bRemove.Left + bRemove.Width + 9
        bViewOutput.Left = bEmpty.Left + bEmpty.Width + 9
        tbPath.Left = rbCustomize.Left + rbCustomize.Width + 9
        ' The path box fills the space from rbCustomize to 1 px before bSel.
        tbPath.Width = bSel.Left - 1 - tbPath.Left

        ' Spare width beyond 40 px is shared 40/20/40: a width of 700 with columns 300+100+200
        ' gives gap 100, so 60 is shared out as +24, +12, +24.
        Dim gap As Integer = tlv.Width - tlv.Columns(0).Width - tlv.Columns(1).Width - tlv.Columns(2).Width
        If gap > 40 Then
            gap -= 40

            tlv.Columns(0).Width += CInt(gap * 0.4)
            tlv.Columns(1).Width += CInt(gap * 0.2)
            tlv.Columns(2).Width += CInt(gap * 0.4)
        End If
    End Sub

    Private Sub tlv_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles tlv.ColumnClick
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        'Reset arrow labels of columns.
        For Each ch As ColumnHeader In tlv.Columns
            ch.Text = ch.Text.Replace(" ▼", "").Replace(" ▲", "")
        Next

        'Set column arrows.
        If tlv.Sorting = Windows.Forms.SortOrder.Ascending Then
            tlv.Sorting = Windows.Forms.SortOrder.Descending
            tlv.Columns(e.Column).Text &= " ▼"
        Else
            tlv.Sorting = Windows.Forms.SortOrder.Ascending
            tlv.Columns(e.Column).Text &= " ▲"
        End If

        'Perform column sort.
        tlv.ListViewItemSorter = New ListViewItemComparer(e.Column, tlv.Sorting)
    End Sub

    Private Sub LoadSettings()
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' An empty value or "S" means the output goes next to each source; any other value is a
        ' custom folder path.
        If My.Settings.hpath.Length < 1 Then
            rbSame.Checked = True
        Else
            Select Case My.Settings.hpath
                Case "S"
                    rbSame.Checked = True
                Case Else
                    rbCustomize.Checked = True
                    tbPath.Text = My.Settings.hpath
            End Select
        End If
    End Sub

    Private Sub SaveSettings()
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Select Case True takes the first checked button; if neither is checked, hpath keeps its
        ' old value.
        Select Case True
            Case rbSame.Checked
                My.Settings.hpath = "S"
            Case rbCustomize.Checked
                My.Settings.hpath = tbPath.Text
        End Select

        My.Settings.Save()
    End Sub

    Private Sub Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Saves the folder choice so LoadSettings can restore it on the next load.
        SaveSettings()
    End Sub


    Private Sub tlv_ColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs) Handles tlv.ColumnWidthChanged
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Column resizing moves the overlay buttons, so they are placed again.
        tlv_SelectedIndexChanged(tlv, New EventArgs)
    End Sub

    Private Sub PTH_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Needs at least two arguments after the program path; the third element loses its first 7
        ' characters, and the rest is split on "|", e.g. "XXXXXXXa.pdf|b.pdf" gives {"a.pdf",
        ' "b.pdf"}.
        If Environment.GetCommandLineArgs.Length > 2 Then
            Dim fn = Environment.GetCommandLineArgs()(2).Substring(7).Split("|")
            AddFiles(fn)
        End If
    End Sub
End Class
