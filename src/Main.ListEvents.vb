' Handles the main form's events for the four converter lists (tlvPTD, tlvPTJ, tlvPTT, tlvPTH):
' placing row buttons and a page-range box over the selected item, sorting on header clicks,
' keyboard shortcuts, saving and restoring option choices, and starting a conversion. The lists
' come in pairs with the same row layout. PTD and PTJ hold the page count or password state in
' subitem 2, the range in 3 and the status in 4, while PTT and PTH hold the status in 2. The sort
' and column-resize handlers set _sorting and _chgColWid, and the selection handler reads them to
' skip work. Unless the start path ends in Debug, each handler runs under On Error Resume Next, so
' a failing statement is skipped and the next one runs.
Option Explicit On
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Drawing.Imaging.ImageFormat
Imports System.Threading.Thread
Imports System.Runtime.InteropServices
Imports System.Threading.ApartmentState
Imports TSSFL.Utility.General
Imports TSSFL.GraphicsIO
Imports TSSFL.UIControl

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Places the per-row overlay controls (open-PDF button, open-result button and, for PTD/PTJ, a
    ''' page-range combo) over the single selected item, using the item position plus column widths
    ''' to find pixel offsets. Any other selection count hides them.
    ''' </summary>
    Private Sub tlv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles tlvPTD.SelectedIndexChanged, tlvPTJ.SelectedIndexChanged, tlvPTT.SelectedIndexChanged, _
        tlvPTH.SelectedIndexChanged
        If startPath Like "*Debug" = False Then On Error Resume Next
        Dim ctl As TListView = CType(sender, TListView)

        ' During a header-click sort the rows move, so the overlays are hidden rather than placed
        ' at positions that are about to change.
        If _sorting Then
            HideOneRowCtls()
            Exit Sub
        End If

        Select Case ctl.Name
            Case "tlvPTD", "tlvPTJ"
                ' The PTD and PTJ lists share one layout, so the matching set of overlay controls
                ' is picked by list name and the code below serves both.
                Dim bPdf As Button = IIf(ctl.Name = "tlvPTD", bOpenPDF, bPTJOpenPDF)
                Dim bResult As Button = IIf(ctl.Name = "tlvPTD", bOpenResult, bPTJOpenResult)
                Dim cbPages As ComboBox = IIf(ctl.Name = "tlvPTD", cb, cbPTJPages)

                If ctl.SelectedItems.Count = 1 Then
                    With ctl.SelectedItems(0)
                        bPdf.Visible = True
                        ' The button sits against the right edge of column 0. For example, with
                        ' the list at Left 10, the item at X 0 and column 0 at 200 px, Left
                        ' becomes 10 + 0 + 200 - 29 = 181.
                        bPdf.Left = ctl.Left + .Position.X + ctl.Columns(0).Width - 29
                        bPdf.Top = ctl.Top + .Position.Y + 1
                        bPdf.BringToFront()
                        ' A row whose subitem 2 shows the password-needed word has no known page
                        ' count, so no range or result control is offered.
                        If .SubItems(2).Text = GetWord("need_pass") Then
                            cbPages.Visible = False
                            bResult.Visible = False
                            ' When called from the resize handler or during removal, only the
                            ' layout is refreshed, so the password dialog does not pop up.
                            If _chgColWid OrElse _removing Then Exit Sub
                            InputPwd.ShowDialog(Me)
                        Else
                            cbPages.Visible = True
                            ' The combo starts where column 3 begins (the sum of columns 0–2, less
                            ' 3 px) and is exactly column 3 wide, so it covers the range cell.
                            cbPages.Left = ctl.Left + .Position.X + ctl.Columns(0).Width + ctl.Columns(1).Width + ctl.Columns(2).Width - 3
                            cbPages.Top = ctl.Top + .Position.Y + 1
                            cbPages.Width = ctl.Columns(3).Width
                            cbPages.Text = ctl.SelectedItems(0).SubItems(3).Text
                            cbPages.BringToFront()

                            ' A result button appears only when the status column holds something
                            ' other than the four not-yet-converted states, i.e. after a
                            ' conversion produced output.
                            If InStrings(.SubItems(4).Text, GetWord("need_pass"), GetWord("ready"), GetWord("no_exist"), GetWord("error")) Then
                                bResult.Visible = False
                            Else
                                bResult.Visible = True
                                ' The result button is right-aligned inside column 4, 29 px in
                                ' from the end of the first five columns.
                                bResult.Left = ctl.Left + .Position.X + ctl.Columns(0).Width + ctl.Columns(1).Width + _
                                                   ctl.Columns(2).Width + ctl.Columns(3).Width + ctl.Columns(4).Width - 29
                                bResult.Top = ctl.Top + .Position.Y + 1
                                bResult.BringToFront()
                            End If
                        End If
                    End With
                Else
                    HideOneRowCtls()
                End If
            Case "tlvPTT", "tlvPTH"
                Dim bPdf As Button = IIf(ctl.Name = "tlvPTT", bPTTOpenPDF, bPTHOpenPDF)
                Dim bResult As Button = IIf(ctl.Name = "tlvPTT", bPTTOpenResult, bPTHOpenResult)

                If ctl.SelectedItems.Count = 1 Then
                    With ctl.SelectedItems(0)
                        bPdf.Visible = True
                        bPdf.Left = ctl.Left + .Position.X + ctl.Columns(0).Width - 25
                        bPdf.Top = ctl.Top + .Position.Y
                        bPdf.BringToFront()

                        ' These lists keep the status in subitem 2, and one of their states is the
                        ' combined text "need_pass/error" rather than two separate words.
                        If InStrings(.SubItems(2).Text, GetWord("ready"), GetWord("no_exist"), GetWord("need_pass") & "/" & GetWord("error")) Then
                            bResult.Visible = False
                        Else
                            bResult.Visible = True
                            bResult.Left = ctl.Left + .Position.X + ctl.Columns(0).Width + ctl.Columns(1).Width + ctl.Columns(2).Width - 25
                            bResult.Top = ctl.Top + .Position.Y
                            bResult.BringToFront()
                        End If
                    End With
                Else
                    HideOneRowCtls()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts map onto existing buttons through PerformClick, so each key runs the same
    ''' handler as the mouse.
    ''' </summary>
    Private Sub Me_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If startPath Like "*Debug" = False Then On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Delete
                ' Delete is left to the text-entry controls (path box, page combos, numeric boxes)
                ' so it edits text there instead of removing list rows.
                If InStrings(ActiveControl.Name, "tbPath", "cb", "cbPTJPages", "nudRes", "nudDegree") Then Exit Sub
                bRemove.PerformClick()
            Case Keys.F5 : bDo.PerformClick()
            ' Windows raises HelpRequested for F1 by itself; Mono's Windows Forms does not.
            Case Keys.F1 : If Type.GetType("Mono.Runtime") IsNot Nothing Then OnHelpRequested(New HelpEventArgs(MousePosition))
        End Select
        ' Ctrl combinations are checked after the plain keys, so Ctrl+Delete and Ctrl+F5 also
        ' trigger the plain-key actions.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.O : bOpen.PerformClick()
                Case Keys.E : bEmpty.PerformClick()
                Case Keys.W : bViewOutput.PerformClick()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Resizing a column moves the cells the overlays sit on, so the selection handler is re-run to
    ''' reposition them. The flag tells it to skip the password dialog.
    ''' </summary>
    Private Sub tlv_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangedEventArgs) _
        Handles tlvPTD.ColumnWidthChanged, tlvPTJ.ColumnWidthChanged, tlvPTT.ColumnWidthChanged, tlvPTH.ColumnWidthChanged
        If startPath Like "*Debug" = False Then On Error Resume Next
        _chgColWid = True
        tlv_SelectedIndexChanged(sender, New System.EventArgs)
        _chgColWid = False
    End Sub

    ''' <summary>
    ''' Stores each radio group as a short code. Output folder "S" means the source folder, and any
    ''' other value is the custom path text. LoadSettings reads the same codes back.
    ''' </summary>
    Private Sub SaveSettings()
        If startPath Like "*Debug" = False Then On Error Resume Next
        Select Case True
            Case rbRTF.Checked : My.Settings.dformat = "RTF"
            Case rbWord.Checked : My.Settings.dformat = "DOC"
        End Select
        Select Case True
            Case rbJPG.Checked : My.Settings.jformat = "JPG"
            Case rbPNG.Checked : My.Settings.jformat = "PNG"
            Case rbGIF.Checked : My.Settings.jformat = "GIF"
            Case rbBMP.Checked : My.Settings.jformat = "BMP"
            Case rbTIF.Checked : My.Settings.jformat = "TIF"
            Case rbPCX.Checked : My.Settings.jformat = "PCX"
            Case rbTGA.Checked : My.Settings.jformat = "TGA"
        End Select
        Select Case True
            Case rbSame.Checked : My.Settings.out_path = "S"
            Case rbCustomize.Checked : My.Settings.out_path = tbPath.Text
        End Select
        Select Case True
            Case rbPTD.Checked : My.Settings.last_module = "PTD"
            Case rbPTJ.Checked : My.Settings.last_module = "PTJ"
            Case rbPTT.Checked : My.Settings.last_module = "PTT"
            Case rbPTH.Checked : My.Settings.last_module = "PTH"
        End Select
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Toggles between ascending and descending on each header click and marks only the clicked
    ''' header with an arrow. The sorter applies to whichever list GetCurrentList returns.
    ''' </summary>
    Private Sub tlv_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) _
        Handles tlvPTD.ColumnClick, tlvPTJ.ColumnClick, tlvPTT.ColumnClick, tlvPTH.ColumnClick
        If startPath Like "*Debug" = False Then On Error Resume Next
        Dim tlv As TListView
        ' Raised so that selection changes fired while items are reordered only hide the overlays.
        _sorting = True
        tlv = GetCurrentList()

        'Remove sort indicator from the previous column.
        For Each chPre As ColumnHeader In tlv.Columns
            ' Arrows are stripped from every header first, so only one column ever shows a sort
            ' mark.
            chPre.Text = chPre.Text.Replace(" ▼", "").Replace(" ▲", "")
        Next

        If tlv.Sorting = SortOrder.Ascending Then
            tlv.Sorting = SortOrder.Descending
            tlv.Columns(e.Column).Text &= " ▼"     'Add sort indicator to the current column.
        Else
            tlv.Sorting = SortOrder.Ascending
            tlv.Columns(e.Column).Text &= " ▲"     'Add sort indicator to the current column.
        End If

        'Set up the ListView Item Sorter.
        tlv.ListViewItemSorter = New ListViewItemComparer(e.Column, tlv.Sorting)
        _sorting = False
    End Sub

    ''' <summary>
    ''' Restores the radio groups from the codes SaveSettings wrote. An empty document format or
    ''' output path falls back to RTF or the source folder, and an unknown image format or module
    ''' falls back to JPG or PTD.
    ''' </summary>
    Private Sub LoadSettings()
        If startPath Like "*Debug" = False Then On Error Resume Next
        If My.Settings.dformat.Length < 1 Then
            rbRTF.Checked = True
        Else
            Select Case My.Settings.dformat
                Case "RTF" : rbRTF.Checked = True
                Case "DOC" : rbWord.Checked = True
            End Select
        End If

        Select Case My.Settings.jformat
            Case "JPG" : rbJPG.Checked = True
            Case "PNG" : rbPNG.Checked = True
            Case "GIF" : rbGIF.Checked = True
            Case "BMP" : rbBMP.Checked = True
            Case "TIF" : rbTIF.Checked = True
            Case "PCX" : rbPCX.Checked = True
            Case "TGA" : rbTGA.Checked = True
            Case Else : rbJPG.Checked = True
        End Select

        If My.Settings.out_path.Length < 1 Then
            rbSame.Checked = True
        Else
            Select Case My.Settings.out_path
                Case "S" : rbSame.Checked = True
                Case Else
                    rbCustomize.Checked = True
                    tbPath.Text = My.Settings.out_path
            End Select
        End If

        Select Case My.Settings.last_module
            Case "PTJ" : rbPTJ.Checked = True
            Case "PTT" : rbPTT.Checked = True
            Case "PTH" : rbPTH.Checked = True
            Case Else : rbPTD.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Checks the list and output folder, asks whether to redo converted rows, shows the trial
    ''' notice when no license is set, then hands the Yes/No answer to ConvertPTX.
    ''' </summary>
    Private Sub bDo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bDo.Click
        If startPath Like "*Debug" = False Then On Error Resume Next
        Dim tlv As TListView

        tlv = GetCurrentList()
        If tlv.Items.Count < 1 Then
            MsgBox(GetWord("no_pdf"), MsgBoxStyle.Information, "PDF to X")
            Exit Sub
        End If

        ' A missing custom folder is created on the spot. Conversion stops only if it still does
        ' not exist afterwards.
        If rbCustomize.Checked = True AndAlso Not DirectoryExists(tbPath.Text) Then
            CreateDirectory(tbPath.Text)
            If Not DirectoryExists(tbPath.Text) Then
                MsgBox(GetWord("path_no_exist") & vbCrLf & tbPath.Text, MsgBoxStyle.Information, "PDF to X")
                tbPath.Select()
                Exit Sub
            End If
        End If
        ' Yes is the default passed on when no row has been converted before.
        _convertAgain = MsgBoxResult.Yes

        If InStrings(tlv.Name, "tlvPTD", "tlvPTJ") Then
            For Each li As ListViewItem In tlv.Items
                ' The first row whose status is not one of the unconverted states triggers a
                ' single question for the whole list. Cancel aborts, and Yes or No is kept for
                ' ConvertPTX.
                If Not InStrings(li.SubItems(4).Text, GetWord("need_pass"), GetWord("ready"), GetWord("no_exist"), GetWord("error")) Then
                    _convertAgain = MsgBox(GetWord("already_converted"), MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "PDF to X")
                    If _convertAgain = MsgBoxResult.Cancel Then Exit Sub
                    Exit For
                End If
            Next
        Else
            For Each li As ListViewItem In tlv.Items
                If Not InStrings(li.SubItems(2).Text, GetWord("ready"), GetWord("no_exist"), GetWord("need_pass") & "/" & GetWord("error")) Then
                    _convertAgain = MsgBox(GetWord("already_converted"), MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "PDF to X")
                    If _convertAgain = MsgBoxResult.Cancel Then Exit Sub
                    Exit For
                End If
            Next
        End If

        ' An empty licenseType selects the trial path, where each module shows its own limit
        ' message.
        If licenseType.Length < 1 Then
            Dim str As String = String.Empty

            Select Case True
                Case rbPTD.Checked : str = GetWord("trial_limit")
                Case rbPTT.Checked : str = GetWord("trial_limit_ptt")
                Case rbPTJ.Checked : str = GetWord("trial_limit_ptj")
                Case rbPTH.Checked
                    ' The PTH module allows six runs counted in My.Settings.files. At six or more
                    ' it only offers purchase and never converts.
                    If My.Settings.files >= 6 Then
                        If MsgBox(GetWord("dear_user") & vbCrLf & vbCrLf & GetWord("pth_run_out") & vbCrLf & vbCrLf & GetWord("ask_purchase"), MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "PDF to X") = MsgBoxResult.Yes Then Purchase(False)
                        Exit Sub
                    End If
            End Select
            Dim opt As MsgBoxResult
            If rbPTH.Checked Then
                ' The remaining count is 6 minus the stored count. For example, 4 recorded runs
                ' shows 2 left.
                opt = MsgBox(GetWord("dear_user") & vbCrLf & vbCrLf & GetWord("pth_left") & (6 - My.Settings.files).ToString & vbCrLf & vbCrLf & GetWord("ask_purchase"), MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "PDF to X")
            Else
                opt = MsgBox(GetWord("dear_user") & vbCrLf & vbCrLf & str & vbCrLf & vbCrLf & GetWord("no_limit") & vbCrLf & vbCrLf & GetWord("ask_purchase"), MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "PDF to X")
            End If

            Select Case opt
                Case MsgBoxResult.Cancel : Exit Sub
                Case MsgBoxResult.Yes : Purchase(False)
            End Select
        Else
            ' Compares the executable's size in KB with the number shown in tsmiVFS. For example,
            ' 2050 against 2046 differs by 4, which exceeds 3 and calls VGetFileSize.
            If Math.Abs(CInt(New IO.FileInfo(Application.ExecutablePath).Length / 1024) - CInt(tsmiVFS.Text)) > 3 Then VGetFileSize()
        End If

        ConvertPTX(_convertAgain)
    End Sub

    Private Sub tlv_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) _
        Handles tlvPTD.DragEnter, tlvPTJ.DragEnter, tlvPTT.DragEnter, tlvPTH.DragEnter
        If startPath Like "*Debug" = False Then On Error Resume Next
        ' Every drag is accepted over any list, so dropping is allowed regardless of data type.
        e.Effect = DragDropEffects.All
    End Sub

    ''' <summary>
    ''' Validates the page range typed for the selected row against its page count in subitem 2. The
    ''' result is written to the range cell, and a tag of "all" marks an all-pages choice.
    ''' </summary>
    Private Sub cbPages_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cb.LostFocus, cbPTJPages.LostFocus
        If startPath Like "*Debug" = False Then On Error Resume Next
        Dim tlv As TListView = GetCurrentList()
        ' PTD edits go through cb and PTJ edits through cbPTJPages, matching the combo chosen in
        ' the selection handler.
        Dim str As String = IIf(tlv.Name = "tlvPTD", cb.Text, cbPTJPages.Text).ToString
        If CheckPagesRange(str, CInt(tlv.SelectedItems(0).SubItems(2).Text)) Then
            tlv.SelectedItems(0).SubItems(3).Text = str
            If tlv.SelectedItems(0).SubItems(3).Text = GetWord("all") Then
                tlv.SelectedItems(0).SubItems(2).Tag = "all"
            Else
                tlv.SelectedItems(0).SubItems(2).Tag = String.Empty
            End If
        Else
            MsgBox(GetWord("invalid_range") & vbCrLf & GetWord("start_end"), MsgBoxStyle.Information, "PDF to X")
            ' An invalid entry resets the shown range, its tag and the box to all pages.
            tlv.SelectedItems(0).SubItems(3).Text = GetWord("all")
            tlv.SelectedItems(0).SubItems(2).Tag = "all"
            CType(sender, ComboBox).Text = GetWord("all")
        End If
    End Sub

    ''' <summary>
    ''' Choosing the custom-folder option moves focus to the path box. Together with tbPath_GotFocus
    ''' this links the two both ways without looping, since re-checking a checked radio button
    ''' raises no CheckedChanged.
    ''' </summary>
    Private Sub rbCustomize_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCustomize.CheckedChanged
        If startPath Like "*Debug" = False Then On Error Resume Next
        If rbCustomize.Checked = True Then
            tbPath.Select()
        End If
    End Sub

    ''' <summary>
    ''' Clicking or tabbing into the path box selects the custom-folder option, so typing a path
    ''' always means it will be used.
    ''' </summary>
    Private Sub tbPath_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPath.GotFocus
        If startPath Like "*Debug" = False Then On Error Resume Next
        rbCustomize.Checked = True
    End Sub

End Class
