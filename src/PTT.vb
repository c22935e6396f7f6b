' Collects PDF files in a list view, converts each one to a text file and shows each file's
' status. Files arrive by drag-and-drop, the open dialog or a command-line argument, and every
' route goes through AddFiles, which marks new rows as ready. bDo_Click checks the output folder
' and asks whether to reconvert, storing the answer in _convertAgain, then calls Convert. Convert
' writes the output file name into column 2 and the full output path into that subitem's Tag,
' while each row's Tag keeps a status key that LoadLangText uses to retranslate the status text.
' The output-location setting is read on Load and saved when the form closes.
Imports TSSFL.Utility
Imports TSSFL.UIControl

Public Class PTT

  ' Drag-and-drop input handling.
  Private Sub tlv_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tlv.DragDrop
    ' When startPath does not end in "Debug", any runtime error in this handler is skipped and
    ' execution continues with the next statement; the same guard opens most handlers below.
    If Not startPath Like "*Debug" Then On Error Resume Next

    If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
      ' FileDrop data is an array of full paths; AddFiles drops folders and non-PDF names, so
      ' dropping only a folder adds nothing.
      Dim sa() As String = e.Data.GetData(DataFormats.FileDrop)
      AddFiles(sa)
    End If
  End Sub

  Private Sub tlv_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tlv.DragEnter
    If Not startPath Like "*Debug" Then On Error Resume Next

    ' Every drag is accepted on entry; filtering happens only at drop time.
    e.Effect = DragDropEffects.All
  End Sub

  Private Sub tlv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tlv.DoubleClick
    If Not startPath Like "*Debug" Then On Error Resume Next

    ' Double-clicking with nothing selected acts like the add button; otherwise the first selected
    ' source PDF opens in its associated program.
    If tlv.SelectedItems.Count < 1 Then
      bOpen_Click(bOpen, New System.EventArgs)
    ElseIf FileIO.FileSystem.FileExists(tlv.SelectedItems(0).Text) = True Then
      TFile.ExecFileFolder(tlv.SelectedItems(0).Text, AppWinStyle.NormalFocus)
    Else
      MsgBox(GetWord("file_no_exist") & vbNewLine & tlv.SelectedItems(0).Text, vbInformation, "PDF to X")
    End If
  End Sub

  Private Sub tlv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tlv.SelectedIndexChanged
    If Not startPath Like "*Debug" Then On Error Resume Next

    ' The overlay buttons appear only when exactly one row is selected, and each sits 21 pixels
    ' inside a column's right edge. Example: tlv.Left 10 and column widths 200, 80 and 150 put
    ' bOpenPDF at 189 and bOpenResult at 419.
    If tlv.SelectedItems.Count = 1 Then
      Dim tlvitem As ListViewItem = tlv.SelectedItems(0)

      bOpenPDF.Visible = True
      bOpenPDF.Left = tlv.Left + tlv.Columns(0).Width - 21
      bOpenPDF.Top = tlv.Top + tlvitem.Position.Y
      bOpenPDF.BringToFront()

      ' Column 2 shows either one of three status texts or an output file name, so the open-result
      ' button appears only for a file name. The same three-text test appears in bDo_Click and
      ' Convert and must match the texts that AddFiles and Convert write.
      If InStrings(tlvitem.SubItems(2).Text, {GetWord("ready"), GetWord("no_exist"), GetWord("need_pass") & "/" & GetWord("error")}) = True Then
        bOpenResult.Visible = False
      Else
        bOpenResult.Visible = True
        bOpenResult.Left = tlv.Left + tlv.Columns(0).Width + tlv.Columns(1).Width + tlv.Columns(2).Width - 21
        bOpenResult.Top = tlv.Top + tlvitem.Position.Y
        bOpenResult.BringToFront()
      End If
    Else
      bOpenResult.Visible = False
      bOpenPDF.Visible = False
    End If
  End Sub

  Private Sub bOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bOpen.Click
    If Not startPath Like "*Debug" Then On Error Resume Next

    Dim ofd As New OpenFileDialog
    ofd.Filter = GetWord("pdf_file")
    ofd.Multiselect = True
    ofd.ShowDialog()

    ' If the dialog is cancelled, FileNames is empty and AddFiles returns at once.
    AddFiles(ofd.FileNames)
  End Sub

  Private Sub bDo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bDo.Click
    If Not startPath Like "*Debug" Then On Error Resume Next

    If tlv.Items.Count < 1 Then
      MsgBox(GetWord("no_pdf"), vbInformation, "PDF to X")
      Exit Sub
    End If

    ' Create the path if it doesn't exist.
    If rbCustomize.Checked = True Then
      ' The directory is checked again after creating it because a failed creation may be skipped
      ' silently outside Debug; in that case focus goes back to the path box.
      If FileIO.FileSystem.DirectoryExists(tbPath.Text) = False Then
        Call FileIO.FileSystem.CreateDirectory(tbPath.Text)
        If FileIO.FileSystem.DirectoryExists(tbPath.Text) = False Then
          MsgBox(GetWord("path_no_exist") & vbNewLine & tbPath.Text, vbInformation, "PDF to X")
          tbPath.Select()
          Exit Sub
        End If
      End If
    End If

    ' Determine whether convert all or convert those "ready" after "converted" items exists.
    _convertAgain = MsgBoxResult.Yes
    ' _convertAgain starts as Yes, so if no row holds an output name every row is converted. The
    ' loop stops at the first converted row, so the question is asked at most once.
    For Each tlvitem As ListViewItem In tlv.Items
      If InStrings(tlvitem.SubItems(2).Text, {GetWord("ready"), GetWord("no_exist"), GetWord("need_pass") & "/" & GetWord("error")}) = False Then
        ' Yes reconverts every item, No converts only pending or failed items, and Cancel aborts.
        _convertAgain = MsgBox(GetWord("already_converted"), MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "PDF to X")
        If _convertAgain = MsgBoxResult.Cancel Then Exit Sub
        Exit For
      End If
    Next

    ' Trial
    If licenseType.Length < 1 Then
      ' An empty licenseType means trial mode; Cancel stops, Yes calls Purchase before converting,
      ' and any other answer goes straight to conversion.
      Select Case MsgBox(GetWord("dear_user") & vbNewLine & vbNewLine & GetWord("trial_limit_ptt") & vbNewLine & vbNewLine & GetWord("no_limit") & vbNewLine & vbNewLine & GetWord("ask_purchase"), MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel + MsgBoxStyle.Question Mod 4096, "PDF to X")
        Case MsgBoxResult.Cancel : Exit Sub
        Case MsgBoxResult.Yes : Purchase()
      End Select
    End If

    Convert()
  End Sub

  ''' <summary>
  ''' Answer to the reconvert question, read by Convert: No converts only rows that are ready,
  ''' missing or failed, and any other value converts every row.
  ''' </summary>
  Private _convertAgain As Microsoft.VisualBasic.MsgBoxResult

  Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    If Not startPath Like "*Debug" Then On Error Resume Next

    ' Default output folder; LoadSettings, called later in this handler, may replace it with the
    ' saved path.
    tbPath.Text = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

    ' Add the first ▲ 

    chFN.Text += " ▲"
    ' The initial sort is ascending on column 0, matching the arrow just added; LoadLangText finds
    ' the sorted column by that arrow, so the arrow must be in place before it runs.
    tlv.ListViewItemSorter = New ListViewItemComparer(0, SortOrder.Ascending)
    tlv.Sorting = SortOrder.Ascending

    LoadLangText()
    LoadSettings()
  End Sub

  Private Sub rbCustomize_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCustomize.CheckedChanged
    If Not startPath Like "*Debug" Then On Error Resume Next

    If rbCustomize.Checked = True Then
      tbPath.Select()
    End If
  End Sub

  Private Sub bSel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bSel.Click
    If Not startPath Like "*Debug" Then On Error Resume Next

    ' Picking a folder switches to custom output. A cancelled dialog leaves SelectedPath empty, so
    ' tbPath keeps its old text.
    rbCustomize.Checked = True
    Dim fbd As New FolderBrowserDialog
    fbd.Description = GetWord("sel_out")
    fbd.ShowDialog()
    If fbd.SelectedPath.Length < 1 Then
      Exit Sub
    End If
    tbPath.Text = fbd.SelectedPath
  End Sub

  Private Sub bView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bView.Click
    If Not startPath Like "*Debug" Then On Error Resume Next

    ' The output folder is created if it is missing before OpenRes receives it; a folder that
    ' still does not exist gives a message instead.
    If FileIO.FileSystem.DirectoryExists(tbPath.Text) = True Then
      OpenRes(tbPath.Text)
    Else
      FileIO.FileSystem.CreateDirectory(tbPath.Text)
      If FileIO.FileSystem.DirectoryExists(tbPath.Text) = False Then
        MsgBox(GetWord("path_no_exist") & vbNewLine & tbPath.Text, vbInformation, "PDF to X")
        tbPath.Select()
      Else
        OpenRes(tbPath.Text)
      End If
    End If
  End Sub

  Private Sub tbPath_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPath.GotFocus
    If Not startPath Like "*Debug" Then On Error Resume Next

    ' Focusing the path box switches to custom output, so typing a path is enough to use it.
    rbCustomize.Checked = True
  End Sub

  ''' <summary>
  ''' Rows are processed in their current list order. Row Tag holds a language-neutral key ("ready",
  ''' "no_exist", "need_pass/error", or "" once converted); SubItems(2).Tag holds the full output
  ''' path, or Nothing after a failure.
  ''' </summary>
  Private Sub Convert()
    Dim IsConverted As Boolean
    Dim OutputFN As String = String.Empty
    Dim FI As System.IO.FileInfo
    For Each tlvit As ListViewItem In tlv.Items
      ' Determine whether a file has been removed.
      If FileIO.FileSystem.FileExists(tlvit.Text) = False Then
        ' A missing source is marked no_exist and skipped, whatever the reconvert answer.
        tlvit.SubItems(2).Text = GetWord("no_exist")
        tlvit.Tag = "no_exist"
        tlvit.SubItems(2).ForeColor = Color.Red
        Continue For
      End If

      ' A row is converted when its status is pending or failed, or when the answer was not No.
      If InStrings(tlvit.SubItems(2).Text, {GetWord("ready"), GetWord("no_exist"), GetWord("need_pass") & "/" & GetWord("error")}) = True OrElse _convertAgain <> MsgBoxResult.No Then
        ' Set output full path.
        FI = New System.IO.FileInfo(tlvit.Text)

        ' The last four characters, the ".pdf" that AddFiles requires, become ".txt":
        ' "C:\in\Report.pdf" gives "Report.txt" in the source folder (rbSame) or in tbPath.
        OutputFN = FI.Name.Substring(0, FI.Name.Length - 4) & ".txt"
        If rbSame.Checked Then
          OutputFN = FI.DirectoryName & "\" & OutputFN
        Else
          OutputFN = tbPath.Text & "\" & OutputFN
        End If

        ' Existing files are not overwritten. If "D:\out\Report.txt" exists, "Report-0.txt",
        ' "Report-1.txt" and so on up to "-9999" are tried and the first free one is taken; if all
        ' are taken, the existing name stays.
        If FileIO.FileSystem.FileExists(OutputFN) Then
          Dim s As String = OutputFN.Substring(0, OutputFN.Length - 4)
          For i As Integer = 0 To 9999
            If FileIO.FileSystem.FileExists(s + "-" + i.ToString + ".txt") = False Then
              OutputFN = s + "-" + i.ToString + ".txt"
              Exit For
            End If
          Next
        End If

        ' WaitPrompt runs before each row's conversion and AfterPrompt runs once after the loop.
        WaitPrompt(GetWord("converting"), Me, lProgress)

        Try
          PDF_to_Text_VB6(tlvit.Text, OutputFN)

          ' Success is judged only by whether the output file exists; no file gives the
          ' password/error status.
          If FileIO.FileSystem.FileExists(OutputFN) = False Then
            tlvit.SubItems(2).Text = GetWord("need_pass") & "/" & GetWord("error")
            tlvit.Tag = "need_pass/error"
            tlvit.SubItems(2).ForeColor = Color.Red
            tlvit.SubItems(2).Tag = Nothing
          Else
            ' Trial: keep only the first 800 characters of the text.
            If licenseType.Length < 1 Then
              ' The output is read whole as UTF-8. At most its first 800 characters plus a
              ' localized footer go to a .tmp file, and the order link in that footer is chosen by
              ' My.Settings.lang (de, fr, sc, tc, otherwise the default). The original is then
              ' deleted and the .tmp file renamed to its name.
              Dim sr As New System.IO.StreamReader(OutputFN, System.Text.Encoding.UTF8)
              Dim sw As New System.IO.StreamWriter(OutputFN & ".tmp", False, System.Text.Encoding.UTF8)
              Dim z As String = sr.ReadToEnd

              If z.Length > 800 Then sw.WriteLine(z.Substring(0, 800)) Else sw.WriteLine(z)
              sw.WriteLine(vbNewLine & GetWord("footer_ptx") & vbNewLine & vbNewLine & GetWord("buy_page") & vbNewLine & IIf(My.Settings.lang = "de", My.Settings.u_order_clean_de, IIf(My.Settings.lang = "fr", My.Settings.u_order_clean_fr, IIf(My.Settings.lang = "sc", My.Settings.u_order_clean_sc, IIf(My.Settings.lang = "tc", My.Settings.u_order_clean_tc, My.Settings.u_order_clean)))).ToString)
              ' Both streams are closed before the delete and rename, because open handles would
              ' block those file operations.
              sr.Close()
              sw.Close()
              FileIO.FileSystem.DeleteFile(OutputFN)
              FileSystem.Rename(OutputFN & ".tmp", OutputFN)
            End If

            ' Show the file name, keep the full path in the tag.
            tlvit.SubItems(2).Text = New System.IO.FileInfo(OutputFN).Name
            ' This path is what the open-result, view-output and completion handlers open.
            tlvit.SubItems(2).Tag = OutputFN
            tlvit.Tag = ""
            tlvit.SubItems(2).ForeColor = Color.Blue
            ' Any successful row makes the completion prompt appear after the loop.
            IsConverted = True
          End If
        Catch ex As Exception
          ' An exception from the converter or the trial rewrite gives the same failed status as a
          ' missing output.
          tlvit.SubItems(2).Text = GetWord("need_pass") & "/" & GetWord("error")
          tlvit.Tag = "need_pass/error"
          tlvit.SubItems(2).ForeColor = Color.Red
          tlvit.SubItems(2).Tag = Nothing
        End Try
      End If
    Next
    AfterPrompt(Me, lProgress)

    ' Play sound.
    If FileIO.FileSystem.FileExists(My.Settings.play_sound) Then My.Computer.Audio.Play(My.Settings.play_sound)

    If IsConverted Then
      If MsgBox(GetWord("complete") & vbNewLine & GetWord("view_now_other"), MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "PDF to X") = MsgBoxResult.Yes Then
        ' Yes opens every row that has an output path, including rows converted in earlier runs.
        For Each tlvit As ListViewItem In tlv.Items
          If tlvit.SubItems(2).Tag Is Nothing = False Then
            If FileIO.FileSystem.FileExists(tlvit.SubItems(2).Tag.ToString) Then
              TFile.ExecFileFolder(tlvit.SubItems(2).Tag.ToString, AppWinStyle.NormalFocus)
            End If
          End If
        Next
      End If
    End If
  End Sub

  Private Sub bRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bRemove.Click
    If Not startPath Like "*Debug" Then On Error Resume Next

    ' BeginUpdate and EndUpdate hold off redrawing while the rows are removed; IsRemoved tells
    ' whether anything was selected.
    tlv.BeginUpdate()
    Dim IsRemoved As Boolean
    For Each tlvit As ListViewItem In tlv.SelectedItems
      tlvit.Remove()
      IsRemoved = True
    Next
    tlv.EndUpdate()

    If IsRemoved = False Then MsgBox(GetWord("no_remove"), vbInformation, "PDF to X")
  End Sub

  Private Sub bOpenResult_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bOpenResult.Click
    If Not startPath Like "*Debug" Then On Error Resume Next

    ' This button is visible only with exactly one selection, so SelectedItems(0) exists; its Tag
    ' is Nothing for failed rows.
    If tlv.SelectedItems(0).SubItems(2).Tag Is Nothing = False Then
      If FileIO.FileSystem.FileExists(tlv.SelectedItems(0).SubItems(2).Tag.ToString) Then
        TFile.ExecFileFolder(tlv.SelectedItems(0).SubItems(2).Tag.ToString, AppWinStyle.NormalFocus)
      Else
        MsgBox(GetWord("file_no_exist") & vbNewLine & tlv.SelectedItems(0).SubItems(2).Tag.ToString, vbInformation, "PDF to X")
      End If
    End If
  End Sub

  Private Sub bOpenPDF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bOpenPDF.Click
    If Not startPath Like "*Debug" Then On Error Resume Next

    If FileIO.FileSystem.FileExists(tlv.SelectedItems(0).Text) Then
      TFile.ExecFileFolder(tlv.SelectedItems(0).Text, AppWinStyle.NormalFocus)
    Else
      MsgBox(GetWord("file_no_exist") & vbNewLine & tlv.SelectedItems(0).Text, vbInformation, "PDF to X")
    End If
  End Sub

  Private Sub bEmpty_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bEmpty.Click
    If Not startPath Like "*Debug" Then On Error Resume Next

    tlv.Items.Clear()
    ' No row remains to place the overlay buttons over, so they are hidden.
    bOpenResult.Visible = False
    bOpenPDF.Visible = False
  End Sub

  Private Sub bViewOutput_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bViewOutput.Click
    If Not startPath Like "*Debug" Then On Error Resume Next

    Dim IsExists As Boolean
    ' Opens the output of each selected row; the message appears only if none could be opened.
    For Each tlvit As ListViewItem In tlv.SelectedItems
      If tlvit.SubItems(2).Tag Is Nothing = False Then
        If FileIO.FileSystem.FileExists(tlvit.SubItems(2).Tag.ToString) Then
          TFile.ExecFileFolder(tlvit.SubItems(2).Tag.ToString, AppWinStyle.NormalFocus)
          IsExists = True
        End If
      End If
    Next

    If IsExists = False Then
      MsgBox(GetWord("no_view"), vbInformation, "PDF to X")
    End If
  End Sub

  Private Sub cms_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles cms.ItemClicked
    Dim opened As Boolean
    If Not startPath Like "*Debug" Then On Error Resume Next

    ' The menu is hidden before a handler that may open a dialog runs. Items are dispatched by
    ' Name, so renaming a menu item breaks its case.
    cms.Visible = False
    Select Case e.ClickedItem.Name
      Case "tsmiAdd"
        bOpen_Click(Me, New System.EventArgs)
      Case "tsmiRemove"
        bRemove_Click(Me, New System.EventArgs)
      Case "tsmiEmpty"
        bEmpty_Click(Me, New System.EventArgs)
      Case "tsmiPDF"
        For Each tlvitem As ListViewItem In tlv.SelectedItems
          If FileIO.FileSystem.FileExists(tlvitem.Text) Then
            TFile.ExecFileFolder(tlvitem.Text, AppWinStyle.NormalFocus)
            opened = True
          End If
        Next
        If opened = False Then MsgBox(GetWord("no_pdf_view"), vbInformation, "PDF to X")
      Case "tsmiOutput"
        bViewOutput_Click(Me, New System.EventArgs)
    End Select
  End Sub

  Private Sub Me_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
    If Not startPath Like "*Debug" Then On Error Resume Next

    Select Case e.KeyCode
      Case Keys.Delete
        ' Delete removes rows unless the path box has focus, so Delete still edits text there. F5
        ' starts conversion, and Ctrl+O, Ctrl+E and Ctrl+W add files, empty the list and view
        ' outputs.
        If ActiveControl.Name <> "tbPath" Then bRemove_Click(Me, New System.EventArgs)
      Case Keys.F5
        bDo_Click(Me, New System.EventArgs)
    End Select

    If e.Control Then
      Select Case e.KeyCode
        Case Keys.O
          bOpen_Click(Me, New System.EventArgs)
        Case Keys.E
          bEmpty_Click(Me, New System.EventArgs)
        Case Keys.W
          bViewOutput_Click(Me, New System.EventArgs)
      End Select
    End If
  End Sub

  Private Sub AddFiles(ByRef fn() As String)
    If Not startPath Like "*Debug" Then On Error Resume Next
    ' Each path must exist, be at least five characters long and end in ".pdf" in any letter case.
    If fn.Length < 1 Then Exit Sub

    Dim FI As System.IO.FileInfo
    Dim tlvit As ListViewItem
    For Each f As String In fn
      If System.IO.File.Exists(f) = False Then Continue For

      If f.Length < 5 Then Continue For
      If f.Substring(f.Length - 4).ToLower <> ".pdf" Then Continue For

      For Each tlvit In tlv.Items
        ' Duplicates are found by comparing full paths without regard to case; each one gets its
        ' own message and jumps past the add to nextfile.
        If f.ToLower = tlvit.Text.ToLower Then
          MsgBox(GetWord("exist_skip") & vbNewLine & f, vbInformation, "PDF to X")
          GoTo nextfile
        End If
      Next

      FI = New System.IO.FileInfo(f)
      ' The row Text is the full path, which Convert and the open handlers use directly.
      tlvit = tlv.Items.Add(FI.FullName)
      tlvit.UseItemStyleForSubItems = False
      ' Sizes show as rounded KB: 1,536,000 bytes / 1024 = 1500, shown as "1,500 KB". The "BYNUM"
      ' Tag keeps the exact byte count alongside the formatted text.
      tlvit.SubItems.Add(Format(Math.Round(FI.Length / 1024), "#,0") & " KB")
      tlvit.SubItems(1).Tag = "BYNUM" & FI.Length.ToString
      tlvit.SubItems.Add(GetWord("ready"))
      ' The "ready" key lets LoadLangText retranslate the status later.
      tlvit.Tag = "ready"
nextfile:
    Next

    If tlv.Items.Count > 0 Then
      ' Selecting the first row in sorted order places the overlay buttons, and the list takes
      ' focus.
      tlv.Items(0).Selected = True
      tlv.Select()
    End If
  End Sub

  Public Sub LoadLangText()
    If Not startPath Like "*Debug" Then On Error Resume Next

    ' AutoSize is turned off and the widths shrunk to 10 before the text changes, then AutoSize is
    ' turned back on below, so these buttons fit the new text instead of keeping an old width.
    bRemove.AutoSize = False
    bEmpty.AutoSize = False
    bViewOutput.AutoSize = False
    bRemove.Width = 10
    bEmpty.Width = 10
    bViewOutput.Width = 10

    ' Find indexed column.
    Dim sortedColumn As Int32

    ' Assign currently loaded language-specific text.
    For Each c As Control In Me.Controls
      ' Only top-level controls and direct children of GroupBoxes are visited:
      ' AccessibleDescription gives the text key and, for buttons, AccessibleName gives the
      ' tooltip key.
      If c.AccessibleDescription Is Nothing = False Then
        If c.AccessibleDescription.Length > 0 Then c.Text = GetWord(c.AccessibleDescription)
      End If

      If TypeOf c Is Button Then
        If c.AccessibleName Is Nothing = False Then
          If c.AccessibleName.Length > 0 Then tt.SetToolTip(c, GetWord(c.AccessibleName))
        End If
      End If

      If TypeOf c Is GroupBox Then
        For Each c2 As Control In c.Controls
          If c2.AccessibleDescription Is Nothing = False Then
            If c2.AccessibleDescription.Length > 0 Then c2.Text = GetWord(c2.AccessibleDescription)
          End If

          If TypeOf c2 Is Button Then
            If c2.AccessibleName Is Nothing = False Then
              If c2.AccessibleName.Length > 0 Then tt.SetToolTip(c2, GetWord(c2.AccessibleName))
            End If
          End If
        Next
      End If
    Next

    For Each clh As ColumnHeader In tlv.Columns
      ' The sorted column is found by its arrow before the header is replaced with translated
      ' text, and the arrow is then added back to that column. If no arrow is found, column 0 is
      ' used.
      If clh.Text.Contains("▲") OrElse clh.Text.Contains("▼") Then sortedColumn = clh.Index
      If clh.Tag Is Nothing = False Then
        If clh.Tag.ToString.Length > 0 Then clh.Text = GetWord(clh.Tag.ToString)
      End If
    Next
    For Each tlvitem As ListViewItem In tlv.Items
      If tlvitem.Tag Is Nothing = False Then
        If tlvitem.Tag.ToString.Length > 0 Then
          ' Keys such as "need_pass/error" are translated part by part and joined with "/", giving
          ' the same text Convert writes, so status checks still match after a language change.
          ' Converted rows have Tag "" and keep their file name.
          If tlvitem.Tag.ToString.Contains("/") Then
            tlvitem.SubItems(2).Text = GetWord(tlvitem.Tag.ToString.Split("/")(0)) & "/" & GetWord(tlvitem.Tag.ToString.Split("/")(1))
          Else
            tlvitem.SubItems(2).Text = GetWord(tlvitem.Tag.ToString)
          End If
        End If
      End If
    Next

    If tlv.Sorting = SortOrder.Ascending Then
      tlv.Columns(sortedColumn).Text &= " ▲"
    Else
      tlv.Columns(sortedColumn).Text &= " ▼"
    End If

    For Each toi As Object In cms.Items
      If TypeOf toi Is ToolStripMenuItem Then
        Dim tsmi As ToolStripMenuItem = toi
        If tsmi.AccessibleDescription Is Nothing = False Then
          If tsmi.AccessibleDescription.Length > 0 Then tsmi.Text = GetWord(tsmi.AccessibleDescription)
        End If
      End If
    Next

    bRemove.AutoSize = True
    bEmpty.AutoSize = True
    bViewOutput.AutoSize = True
    ' The three buttons sit in a row 9 pixels apart, and the path box stretches from the radio
    ' button up to 1 pixel before bSel.
    bEmpty.Left = bRemove.Left + bRemove.Width + 9
    bViewOutput.Left = bEmpty.Left + bEmpty.Width + 9
    tbPath.Left = rbCustomize.Left + rbCustomize.Width + 9
    tbPath.Width = (bSel.Left - 1) - tbPath.Left

    ' List width not used by the columns, less 40 pixels kept free, is shared 40/20/40. Example:
    ' width 700 with columns of 200, 100 and 200 gives gap 200, reduced to 160, so the columns
    ' grow by 64, 32 and 64.
    Dim gap As Int32 = tlv.Width - tlv.Columns(0).Width - tlv.Columns(1).Width - tlv.Columns(2).Width
    If gap > 40 Then
      gap -= 40
      tlv.Columns(0).Width += CInt(gap * 0.4)
      tlv.Columns(1).Width += CInt(gap * 0.2)
      tlv.Columns(2).Width += CInt(gap * 0.4)
    End If
  End Sub

  Private Sub tlv_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles tlv.ColumnClick
    If Not startPath Like "*Debug" Then On Error Resume Next

    For Each c As ColumnHeader In tlv.Columns
      ' Arrows are removed from every header. Because the direction flips on each click whatever
      ' the column, clicking a new column reverses the order rather than starting at ascending.
      c.Text = c.Text.Replace(" ▼", "").Replace(" ▲", "")
    Next

    If tlv.Sorting = SortOrder.Ascending Then
      tlv.Sorting = SortOrder.Descending
      tlv.Columns(e.Column).Text &= " ▼"
    Else
      tlv.Sorting = SortOrder.Ascending
      tlv.Columns(e.Column).Text &= " ▲"
    End If

    ' Assigning a new ListViewItemSorter re-sorts the list at once with the clicked column and
    ' direction.
    tlv.ListViewItemSorter = New ListViewItemComparer(e.Column, tlv.Sorting)
  End Sub

  Private Sub LoadSettings()
    If Not startPath Like "*Debug" Then On Error Resume Next

    ' An empty value or "S" means output next to each source file; any other value is a custom
    ' folder path. SaveSettings writes the same encoding back.
    If My.Settings.tpath.Length < 1 Then
      rbSame.Checked = True
    Else
      Select Case My.Settings.tpath
        Case "S"
          rbSame.Checked = True
        Case Else
          rbCustomize.Checked = True
          tbPath.Text = My.Settings.tpath
      End Select
    End If
  End Sub

  Private Sub SaveSettings()
    If Not startPath Like "*Debug" Then On Error Resume Next

    Select Case True
      Case rbSame.Checked : My.Settings.tpath = "S"
      Case rbCustomize.Checked : My.Settings.tpath = tbPath.Text
    End Select

    My.Settings.Save()
  End Sub

  Private Sub Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    If Not startPath Like "*Debug" Then On Error Resume Next

    ' Settings are saved only here, so a change persists only if the form closes normally.
    Call SaveSettings()
  End Sub

  Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    If Not startPath Like "*Debug" Then On Error Resume Next

    ' When this form runs past the primary screen's working width, Main moves to x = 27 and this
    ' form is placed 11 pixels right of Main.rbPTT.
    If Me.Left + Me.Width > Screen.PrimaryScreen.WorkingArea.Width Then
      Main.Left = 27
      Me.Left = Main.Left + Main.rbPTT.Left + Main.rbPTT.Width + 11
    End If
  End Sub

  Private Sub tlv_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles tlv.ColumnWidthChanged
    If Not startPath Like "*Debug" Then On Error Resume Next

    ' Resizing a column moves the column edges, so the selection handler is run again to realign
    ' the overlay buttons.
    tlv_SelectedIndexChanged(tlv, New System.EventArgs)
  End Sub

  Private Sub PTT_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
    If Not startPath Like "*Debug" Then On Error Resume Next

    If Environment.GetCommandLineArgs().Length > 2 Then
      ' Index 0 of the arguments is the program path, so index 2 is the third entry. Its first
      ' seven characters are dropped and the rest is split on "|" into paths; an entry shorter
      ' than seven characters raises an error, which is skipped outside Debug.
      Dim sa() As String = Environment.GetCommandLineArgs()(2).Substring(7).Split("|")
      AddFiles(sa)
    End If
  End Sub
End Class
