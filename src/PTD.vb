' Keeps a list of PDF files and converts them to RTF or DOC files by calling p2w.ConvertToWord.
' Each row holds five columns: file name, size, page count, page range and status, and the status
' column shows the output file name once a conversion succeeds. Files come in by drag and drop,
' the open dialog or the command line, and all of them pass through AddFiles. Convert picks a
' unique output path and page range for each row, starts one worker thread per row and pumps
' messages until the shared counter is back to zero. The workers write their results back through
' Invoke, and the subitem Tags keep word keys so that LoadLangText can translate rows again; the
' format and folder choices are loaded when the form loads and saved when it closes.
Imports System.ComponentModel
Imports System.IO
Imports System.Environment
Imports TSSFL.Utility
Imports TSSFL.UIControl
Imports EasyConverterLib


Public Class PTD
    ''' <summary>
    ''' The answer to the "already converted" question, read by Convert to skip or redo converted
    ''' rows; bDo_Click resets it to Yes before each batch.
    ''' </summary>
    Dim _convertAgain As MsgBoxResult
    ''' <summary>
    ''' _count is the number of running conversion threads, changed only through Interlocked;
    ''' _remove is True while bRemove_Click deletes rows; _oneSuccess is set when any row in the
    ''' batch converts.
    ''' </summary>
    Dim _count As Integer = 0, _remove As Boolean, _oneSuccess As Boolean   'the class scope variables
    'form behavior subs
    Private Sub tlv_DragEnter(sender As Object, e As DragEventArgs) Handles tlv.DragEnter
        ' Every handler starts this way: when startPath does not end in "Debug", On Error Resume
        ' Next makes a failing line move on to the next one instead of raising, while a Debug run
        ' still stops on errors.
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        e.Effect = DragDropEffects.All
    End Sub
    Private Sub tlv_DragDrop(sender As Object, e As DragEventArgs) Handles tlv.DragDrop
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Each dropped path goes to AddFiles, which filters out folders, files that are not
            ' PDFs and duplicates, so nothing is checked here.
            Dim fs() As String = e.Data.GetData(DataFormats.FileDrop)
            AddFiles(fs)
        End If
    End Sub
    Private Sub tlv_DoubleClick(sender As Object, e As EventArgs) Handles tlv.DoubleClick
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        ' Double-clicking empty space opens the add-files dialog, while double-clicking a row
        ' opens its source PDF, whose full path is kept in ToolTipText.
        If tlv.SelectedItems.Count < 1 Then
            bOpen_Click(bOpen, New EventArgs)
        Else
            If FileIO.FileSystem.FileExists(tlv.SelectedItems(0).ToolTipText) Then
                TFile.ExecFileFolder(tlv.SelectedItems(0).ToolTipText, AppWinStyle.NormalFocus)
            Else : MsgBox(GetWord("file_no_exist") & vbNewLine & tlv.SelectedItems(0).ToolTipText, MsgBoxStyle.Information, "PDF to X")
            End If
        End If
    End Sub
    Private Sub tlv_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tlv.SelectedIndexChanged
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        If tlv.SelectedItems.Count = 1 Then     'only show pages selection and result when exactly one item is selected
            Dim lvi As ListViewItem = tlv.SelectedItems(0)

            bOpenPDF.Visible = True
            ' The open button sits 25 pixels inside the right edge of column 0, on the same row as
            ' the selected item; the other in-place controls follow the same column-width sums, so
            ' resizing a column calls this handler again.
            bOpenPDF.Left = tlv.Left + tlv.Columns(0).Width - 25
            bOpenPDF.Top = tlv.Top + lvi.Position.Y + 1
            bOpenPDF.BringToFront()

            ' A row whose page column shows the need_pass word has no page count, so it offers no
            ' range editor and no result button.
            If lvi.SubItems(2).Text = GetWord("need_pass") Then
                cb.Visible = False
                bOpenResult.Visible = False
                ' Rows deleted in bRemove_Click change the selection, and _remove keeps the
                ' password dialog from popping up in the middle of that removal.
                If Not _remove Then
                    InputPwd.ShowDialog(Me)
                End If
            Else        'only show pages when target file does not need password
                cb.Visible = True
                cb.Left = tlv.Left + tlv.Columns(0).Width + tlv.Columns(1).Width + tlv.Columns(2).Width + 1
                cb.Top = tlv.Top + lvi.Position.Y + 1
                cb.Width = tlv.Columns(3).Width
                cb.Text = tlv.SelectedItems(0).SubItems(3).Text
                cb.BringToFront()

                ' The status column holds one of these four words until a conversion succeeds and
                ' puts the output file name there, so any other text means a result exists.
                If InStrings(lvi.SubItems(4).Text, {GetWord("need_pass"), GetWord("ready"), GetWord("no_exist"), GetWord("error")}) Then
                    bOpenResult.Visible = False
                Else
                    bOpenResult.Visible = True
                    bOpenResult.Left = tlv.Left + tlv.Columns(0).Width + tlv.Columns(1).Width + tlv.Columns(2).Width + tlv.Columns(3).Width + tlv.Columns(4).Width - 25
                    bOpenResult.Top = tlv.Top + lvi.Position.Y + 1
                    bOpenResult.BringToFront()
                End If
            End If

        Else    'hide all when no item is selected and when selected multiple items
            cb.Visible = False
            bOpenResult.Visible = False
            bOpenPDF.Visible = False
        End If
    End Sub
    Private Sub bOpen_Click(sender As Object, e As EventArgs) Handles bOpen.Click
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        ' ofd.FileNames is empty when the dialog is cancelled, and AddFiles returns at once on an
        ' empty array.
        Dim ofd As New OpenFileDialog
        ofd.Filter = GetWord("pdf_file")
        ofd.Multiselect = True
        ofd.ShowDialog()
        AddFiles(ofd.FileNames)
    End Sub
    Private Sub bDo_Click(sender As Object, e As EventArgs) Handles bDo.Click
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        If tlv.Items.Count < 1 Then
            MsgBox(GetWord("no_pdf"), MsgBoxStyle.Information, "PDF to X")
            Return
        End If

        If rbCustomize.Checked Then
            If Not FileIO.FileSystem.DirectoryExists(tbPath.Text) Then
                FileIO.FileSystem.CreateDirectory(tbPath.Text)
                If Not FileIO.FileSystem.DirectoryExists(tbPath.Text) Then
                    MsgBox(GetWord("path_no_exist") & vbNewLine & tbPath.Text, MsgBoxStyle.Information, "PDF to X")
                    tbPath.Select()
                    Exit Sub
                End If
            End If
        End If

        ' Yes is the default when no row has been converted; when a row has been, the question is
        ' asked only once, for the whole batch.
        _convertAgain = MsgBoxResult.Yes
        For Each lvi As ListViewItem In tlv.Items()     'check if any item has been converted
            If Not InStrings(lvi.SubItems(4).Text, {GetWord("need_pass"), GetWord("ready"), GetWord("no_exist"), GetWord("error")}) Then
                _convertAgain = MsgBox(GetWord("already_converted"), MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "PDF to X")
                ' Cancel aborts, while No leaves _convertAgain as No, which makes Convert skip
                ' rows that already have output.
                If _convertAgain = MsgBoxResult.Cancel Then Exit Sub
                Exit For
            End If
        Next

        If rbWord.Checked Then
            p2w.SaveAsDoc = True
        Else : p2w.SaveAsDoc = False
        End If

        ' An empty licenseType means trial mode: Yes runs Purchase and then converts, No converts
        ' at once, and Convert caps each range at one page.
        If licenseType.Length < 1 Then
            Select Case MsgBox(GetWord("dear_user") & vbNewLine & vbNewLine & GetWord("trial_limit") & vbNewLine & vbNewLine & GetWord("no_limit") & vbNewLine & vbNewLine & GetWord("ask_purchase"), MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "PDF to X")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    Purchase()
            End Select
        End If
        Convert()
    End Sub
    Private Sub cb_LostFocus(sender As Object, e As EventArgs) Handles cb.LostFocus
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        ' CheckPagesRange checks the typed text against the page count in column 2; a valid entry
        ' is kept in column 3, and column 2's Tag records whether it is the "all" word key.
        If CheckPagesRange(cb.Text, tlv.SelectedItems(0).SubItems(2).Text) Then
            tlv.SelectedItems(0).SubItems(3).Text = cb.Text
            If tlv.SelectedItems(0).SubItems(3).Text = GetWord("all") Then  'store the tag to word all of {all}
                tlv.SelectedItems(0).SubItems(2).Tag = "all"
            Else : tlv.SelectedItems(0).SubItems(2).Tag = ""
            End If
        Else
            MsgBox(GetWord("invalid_range") & vbNewLine & GetWord("start_end"), MsgBoxStyle.Information, "PDF to X")
            ' An invalid range falls back to the whole document, and the text, the Tag and the
            ' editor are all reset together.
            tlv.SelectedItems(0).SubItems(3).Text = GetWord("all")
            tlv.SelectedItems(0).SubItems(2).Tag = "all"
            cb.Text = GetWord("all")
        End If
    End Sub
    Private Sub Me_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        ' When the form runs past the right edge of the primary working area, Main moves to x=27
        ' and this form is placed 11 pixels right of Main.rbPTD.
        If (Me.Left + Me.Width) > Screen.PrimaryScreen.WorkingArea.Width Then
            Main.Left = 27
            Me.Left = Main.Left + Main.rbPTD.Left + Main.rbPTD.Width + 11
        End If
    End Sub
    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        ' Image index 0 is the locked icon and 1 is the unlocked one; AddFiles sets ImageIndex 0
        ' on rows that need a password and later tests it.
        il.Images.Add(My.Resources.locked24)
        il.Images.Add(My.Resources.unlocked24)

        ' The Desktop is only the default folder; LoadSettings below replaces it when a custom
        ' folder was saved.
        tbPath.Text = GetFolderPath(SpecialFolder.DesktopDirectory)

        With tlv.Columns(0)
            ' The arrow has to be there before LoadLangText runs, because that method finds the
            ' sorted column by looking for an arrow in the header text and adds it back after
            ' translating the header.
            .Text &= " ▲"
        End With
        tlv.ListViewItemSorter = New ListViewItemComparer(0, SortOrder.Ascending) 'explicitly set sorter sort by file name ascendingly
        tlv.Sorting = SortOrder.Ascending

        LoadLangText()
        LoadSettings()
    End Sub
    Private Sub rbCustomize_CheckedChanged(sender As Object, e As EventArgs) Handles rbCustomize.CheckedChanged
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        If rbCustomize.Checked = True Then tbPath.Select()
    End Sub
    Private Sub bSel_Click(sender As Object, e As EventArgs) Handles bSel.Click
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        rbCustomize.Checked = True
        Dim fbd As New FolderBrowserDialog()
        fbd.Description = GetWord("sel_out")
        fbd.ShowDialog()
        ' A cancelled folder dialog leaves SelectedPath empty, so the old path stays.
        If fbd.SelectedPath.Length < 1 Then Return
        tbPath.Text = fbd.SelectedPath
    End Sub
    Private Sub bView_Click(sender As Object, e As EventArgs) Handles bView.Click
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        If FileIO.FileSystem.DirectoryExists(tbPath.Text) Then
            OpenRes(tbPath.Text)
        Else
            ' A missing folder is created before it is opened; the message appears only when it
            ' still does not exist afterwards.
            FileIO.FileSystem.CreateDirectory(tbPath.Text)
            If Not FileIO.FileSystem.DirectoryExists(tbPath.Text) Then
                MsgBox(GetWord("path_no_exist") & vbNewLine & tbPath.Text, MsgBoxStyle.Information, "PDF to X")
                tbPath.Select()
            Else : OpenRes(tbPath.Text)
            End If
        End If
    End Sub
    Private Sub tbPath_GotFocus(sender As Object, e As EventArgs) Handles tbPath.GotFocus
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        ' Focusing the path box selects the custom-folder option, so typing a path always makes
        ' that option active.
        rbCustomize.Checked = True
    End Sub
    'other subs
    Private Sub Convert()       'call the thread sub
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        Dim outputPath As String = String.Empty, myThread As Threading.Thread
        ' The output paths chosen in this batch, in lower case: none of them is written yet.
        Dim outs As New List(Of String)
        ' Resetting the counter and the success flag here starts each batch from zero.
        _count = 0
        _oneSuccess = False

        For Each lvi As ListViewItem In tlv.Items()
            If Not FileIO.FileSystem.FileExists(lvi.ToolTipText) Then
                lvi.SubItems(4).Text = GetWord("no_exist")
                ' Column 3's Tag holds the word key for the status column, so LoadLangText can
                ' translate the status again later.
                lvi.SubItems(3).Tag = "no_exist"
                lvi.SubItems(4).ForeColor = Color.Red
                Continue For
            Else
                If lvi.SubItems(4).Text = GetWord("need_pass") Then Continue For    'skip the file that is prevented by password
                If Not InStrings(lvi.SubItems(4).Text, {GetWord("need_pass"), GetWord("ready"), GetWord("no_exist"), GetWord("error")}) Then 'skip the file when user does not want to convert it again
                    ' Rows already converted are skipped only when the user answered No; on Yes
                    ' they are converted again, to a fresh name.
                    If _convertAgain = MsgBoxResult.No Then Continue For
                End If

                ' AddFiles only accepts names ending in ".pdf", so dropping four characters
                ' removes the extension: "report.pdf" becomes "report", then "report.rtf" or
                ' "report.doc".
                outputPath = lvi.Text.Substring(0, lvi.Text.Length - 4)
                If rbWord.Checked Then      'get output file full path
                    outputPath &= ".doc"
                Else : outputPath &= ".rtf"
                End If

                ' The output goes either next to the source file or into the folder typed in
                ' tbPath.
                If rbSame.Checked Then
                    outputPath = New FileInfo(lvi.ToolTipText).DirectoryName & "\" & outputPath
                Else : outputPath = tbPath.Text & "\" & outputPath
                End If

                'if output file exists, output filename optimize
                If FileIO.FileSystem.FileExists(outputPath) OrElse outs.Contains(outputPath.ToLower) Then
                    ' Tries "name - 0.ext", "name - 1.ext" and so on up to 9999, skipping names that
                    ' exist or that this batch already chose. If all of them are taken, outputPath
                    ' stays the existing name.
                    Dim newop As String = outputPath.Substring(0, outputPath.Length - 4)
                    ' For example, when "C:\out\report.rtf" already exists, the loop tries
                    ' "C:\out\report - 0.rtf", then "C:\out\report - 1.rtf", and so on.
                    Dim opExt As String = IIf(rbWord.Checked, ".doc", ".rtf").ToString()
                    Dim i As Integer = 0
                    Do While 1 = 1
                        If Not FileIO.FileSystem.FileExists(newop & " - " & i.ToString() & opExt) AndAlso Not outs.Contains((newop & " - " & i.ToString() & opExt).ToLower) Then
                            outputPath = newop & " - " & i.ToString() & opExt
                            Exit Do
                        End If
                        i += 1
                        If i > 9999 Then Exit Do
                    Loop
                End If
                ' The path is stored in lower case so that two rows which differ only in case
                ' cannot both be given the same file in this batch.
                outs.Add(outputPath.ToLower)

                Dim p1 As String = String.Empty, p2 As String = String.Empty, sp As String = String.Empty
                ' A range such as "3-7" gives p1 "3" and p2 "7", a single "5" gives both "5", and
                ' the "all" word runs from "1" to the page count text in column 2.
                sp = lvi.SubItems(3).Text.ToLower.Trim
                If sp = GetWord("all_l") Then
                    p1 = "1"
                    p2 = lvi.SubItems(2).Text
                Else
                    Dim r() As String = sp.Split("-")
                    If r.Length = 1 Then
                        p1 = r(0).Trim()
                        p2 = p1
                    Else
                        p1 = r(0).Trim()
                        p2 = r(1).Trim()
                    End If
                End If
                If licenseType.Length < 1 Then
                    ' In trial mode a range such as "3-7" shrinks to "3-3", so only the first page
                    ' of the range is converted.
                    If CInt(p2) > CInt(p1) Then p2 = p1
                End If

                WaitPrompt(GetWord("converting"), Me, lProgress)  'prompt converting
                ' ConvertThread reads these by position: 0 source path, 1 output path, 2 password
                ' from lvi.Tag or "", 3 first page, 4 last page.
                Dim o As List(Of String) = New List(Of String)
                o.Add(lvi.ToolTipText)  'add args to o
                o.Add(outputPath)
                ' A row's Tag, when set, is passed as the password; rows that have never had one
                ' send an empty string.
                If lvi.Tag Is Nothing Then
                    o.Add("")
                Else : o.Add(lvi.Tag.ToString)
                End If
                o.Add(p1)
                o.Add(p2)

                ' Increment before Start so the wait loop below cannot see zero before this thread
                ' has begun; ConvertThread decrements in its Finally block, on success and on
                ' failure alike. The item goes with the list, so a sort or a removal meanwhile
                ' leaves it the same row.
                myThread = New Threading.Thread(AddressOf ConvertThread)    'start a new thread
                Threading.Interlocked.Increment(_count)
                myThread.Start(New Object() {o, lvi})
            End If
        Next
        ' DoEvents keeps the form's message loop running while it waits; the workers' Invoke calls
        ' wait for this thread to process them, so a plain blocking wait would never see _count
        ' drop to zero.
        Do
            Windows.Forms.Application.DoEvents()
        Loop While _count > 0

        AfterPrompt(Me, lProgress)
        If FileIO.FileSystem.FileExists(My.Settings.play_sound) Then My.Computer.Audio.Play(My.Settings.play_sound)
        ' _oneSuccess is only set inside Invoke on this thread, so it is final once the wait loop
        ' ends.
        If _oneSuccess Then
            If MsgBox(GetWord("complete") & vbNewLine & GetWord("view_now_other"), MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "PDF to X") = MsgBoxResult.Yes Then
                For Each lvi As ListViewItem In tlv.Items()
                    ' Only successful rows hold an output path in column 4's Tag; failed rows have
                    ' Nothing there and are passed over.
                    If lvi.SubItems(4).Tag Is Nothing Then
                    Else
                        If FileIO.FileSystem.FileExists(lvi.SubItems(4).Tag.ToString) Then TFile.ExecFileFolder(lvi.SubItems(4).Tag.ToString, AppWinStyle.NormalFocus)
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs on its own thread; o is the two-element array built in Convert, the argument list
    ''' followed by the row.
    ''' </summary>
    Public Sub ConvertThread(o As Object)
        Dim args As List(Of String) = o(0)
        ' The item itself was handed over when the thread was queued.
        Dim lvi As ListViewItem = o(1)
        ' The row is changed on the form's thread (Invoke), which owns the list.
        Try
            ' The five strings are passed by their position: source path, output path, password,
            ' first page and last page.
            p2w.ConvertToWord(args.Item(0), args.Item(1), args.Item(2), args.Item(3), args.Item(4))
            ' On success the status column shows only the output file name, while its Tag keeps
            ' the full path used by the view and open-result actions.
            Invoke(Sub()
                       lvi.SubItems(4).Text = New FileInfo(args.Item(1)).Name
                       lvi.SubItems(3).Tag = ""
                       lvi.SubItems(4).Tag = args.Item(1) 'store the output full path to view the output file
                       lvi.SubItems(4).ForeColor = Color.Blue
                       _oneSuccess = True
                   End Sub)
        Catch ex As Exception
            ' Clearing column 4's Tag makes sure a row that fails after an earlier success no
            ' longer offers the old output file.
            Invoke(Sub()
                       lvi.SubItems(4).Text = GetWord("error")
                       lvi.SubItems(3).Tag = "error"
                       lvi.SubItems(4).ForeColor = Color.Red
                       lvi.SubItems(4).Tag = Nothing
                   End Sub)
        Finally
            ' This decrement runs on both success and failure; the wait loop in Convert ends only
            ' when it has taken the counter back to zero.
            Threading.Interlocked.Decrement(_count)
        End Try
    End Sub
    Private Sub bRemove_Click(sender As Object, e As EventArgs) Handles bRemove.Click
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        tlv.BeginUpdate()
        ' The flag is set before any row is removed and cleared afterwards, so the selection
        ' changes caused by the removal do not open the password dialog.
        _remove = True
        Dim removed As Boolean
        For Each lvi As ListViewItem In tlv.SelectedItems
            lvi.Remove()
            removed = True
        Next
        _remove = False
        tlv.EndUpdate()

        ' The message appears only when nothing was selected.
        If Not removed Then MsgBox(GetWord("no_remove"), MsgBoxStyle.Information, "PDF to X")
    End Sub
    Private Sub bOpenResult_Click(sender As Object, e As EventArgs) Handles bOpenResult.Click
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        ' A row with no output path in this Tag does nothing when clicked.
        If tlv.SelectedItems(0).SubItems(4).Tag Is Nothing Then
        Else
            If FileIO.FileSystem.FileExists(tlv.SelectedItems(0).SubItems(4).Tag.ToString) Then
                TFile.ExecFileFolder(tlv.SelectedItems(0).SubItems(4).Tag.ToString, AppWinStyle.NormalFocus)
            Else : MsgBox(GetWord("file_no_exist") & vbNewLine & tlv.SelectedItems(0).SubItems(4).Tag.ToString, MsgBoxStyle.Information, "PDF to X")
            End If
        End If
    End Sub
    Private Sub bOpenPDF_Click(sender As Object, e As EventArgs) Handles bOpenPDF.Click
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        If FileIO.FileSystem.FileExists(tlv.SelectedItems(0).ToolTipText) Then
            TFile.ExecFileFolder(tlv.SelectedItems(0).ToolTipText, AppWinStyle.NormalFocus)
        Else : MsgBox(GetWord("file_no_exist") & vbNewLine & tlv.SelectedItems(0).ToolTipText, MsgBoxStyle.Information, "PDF to X")
        End If
    End Sub
    Private Sub bEmpty_Click(sender As Object, e As EventArgs) Handles bEmpty.Click
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        tlv.Items.Clear()
        bOpenResult.Visible = False
        bOpenPDF.Visible = False
        cb.Visible = False
    End Sub
    Private Sub bViewOutput_Click(sender As Object, e As EventArgs) Handles bViewOutput.Click
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        Dim opened As Boolean
        For Each lvi As ListViewItem In tlv.SelectedItems
            If lvi.SubItems(4).Tag Is Nothing Then
            Else
                If FileIO.FileSystem.FileExists(lvi.SubItems(4).Tag.ToString) Then
                    TFile.ExecFileFolder(lvi.SubItems(4).Tag.ToString, AppWinStyle.NormalFocus)
                    opened = True
                End If
            End If
        Next
        If Not opened Then MsgBox(GetWord("no_view"), MsgBoxStyle.Information, "PDF to X")
    End Sub

    Private Sub cms_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles cms.ItemClicked
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        ' The menu is hidden before the action runs, so that the dialogs shown by the actions are
        ' not covered by it.
        cms.Visible = False
        Select Case e.ClickedItem.Name
            Case "tsmiAdd"
                bOpen_Click(Me, New EventArgs)
            Case "tsmiRemove"
                bRemove_Click(Me, New EventArgs)
            Case "tsmiEmpty"
                bEmpty_Click(Me, New EventArgs)
            Case "tsmiPDF"
                Dim opened As Boolean
                For Each lvi As ListViewItem In tlv.SelectedItems
                    If FileIO.FileSystem.FileExists(lvi.ToolTipText) Then
                        TFile.ExecFileFolder(lvi.ToolTipText, AppWinStyle.NormalFocus)
                        opened = True
                    End If
                Next
                If Not opened Then MsgBox(GetWord("no_pdf_view"), MsgBoxStyle.Information, "PDF to X")
            Case "tsmiOutput"
                bViewOutput_Click(Me, New EventArgs)
        End Select
    End Sub
    Private Sub Me_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        Select Case e.KeyCode
            Case Keys.Delete
                ' Delete is left to the text controls while the path box or the range editor has
                ' focus, so editing text does not remove rows.
                If InStrings(Me.ActiveControl.Name, {"tbPath", "cb"}) Then Exit Sub
                bRemove_Click(Me, New EventArgs)
            Case Keys.F5
                bDo_Click(Me, New EventArgs)
        End Select
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.O
                    bOpen_Click(Me, New EventArgs)
                Case Keys.E
                    bEmpty_Click(Me, New EventArgs)
                Case Keys.W
                    bViewOutput_Click(Me, New EventArgs)
            End Select
        End If
    End Sub
    Private Sub AddFiles(ByRef fn As String())
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        ' An empty array, for example from a cancelled open dialog, changes nothing.
        If fn.Length < 1 Then Exit Sub
        For Each s As String In fn
            If Not File.Exists(s) Then Continue For
            ' A path has to be at least five characters long, such as "a.pdf", before its last
            ' four characters are compared with ".pdf" in any case.
            If s.Length < 5 Then Continue For
            If s.Substring(s.Length - 4).ToLower <> ".pdf" Then Continue For
            Dim skip As Boolean = False
            For Each item As ListViewItem In tlv.Items()
                ' Duplicates are matched on the full path without regard to case, and each one is
                ' reported in its own message.
                If s.ToLower = item.ToolTipText.ToLower Then
                    MsgBox(GetWord("exist_skip") & vbNewLine & s, MsgBoxStyle.Information, "PDF to X")
                    skip = True
                    Exit For
                End If
            Next
            If skip Then Continue For
            Dim fi As New FileInfo(s), lvi As ListViewItem = tlv.Items.Add(fi.Name)
            lvi.UseItemStyleForSubItems = False
            lvi.ToolTipText = fi.FullName
            ' The size is shown in whole kilobytes with Math.Round, which rounds halves to even:
            ' 1536 bytes is 1.5 KB and shows as "2 KB".
            lvi.SubItems.Add(Format(Math.Round(fi.Length / 1024), "#,0") & " KB")
            ' The Tag keeps "BYNUM" followed by the exact byte count, alongside the rounded text.
            lvi.SubItems(1).Tag = "BYNUM" & fi.Length.ToString
            ' GetPages is called with an empty password; a result of -1, which shows as "-1" after
            ' formatting, marks a file that needs a password.
            lvi.SubItems.Add(Format(GetPages(fi.FullName, ""), "#,0"))
            If lvi.SubItems(2).Text = "-1" Then
                lvi.SubItems(2).Text = GetWord("need_pass")
                lvi.SubItems(2).ForeColor = Color.Red
                lvi.ImageIndex = 0
            End If
            lvi.SubItems.Add(GetWord("all"))
            ' Column 2's Tag is the word key for column 3's text, and column 3's Tag is the key
            ' for column 4; LoadLangText depends on this shift by one.
            lvi.SubItems(2).Tag = "all"
            ' ImageIndex 0 was set just above only for password rows, so it decides the starting
            ' status.
            If lvi.ImageIndex <> 0 Then
                lvi.SubItems.Add(GetWord("ready"))
                lvi.SubItems(3).Tag = "ready"
            Else
                lvi.SubItems.Add(GetWord("need_pass"))
                lvi.SubItems(3).Tag = "need_pass"
                lvi.SubItems(4).ForeColor = Color.Red
            End If
        Next
        If tlv.Items.Count > 0 Then
            ' Selecting the first row calls tlv_SelectedIndexChanged, which places the in-place
            ' controls and, when that row needs a password, opens the password dialog.
            tlv.Items(0).Selected = True        'activate the items selection to populated(also make focus show up explicitly)
            tlv.Select()
        End If
    End Sub
    Public Sub LoadLangText()
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        'disable button autosize to keep setting size
        bRemove.AutoSize = False
        ' The buttons are shrunk to a width of 10 with AutoSize off, so that turning AutoSize on
        ' again further down sizes them to the new text, both shorter and longer.
        bEmpty.AutoSize = False
        bViewOutput.AutoSize = False
        bRemove.Width = 10
        bEmpty.Width = 10
        bViewOutput.Width = 10
        'load text from language class
        Dim sortedColumn As Integer

        ' AccessibleDescription holds the word key for a control's text and AccessibleName the key
        ' for a button's tooltip; only top-level controls and controls one level inside a GroupBox
        ' are translated.
        For Each ctl As Control In Me.Controls()
            If Not ctl.AccessibleDescription Is Nothing Then
                If ctl.AccessibleDescription.Length > 0 Then ctl.Text = GetWord(ctl.AccessibleDescription)
            End If
            If TypeOf ctl Is Button Then
                If Not ctl.AccessibleName Is Nothing Then
                    If ctl.AccessibleName.Length > 0 Then tt.SetToolTip(ctl, GetWord(ctl.AccessibleName))
                End If
            End If

            If TypeOf ctl Is GroupBox Then
                For Each gctl As Control In ctl.Controls()
                    If Not gctl.AccessibleDescription Is Nothing Then
                        If gctl.AccessibleDescription.Length > 0 Then gctl.Text = GetWord(gctl.AccessibleDescription)
                    End If
                    If TypeOf gctl Is Button Then
                        If Not gctl.AccessibleName Is Nothing Then
                            If gctl.AccessibleName.Length > 0 Then tt.SetToolTip(gctl, GetWord(gctl.AccessibleName))
                        End If
                    End If
                Next
            End If
        Next
        'listview columns and items
        For Each lvc As ColumnHeader In tlv.Columns()
            ' The arrow has to be found before the header text is replaced, because the translated
            ' header loses it.
            If lvc.Text.Contains("▲") Or lvc.Text.Contains("▼") Then sortedColumn = lvc.Index
            If Not lvc.Tag Is Nothing Then
                If lvc.Tag.ToString.Length > 0 Then lvc.Text = GetWord(lvc.Tag.ToString)
            End If
        Next
        ' Rows are translated from their stored keys: column 2's Tag gives column 3's text and
        ' column 3's Tag gives column 4's; successful rows have an empty key, so the output name
        ' stays.
        For Each lvi As ListViewItem In tlv.Items()
            If Not lvi.SubItems(2).Tag Is Nothing Then
                If lvi.SubItems(2).Tag.ToString.Length > 0 Then lvi.SubItems(3).Text = GetWord(lvi.SubItems(2).Tag.ToString)
            End If
            If Not lvi.SubItems(3).Tag Is Nothing Then
                If lvi.SubItems(3).Tag.ToString.Length > 0 Then lvi.SubItems(4).Text = GetWord(lvi.SubItems(3).Tag.ToString)
                ' Column 2 shows the need_pass word instead of a number for password rows, so it
                ' is translated as well.
                If lvi.SubItems(3).Tag.ToString = "need_pass" Then lvi.SubItems(2).Text = GetWord("need_pass")
            End If
        Next
        ' sortedColumn stays 0 when no header holds an arrow.
        If tlv.Sorting = SortOrder.Ascending Then
            tlv.Columns(sortedColumn).Text &= " ▲"
        Else : tlv.Columns(sortedColumn).Text &= " ▼"
        End If
        'combo boxes items
        cb.Items.Clear()
        ' The editor's list is rebuilt so that its entries are in the current language.
        cb.Items.AddRange({GetWord("all"), GetWord("range")})
        'menu items   
        Dim tsmi As ToolStripMenuItem
        For Each tmp In cms.Items
            If TypeOf tmp Is ToolStripMenuItem Then
                tsmi = tmp
                If Not tsmi.AccessibleDescription Is Nothing Then
                    If tsmi.AccessibleDescription.Length > 0 Then tsmi.Text = GetWord(tsmi.AccessibleDescription)
                End If
            End If
        Next
        'enable autosize
        bRemove.AutoSize = True
        ' Turning AutoSize on again sizes these buttons to their translated text before the layout
        ' below uses their widths.
        bEmpty.AutoSize = True
        bViewOutput.AutoSize = True
        'align those remaining and adjust width
        bEmpty.Left = bRemove.Left + bRemove.Width + 9
        bViewOutput.Left = bEmpty.Left + bEmpty.Width + 9
        rbWord.Left = rbRTF.Left + rbRTF.Width + 9

        tbPath.Left = rbCustomize.Left + rbCustomize.Width + 9
        ' The path box fills the space between the custom-folder option and bSel, and bSel is then
        ' placed just left of bView.
        tbPath.Width = bSel.Left - 1 - tbPath.Left
        bSel.Left = bView.Left - 1 - bSel.Width
        ' adjust listview columns
        Dim gap As Integer = tlv.Width - tlv.Columns(0).Width - tlv.Columns(1).Width - tlv.Columns(2).Width - tlv.Columns(3).Width - tlv.Columns(4).Width
        If gap > 40 Then 'only spread the spare width when there is enough of it
            gap -= 40
            ' The shares add up to the whole gap; for example, with a spare width of 240, 200 is
            ' spread: 60, 24, 36, 40 and 40 pixels.
            tlv.Columns(0).Width += gap * 0.3
            tlv.Columns(1).Width += gap * 0.12
            tlv.Columns(2).Width += gap * 0.18
            tlv.Columns(3).Width += gap * 0.2
            tlv.Columns(4).Width += gap * 0.2
        End If
    End Sub
    Private Sub tlv_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles tlv.ColumnClick
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        For Each lvc As ColumnHeader In tlv.Columns()
            lvc.Text = lvc.Text.Replace(" ▼", "").Replace(" ▲", "")
        Next
        ' The direction flips on every click, even when a different column is clicked, and the
        ' arrow moves to the clicked column.
        If tlv.Sorting = SortOrder.Ascending Then
            tlv.Sorting = SortOrder.Descending
            tlv.Columns(e.Column).Text &= " ▼"
        Else
            tlv.Sorting = SortOrder.Ascending
            tlv.Columns(e.Column).Text &= " ▲"
        End If
        ' Setting a new comparer makes the list sort again with the new column and direction.
        tlv.ListViewItemSorter = New ListViewItemComparer(e.Column, tlv.Sorting)
    End Sub
    Private Sub LoadSettings()
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        ' An empty or missing format defaults to RTF; a value that is neither "RTF" nor "DOC"
        ' leaves the radio buttons as the designer set them.
        If My.Settings.dformat.Length < 1 Then
            rbRTF.Checked = True
        Else
            Select Case My.Settings.dformat
                Case "RTF"
                    rbRTF.Checked = True
                Case "DOC"
                    rbWord.Checked = True
            End Select
        End If

        ' "S" means next to the source file, and any other value is taken as the custom folder
        ' path; an empty value also means the source folder.
        If My.Settings.dpath.Length < 1 Then
            rbSame.Checked = True
        Else
            Select Case My.Settings.dpath
                Case "S"
                    rbSame.Checked = True
                Case Else
                    rbCustomize.Checked = True
                    tbPath.Text = My.Settings.dpath
            End Select
        End If
    End Sub
    Private Sub SaveSettings()
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        ' Writes the same values that LoadSettings reads: "RTF" or "DOC", and "S" or the folder
        ' path.
        Select Case True
            Case rbRTF.Checked
                My.Settings.dformat = "RTF"
            Case rbWord.Checked
                My.Settings.dformat = "DOC"
        End Select

        Select Case True
            Case rbSame.Checked
                My.Settings.dpath = "S"
            Case rbCustomize.Checked
                My.Settings.dpath = tbPath.Text
        End Select

        My.Settings.Save()
    End Sub
    Private Sub Main_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        SaveSettings()
    End Sub
    Private Sub tlv_ColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs) Handles tlv.ColumnWidthChanged
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        tlv_SelectedIndexChanged(tlv, New EventArgs)     'reposition the in-place controls
    End Sub

    Private Sub Me_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If startPath Like "*Debug" Then
        Else : On Error Resume Next
        End If
        ' Files can also come from the third command-line argument, which is read after the form
        ' is shown.
        If GetCommandLineArgs().Length > 2 Then
            ' Its first seven characters are dropped and the rest is split on "|" into paths,
            ' which AddFiles then filters like any other input.
            Dim fns As String() = GetCommandLineArgs()(2).Substring(7).Split("|")
            AddFiles(fns)
        End If
    End Sub

End Class
