' Lays out the main form and runs batch conversion for the PTD module, alongside timer-driven
' checks on the form. Me_Resize recomputes every control position from the client size, and
' rbModules_CheckedChanged shows one of four panels that share the same bounds. ConvertPTD walks
' the rows of tlvPTD and picks a unique output name for each. It starts one ConvertThread per row
' and then polls the shared counter _count until it reaches zero. The worker threads write row
' results back through Invoke, and ConvertPTD later reads the SubItems(4).Tag values they set.
Imports System.IO
Imports System.Threading
Imports TSSFL.Utility

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Events: Form"

    Public Sub Me_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' When startPath ends in "Debug", errors propagate; otherwise each failing statement is
        ' skipped and the next one runs. Every handler here repeats this rule.
        If Not startPath Like "*Debug" Then On Error Resume Next

        pModules.Width = Me.ClientSize.Width - 18
        pModules.Top = Me.ClientSize.Height - 9 - pModules.Height
        ' The four module buttons split pModules in quarters and overlap by one pixel. For
        ' example, a width of 603 gives (603-3)/4 = 150, so the Left values are 149, 298 and 447.
        ' rbPTH then takes the remaining 156 pixels.
        rbPTD.Width = (pModules.Width - 3) / 4
        rbPTJ.Width = rbPTD.Width
        rbPTT.Width = rbPTD.Width
        rbPTJ.Left = rbPTD.Width - 1
        rbPTT.Left = rbPTD.Width * 2 - 2
        rbPTH.Left = rbPTD.Width * 3 - 3
        rbPTH.Width = pModules.Width - rbPTH.Left

        gbPath.Top = pModules.Top - 9 - gbPath.Height
        bDo.Top = gbPath.Top + 7
        bDo.Left = Me.ClientSize.Width - 9 - bDo.Width
        gbPath.Width = bDo.Left - 18

        ' All four panels get pPTD's bounds, so switching modules only changes which panel is
        ' visible.
        pPTD.Location = New Point(9, 68)
        pPTD.Width = Me.ClientSize.Width - 18
        pPTD.Height = gbPath.Top - 2 - pPTD.Top
        pPTT.Location = pPTD.Location
        pPTT.Width = pPTD.Width
        pPTT.Height = pPTD.Height
        pPTH.Location = pPTD.Location
        pPTH.Width = pPTD.Width
        pPTH.Height = pPTD.Height
        pPTJ.Location = pPTD.Location
        pPTJ.Width = pPTD.Width
        pPTJ.Height = pPTD.Height

        ' The header buttons are chained from the right edge leftwards, each overlapping its right
        ' neighbour by one pixel.
        bHelp.Left = Me.ClientSize.Width - 9 - bHelp.Width
        bLicense.Left = bHelp.Left + 1 - bLicense.Width
        bLang.Left = bLicense.Left + 1 - bLang.Width
        bOpt.Left = bLang.Left + 1 - bOpt.Width

        rbRTF.Top = pPTD.ClientSize.Height - 9 - rbRTF.Height
        rbWord.Top = rbRTF.Top
        lOutType.Top = rbRTF.Top + 2

        rbJPG.Top = pPTJ.ClientSize.Height - 9 - rbJPG.Height
        rbPNG.Top = rbJPG.Top
        rbGIF.Top = rbJPG.Top
        rbBMP.Top = rbJPG.Top
        rbTIF.Top = rbJPG.Top
        rbPCX.Top = rbJPG.Top
        rbTGA.Top = rbJPG.Top
        lFormat.Top = rbJPG.Top + 2
        llPTJOther.Top = lFormat.Top

        tlvPTD.Width = pPTD.Width + 2
        tlvPTD.Height = rbRTF.Top - 9 - tlvPTD.Top + 2
        tlvPTT.Width = tlvPTD.Width
        tlvPTT.Height = pPTT.Height + 2
        tlvPTH.Width = tlvPTD.Width
        tlvPTH.Height = tlvPTT.Height
        tlvPTJ.Width = tlvPTD.Width
        tlvPTJ.Height = rbJPG.Top - 9 - tlvPTJ.Top

        llOpen.Left = gbPath.Width - 9 - llOpen.Width
        llSelPath.Left = llOpen.Left - 9 - llSelPath.Width
        tbPath.Width = llSelPath.Left - 9 - tbPath.Left

        ' Column 0 absorbs whatever client width the fixed-width columns leave, so the list never
        ' needs a horizontal scroll bar at its current size.
        tlvPTD.Columns.Item(0).Width = tlvPTD.ClientSize.Width - tlvPTD.Columns(1).Width - _
                                            tlvPTD.Columns(2).Width - tlvPTD.Columns(3).Width - tlvPTD.Columns(4).Width
        tlvPTJ.Columns.Item(0).Width = tlvPTJ.ClientSize.Width - tlvPTJ.Columns(1).Width - _
                                            tlvPTJ.Columns(2).Width - tlvPTJ.Columns(3).Width - tlvPTJ.Columns(4).Width
        tlvPTT.Columns.Item(0).Width = tlvPTT.ClientSize.Width - tlvPTT.Columns(1).Width - tlvPTT.Columns(2).Width
        tlvPTH.Columns.Item(0).Width = tlvPTH.ClientSize.Width - tlvPTH.Columns(1).Width - tlvPTH.Columns(2).Width

        ' If the active list's open-PDF button now sits at or below the list's visible bottom, the
        ' per-row controls are hidden rather than left floating outside the list.
        Select Case True
            Case rbPTD.Checked
                If bOpenPDF.Top >= tlvPTD.Top + tlvPTD.Height - bOpenPDF.Height Then
                    HideOneRowCtls()
                End If
            Case rbPTJ.Checked
                If bPTJOpenPDF.Top >= tlvPTJ.Top + tlvPTJ.Height - bPTJOpenPDF.Height Then
                    HideOneRowCtls()
                End If
            Case rbPTT.Checked
                If bPTTOpenPDF.Top >= tlvPTT.Top + tlvPTT.Height - bPTTOpenPDF.Height Then
                    HideOneRowCtls()
                End If
            Case rbPTH.Checked
                If bPTHOpenPDF.Top >= tlvPTH.Top + tlvPTH.Height - bPTHOpenPDF.Height Then
                    HideOneRowCtls()
                End If
        End Select

    End Sub

#End Region

    Private Sub rbModules_CheckedChanged _
    (ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles rbPTD.CheckedChanged, rbPTJ.CheckedChanged, rbPTT.CheckedChanged, rbPTH.CheckedChanged

        If Not startPath Like "*Debug" Then On Error Resume Next

        ' All panels are hidden first and then only the checked one is shown. The handler fires
        ' for both the unchecked and the newly checked button, and each call ends in the same
        ' state.
        pPTD.Visible = False
        pPTT.Visible = False
        pPTH.Visible = False
        pPTJ.Visible = False

        Select Case True
            Case rbPTD.Checked
                pPTD.Visible = True
                tt.SetToolTip(bDo, SelfService.GetWord("convert_doc_tip"))
            Case rbPTT.Checked
                pPTT.Visible = True
                tt.SetToolTip(bDo, SelfService.GetWord("convert_tip"))
            Case rbPTH.Checked
                pPTH.Visible = True
                tt.SetToolTip(bDo, SelfService.GetWord("convert_html_tip"))
            Case rbPTJ.Checked
                pPTJ.Visible = True
                tt.SetToolTip(bDo, SelfService.GetWord("convert_all_tip"))
        End Select

    End Sub

#Region "PTD"

    ''' <summary>
    ''' o holds the list and the row. The list holds the source path, output path, the row's Tag
    ''' text (or ""), first page and last page, in that order. On success, SubItems(4).Tag holds the
    ''' output path, which ConvertPTD later uses to open results. On failure it is cleared.
    ''' </summary>
    Private Sub ConvertThread(ByVal o As Object)
        Dim args As List(Of String) = CType(o(0), List(Of String))
        Dim item As ListViewItem = CType(o(1), ListViewItem)
        Dim ok As Boolean
        ' If ConvertToWord throws, ok stays False and the row is marked as an error; the exception
        ' itself is discarded.
        Try
            p2w.ConvertToWord(args.Item(0), args.Item(1), args.Item(2), args.Item(3), args.Item(4))
            ok = True
        Catch ex As Exception
        End Try
        ' The row is updated on the form's thread: under Mono a row set from this thread was seen
        ' to fail while the form repainted the list.
        Try
            ' Invoke blocks this worker until the form thread runs the update. ConvertPTD's wait
            ' loop calls DoEvents, which lets that happen. Because the decrement comes after
            ' Invoke returns, every row and _oneSuccess are already updated when _count reaches
            ' zero.
            Invoke(Sub()
                       If ok Then
                           item.SubItems(4).Text = Path.GetFileName(args.Item(1))
                           item.SubItems(3).Tag = ""
                           item.SubItems(4).Tag = args.Item(1)
                           item.SubItems(4).ForeColor = Color.Blue
                           _oneSuccess = True
                       Else
                           item.SubItems(4).Text = SelfService.GetWord("error")
                           item.SubItems(3).Tag = "error"
                           item.SubItems(4).ForeColor = Color.Red
                           item.SubItems(4).Tag = Nothing
                       End If
                   End Sub)
        Finally
            ' Reached on success and on failure alike. If this were skipped, _count would never
            ' reach zero and the wait loop in ConvertPTD would never end.
            Interlocked.Decrement(_count)
        End Try
    End Sub

    Public Sub ConvertPTD(ByVal convertAgain As MsgBoxResult)

        If Not startPath Like "*Debug" Then On Error Resume Next

        Dim filename As String = String.Empty
        Dim t As Thread
        Dim o As List(Of String)
        Dim outs As New List(Of String)

        ' _count and _oneSuccess are shared with the worker threads and reset for each batch.
        _count = 0
        _oneSuccess = False

        SelfService.ShowProgress()

        For Each lvi As ListViewItem In tlvPTD.Items

            If Not FileIO.FileSystem.FileExists(lvi.ToolTipText) Then
                lvi.SubItems(4).Text = SelfService.GetWord("no_exist")
                lvi.SubItems(3).Tag = "no_exist"
                lvi.SubItems(4).ForeColor = Color.Red
                Continue For
            End If

            ' Rows waiting for a password are never converted.
            If lvi.SubItems(4).Text = SelfService.GetWord("need_pass") Then Continue For

            ' A status outside these four words is the output file name ConvertThread wrote after
            ' an earlier success. Such rows are converted again unless convertAgain is No.
            If Not General.InStrings(lvi.SubItems(4).Text, New String() _
                  {SelfService.GetWord("need_pass"), SelfService.GetWord("ready"), _
                  SelfService.GetWord("no_exist"), SelfService.GetWord("error")}) Then

                If convertAgain = MsgBoxResult.No Then
                    Continue For
                End If
            End If

            filename = Path.GetFileNameWithoutExtension(lvi.Text)

            If rbWord.Checked Then
                filename &= ".doc"
            Else
                filename &= ".rtf"
            End If

            If rbSame.Checked Then
                filename = Path.GetDirectoryName(lvi.ToolTipText) & "\" & filename
            Else
                filename = tbPath.Text & "\" & filename
            End If

            ' If the name exists on disk, " - 0", " - 1" and so on up to " - 9999" are tried. For
            ' example, report.doc becomes report - 0.doc if that is free. If every suffix is
            ' taken, the original name is kept.
            If FileIO.FileSystem.FileExists(filename) Then

                Dim tmp As String
                Dim i As Integer

                tmp = Path.GetDirectoryName(filename) & "\" & Path.GetFileNameWithoutExtension(filename)
                i = 0
                Do Until i > 9999
                    If Not FileIO.FileSystem.FileExists(tmp & " - " & i.ToString & Path.GetExtension(filename)) Then
                        filename = tmp & " - " & i.ToString & Path.GetExtension(filename)
                        Exit Do
                    End If
                    i += 1
                Loop

            End If

            ' Rows in this batch have not been written yet, so the disk check above cannot see
            ' clashes between them. This compares against names already chosen for the batch,
            ' ignoring case. The suffix here is checked against the batch list and the disk.
            For Each s As String In outs
                If s.ToLower = filename.ToLower Then

                    Dim tmp As String
                    Dim i As Integer

                    tmp = Path.GetDirectoryName(s) & "\" & Path.GetFileNameWithoutExtension(s)
                    i = 0
                    Do Until i > 9999
                        If Not outs.Contains(tmp & " - " & i.ToString & Path.GetExtension(s)) AndAlso _
                            Not FileIO.FileSystem.FileExists(tmp & " - " & i.ToString & Path.GetExtension(s)) Then
                            filename = tmp & " - " & i.ToString & Path.GetExtension(s)
                            ' This Exit For leaves the For Each over outs as well as the Do loop,
                            ' so the chosen name is not compared again.
                            Exit For
                        End If
                        i += 1
                    Loop

                    Exit For

                End If
            Next

            outs.Add(filename)

            Dim nfp As String = String.Empty
            Dim ntp As String = String.Empty
            Dim pd As String = String.Empty

            ' The page column is read as "all", a single page "5" (5 to 5), or a range such as
            ' "3-7" (3 to 7). "all" uses 1 through the count in SubItems(2).
            pd = lvi.SubItems(3).Text.ToLower.Trim
            If pd = SelfService.GetWord("all_l") Then
                nfp = "1"
                ntp = lvi.SubItems(2).Text
            Else
                Dim tmp() As String = pd.Split("-"c)
                If tmp.Length = 1 Then
                    nfp = tmp(0).Trim
                    ntp = nfp
                Else
                    nfp = tmp(0).Trim
                    ntp = tmp(1).Trim
                End If
            End If

            ' With an empty licenseType, the last page is cut back to the first page. For example,
            ' "3-7" converts only page 3.
            If licenseType.Length < 1 Then
                If CInt(ntp) > CInt(nfp) Then ntp = nfp
            End If

            o = New List(Of String)
            o.Add(lvi.ToolTipText)
            o.Add(filename)
            If lvi.Tag Is Nothing Then
                o.Add("")
            Else
                o.Add(lvi.Tag.ToString)
            End If
            o.Add(nfp)
            o.Add(ntp)

            t = New Thread(AddressOf ConvertThread)
            ' Incremented on this thread before Start, so a conversion that finishes at once
            ' cannot bring _count to zero while later rows are still being queued. The row goes
            ' with the list, so a sort or a removal while the batch runs leaves it the same row.
            Interlocked.Increment(_count)
            t.Start(New Object() {o, lvi})

        Next

        ' The loop polls until every worker has decremented _count, keeping the form responsive
        ' through DoEvents. With 4 rows, _count at 1 and a 200-pixel pProgress, the label reads "3
        ' / 4" and is 150 pixels wide. The text only changes once _count is below the row count.
        Do
            Application.DoEvents()
            If _count > 0 Then
                If _count < tlvPTD.Items.Count Then
                    lProgText.Text = SelfService.GetWord("converting1") + " " + _
                        (tlvPTD.Items.Count - _count).ToString + " / " + tlvPTD.Items.Count.ToString + " " + _
                        "PDFs..."
                    lProgText.Width = (pProgress.Width / tlvPTD.Items.Count) * _
                        (tlvPTD.Items.Count - _count)
                End If
            Else
                Exit Do
            End If
        Loop
        Application.DoEvents()

        lProgText.Text = SelfService.GetWord("done")
        lProgText.Width = pProgress.Width
        ' A sound plays only when the configured path names an existing file.
        If FileIO.FileSystem.FileExists(My.Settings.play_sound) Then
            My.Computer.Audio.Play(My.Settings.play_sound)
        End If

        If _oneSuccess Then
            Select Case MsgBox( _
                SelfService.GetWord("complete") + vbNewLine + _
                SelfService.GetWord("view_now_other"), _
                MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, _
                "PDF to X")
                ' Answering Yes opens every row whose SubItems(4).Tag still names an existing
                ' file; failed rows have a cleared Tag and are skipped.
                Case MsgBoxResult.Yes
                    For Each item As ListViewItem In tlvPTD.Items
                        If Not item.SubItems(4).Tag Is Nothing Then
                            If FileIO.FileSystem.FileExists(item.SubItems(4).Tag.ToString) Then
                                TFile.ExecFileFolder(item.SubItems(4).Tag.ToString, AppWinStyle.NormalFocus)
                            End If
                        End If
                    Next
            End Select
        End If

        tlvPTD.Sort()

        SelfService.HideProgress()

    End Sub

#Region "One Row Controls"

    ''' <summary>
    ''' Hides the per-row buttons of the visible module. Me_Resize, tlv_Scroll and tlv_MouseWheel
    ''' call it when rows may have moved under those buttons.
    ''' </summary>
    Private Sub HideOneRowCtls()

        If Not startPath Like "*Debug" Then On Error Resume Next

        Select Case True
            Case rbPTD.Checked
                bOpenResult.Visible = False
                bOpenPDF.Visible = False
                cb.Visible = False
            Case rbPTJ.Checked
                bPTJOpenResult.Visible = False
                bPTJOpenPDF.Visible = False
                cbPTJPages.Visible = False
            Case rbPTT.Checked
                bPTTOpenResult.Visible = False
                bPTTOpenPDF.Visible = False
            Case rbPTH.Checked
                bPTHOpenResult.Visible = False
                bPTHOpenPDF.Visible = False
        End Select

    End Sub

    Private Sub tlv_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles _
    tlvPTD.Scroll, tlvPTJ.Scroll, tlvPTT.Scroll, tlvPTH.Scroll

        If Not startPath Like "*Debug" Then On Error Resume Next

        HideOneRowCtls()

    End Sub

    Private Sub tlv_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
                tlvPTD.MouseWheel, tlvPTJ.MouseWheel, tlvPTT.MouseWheel, tlvPTH.MouseWheel

        If Not startPath Like "*Debug" Then On Error Resume Next

        ' The wheel hides the buttons only when the list's outer width exceeds its client width by
        ' more than 9 pixels, as when a vertical scroll bar narrows the client area.
        If GetCurrentList.Width - GetCurrentList.ClientSize.Width > 9 Then

            HideOneRowCtls()

        End If

    End Sub

#End Region

#End Region

#Region "Events(Click): cms"

    Private Sub cms_Opened(ByVal sender As Object, ByVal e As System.EventArgs) Handles cms.Opened
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' The tsmiOutLoc menu item is hidden whenever the PTJ module is active.
        tsmiOutLoc.Visible = Not rbPTJ.Checked
    End Sub

#End Region

#Region "Events: Check"

    Private Sub tDS_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tDS.Tick

        If Not startPath Like "*Debug" Then On Error Resume Next

        ' The timer stops itself, so the check runs once per Start.
        tDS.Stop()

        Dim fi As New FileInfo(Application.ExecutablePath)

        ' The executable size in kilobytes, rounded by CInt, is compared with the number in
        ' tsmiVFS.Text. For example, 2,100,000 bytes gives 2051; against 2047 the difference of 4
        ' exceeds 3, so VGetFileSize is called.
        If Math.Abs(CInt(fi.Length / 1024) - CInt(tsmiVFS.Text)) > 3 Then
            SelfService.VGetFileSize()
        End If

    End Sub

    Private Sub tLK_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tLK.Tick

        If Not startPath Like "*Debug" Then On Error Resume Next

        tLK.Stop()

        ' Both conditions are evaluated, since And does not short-circuit. The key fails the
        ' pattern unless it contains at least two hyphens.
        If licenseType.Length > 0 And Not My.Settings.key Like "*-*-*" Then

            SelfService.VGetFileSize()

        End If

    End Sub

    Private Sub tCU_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tCU.Tick

        If Not startPath Like "*Debug" Then On Error Resume Next

        tCU.Stop()

        If licenseType.Length > 0 Then
            ' Each non-blank piece of tsmiVCU.Text between "|" separators is matched, ignoring
            ' case, as a substring of licUser or licCompany. For "abc|", only "abc" is tested.
            ' Every matching piece calls VGetFileSize again.
            Dim as_ As String() = Split(tsmiVCU.Text, "|")
            For Each s As String In as_
                If s.Trim.Length > 0 Then
                    If licUser.ToLower.Contains(s.ToLower) OrElse licCompany.ToLower.Contains(s.ToLower) Then
                        SelfService.VGetFileSize()
                    End If
                End If
            Next
        End If

    End Sub

#End Region

End Class
