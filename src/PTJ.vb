' Turns a list of PDF files into image files with a chosen format, resolution, rotation and colour
' depth, all driven from one window. Files enter the list view through the open dialog, drag and
' drop or the command line, all by way of AddFiles. Each row keeps its state in sub-item texts and
' tags, and LoadLangText reads those tags back to re-translate the rows; tlv_SelectedIndexChanged
' floats two buttons and a range combo over the selected row. bDo_Click checks the output folder
' and asks once about rows already converted and about trial mode, then Convert exports each file
' through SelfService into a staging folder, passes the images through header, footer, rotation,
' watermark and GIF stages, renames them and moves them out. Settings are loaded in Me_Load and
' saved when the form closes, and every method except Convert turns on On Error Resume Next unless
' the start path ends in "Debug".
Imports System.IO
Imports TSSFL.Utility
Imports TSSFL.UIControl

Partial Public Class PTJ
    Inherits Form
#Region "變數宣告"
    ''' <summary>
    ''' Holds the answer to the single "already converted" question in bDo_Click. Convert re-exports
    ''' a row that already has a result folder only when this is not No. It is reset to Yes before
    ''' each run, so a run with no converted rows converts everything.
    ''' </summary>
    Private _convertAgain As MsgBoxResult '轉換是否覆蓋
    ''' <summary>
    ''' True only while bRemove_Click deletes rows, so the selection changes caused by removal do
    ''' not open the password dialog for a locked row.
    ''' </summary>
    Private _remove As Boolean '是否於移除
#End Region

    '列表區雙擊開啟檔案
    Private Sub tlv_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles tlv.DoubleClick
        ' When the start path does not match "*Debug", a failing statement is skipped and the next
        ' one runs; otherwise the exception surfaces. The same line opens every method here except
        ' Convert.
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Double-clicking with nothing selected acts like the open button; otherwise the row's PDF
        ' is opened.
        If tlv.SelectedItems.Count < 1 Then
            bOpen_Click(bOpen, New EventArgs)
        Else
            ' ToolTipText holds the full path set in AddFiles; the visible item text is only the
            ' file name.
            If FileIO.FileSystem.FileExists(tlv.SelectedItems(0).ToolTipText) Then
                TFile.ExecFileFolder(tlv.SelectedItems(0).ToolTipText, AppWinStyle.NormalFocus)
            Else
                MsgBox(GetWord("file_no_exist") & vbCrLf & tlv.SelectedItems(0).ToolTipText, vbInformation, "PDF to X")
            End If
        End If
    End Sub
    '拖曳加檔
    Private Sub tlv_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tlv.DragDrop
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Only file-list drops are taken; AddFiles then drops non-PDF, missing and duplicate
        ' paths.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim files() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
            AddFiles(files)
        End If
    End Sub
    Private Sub tlv_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tlv.DragEnter
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Accepting every effect on entry is what allows the DragDrop handler to run at all.
        e.Effect = DragDropEffects.All
    End Sub
    '處理清單選取項目之後的高亮控件、文字處理
    Private Sub tlv_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tlv.SelectedIndexChanged
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        Dim lvi As ListViewItem

        ' The overlays appear only for a single selection; none or several selected rows hide all
        ' three.
        If tlv.SelectedItems.Count = 1 Then
            lvi = tlv.SelectedItems(0)
            bOpenPDF.Visible = True
            ' Puts the open-PDF button against the right edge of column 0 on the selected row.
            ' Example: tlv.Left 10, column 0 width 200 and button width 24 give Left = 10 + 200 -
            ' 24 + 1 = 187.
            bOpenPDF.Left = tlv.Left + tlv.Columns(0).Width - bOpenPDF.Width + 1
            bOpenPDF.Top = tlv.Top + lvi.Position.Y + 1
            bOpenPDF.BringToFront()

            ' Column 2 holds the page count, or the localized need-password word when GetPages
            ' returned -1 in AddFiles. Such rows take no range and have no result, so both
            ' overlays are hidden.
            If lvi.SubItems(2).Text = GetWord("need_pass") Then
                cb.Visible = False
                bOpenResult.Visible = False

                ' Skipped during removal so that deleting rows does not open the dialog for each
                ' locked row the selection passes over.
                If Not _remove Then
                    InputPwd.ShowDialog(Me)
                End If
            Else
                cb.Visible = True
                ' The range combo covers column 3 exactly: its left edge is the sum of the widths
                ' of columns 0 to 2, and its width is column 3's width.
                cb.Left = tlv.Left + tlv.Columns(0).Width + tlv.Columns(1).Width + tlv.Columns(2).Width + 1
                cb.Top = tlv.Top + lvi.Position.Y + 1
                cb.Width = tlv.Columns(3).Width
                cb.Text = tlv.SelectedItems(0).SubItems(3).Text
                cb.BringToFront()

                ' Column 4 shows one of these four status words until a conversion succeeds, after
                ' which it shows the output folder's name. Only then is there a result to open.
                If InStrings(lvi.SubItems(4).Text, New String() {GetWord("need_pass"), GetWord("ready"), GetWord("no_exist"), GetWord("error")}) Then
                    bOpenResult.Visible = False
                Else
                    bOpenResult.Visible = True
                    ' The open-result button is right-aligned to the end of column 4, in the same
                    ' way as the open-PDF button in column 0.
                    bOpenResult.Left = tlv.Left + tlv.Columns(0).Width + tlv.Columns(1).Width + tlv.Columns(2).Width + tlv.Columns(3).Width + tlv.Columns(4).Width - bOpenResult.Width + 1
                    bOpenResult.Top = tlv.Top + lvi.Position.Y + 1
                    bOpenResult.BringToFront()

                End If
            End If
        Else
            cb.Visible = False
            bOpenResult.Visible = False
            bOpenPDF.Visible = False
        End If
    End Sub
    '開啟PDF檔
    Private Sub bOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bOpen.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        Dim ofd As New OpenFileDialog()

        With ofd
            .Filter = GetWord("pdf_file")
            .Multiselect = True
            .ShowDialog()
            ' Cancelling the dialog leaves FileNames empty, and AddFiles returns at once on an
            ' empty array.
            AddFiles(.FileNames)
        End With
    End Sub
    '開始轉換
    Private Sub bDo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bDo.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        If tlv.Items.Count < 1 Then
            MsgBox(GetWord("no_pdf"), vbInformation, "PDF to X")
            Exit Sub
        End If
        ' A missing custom output folder is created and then checked again, because under On Error
        ' Resume Next a failed CreateDirectory is skipped without notice.
        If rbCustomize.Checked Then
            If Not FileIO.FileSystem.DirectoryExists(tbPath.Text) Then
                FileIO.FileSystem.CreateDirectory(tbPath.Text)

                If Not FileIO.FileSystem.DirectoryExists(tbPath.Text) Then
                    MsgBox(GetWord("path_no_exist") & vbCrLf & tbPath.Text, vbInformation, "PDF to X")
                    tbPath.Select()
                    Exit Sub
                End If
            End If
        End If

        ' A row whose status is outside the four words has been converted already. One
        ' Yes/No/Cancel question covers all such rows: the loop stops at the first one, and Cancel
        ' ends the click.
        _convertAgain = MsgBoxResult.Yes
        For Each lvi As ListViewItem In tlv.Items
            If Not InStrings(lvi.SubItems(4).Text, New String() {GetWord("need_pass"), GetWord("ready"), GetWord("no_exist"), GetWord("error")}) Then
                _convertAgain = MsgBox(GetWord("already_converted"), MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "PDF to X")
                If _convertAgain = MsgBoxResult.Cancel Then
                    Exit Sub
                Else
                    Exit For
                End If
            End If
        Next
        ' An empty license type means trial mode. Cancel stops; Yes calls Purchase and No skips
        ' it, and both go on to Convert, which then stamps the trial watermark on each image.
        If Declarer.licenseType.Length < 1 Then
            Select Case MsgBox(GetWord("dear_user") & vbCrLf & vbCrLf & GetWord("trial_limit_ptj") & vbCrLf & vbCrLf & GetWord("no_limit") & vbCrLf & vbCrLf & GetWord("ask_purchase"), MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "PDF to X")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    Purchase()
            End Select
        End If
        Convert()
    End Sub
    '驗證下拉選單輸入的頁碼範圍
    Private Sub cb_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cb.LostFocus
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' The page count in column 2 is the upper bound for CheckPagesRange. Column 2's tag
        ' records whether the range is the localized "all", so LoadLangText can re-translate
        ' column 3 after a language change; a custom range gets an empty tag and keeps its text as
        ' typed.
        If CheckPagesRange(cb.Text, CInt(tlv.SelectedItems(0).SubItems(2).Text)) Then
            tlv.SelectedItems(0).SubItems(3).Text = cb.Text

            If tlv.SelectedItems(0).SubItems(3).Text = GetWord("all") Then
                tlv.SelectedItems(0).SubItems(2).Tag = "all"
            Else
                tlv.SelectedItems(0).SubItems(2).Tag = ""
            End If
        Else
            ' An invalid range falls back to all pages in the row text, in the tag and in the
            ' combo.
            MsgBox(GetWord("invalid_range") & vbCrLf & GetWord("start_end"), vbInformation, "PDF to X")
            tlv.SelectedItems(0).SubItems(3).Text = GetWord("all")
            tlv.SelectedItems(0).SubItems(2).Tag = "all"
            cb.Text = GetWord("all")
        End If
    End Sub
    Private Sub Main_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Settings are written only when the form closes, and they are taken from the current
        ' option controls.
        SaveSettings()
    End Sub
    '初始化
    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        il.Images.Add(My.Resources.locked24)
        il.Images.Add(My.Resources.unlocked24)
        tbPath.Text = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

        'ListView排序
        With tlv.Columns(0)
            ' Column 0 starts with the ascending arrow to match the comparer set next.
            ' LoadLangText finds the sorted column by this arrow, so the arrow must be in place
            ' before it runs.
            .Text &= " ▲"
        End With
        tlv.ListViewItemSorter = New ListViewItemComparer(0, SortOrder.Ascending)
        tlv.Sorting = SortOrder.Ascending

        ' Besides setting texts, LoadLangText lays out the option rows around the translated label
        ' widths and widens the list columns.
        LoadLangText()
        LoadSettings()
    End Sub
    '載入設定
    Private Sub LoadSettings()
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        '輸出設定
        If My.Settings.jformat.Length < 1 Then
            rbJPG.Checked = True
        Else
            Select Case My.Settings.jformat
                Case "JPG" : rbJPG.Checked = True
                Case "PNG" : rbPNG.Checked = True
                Case "GIF" : rbGIF.Checked = True
                Case "BMP" : rbBMP.Checked = True
                Case "TIF" : rbTIF.Checked = True
                Case "PCX" : rbPCX.Checked = True
                Case "TGA" : rbTGA.Checked = True
            End Select
        End If
        If My.Settings.resolution < 2 Then
            nudRes.Value = 110
        Else
            nudRes.Value = My.Settings.resolution
        End If
        ' Any stored angle other than 0, 90, 180 or 270 selects free rotation and loads that
        ' angle, for example 45, into nudDegree.
        Select Case My.Settings.rotate
            Case 0 : rb0.Checked = True
            Case 90 : rb90.Checked = True
            Case 180 : rb180.Checked = True
            Case 270 : rb270.Checked = True
            Case Else
                rbFree.Checked = True
                nudDegree.Value = My.Settings.rotate
        End Select
        If My.Settings.direction.Length < 1 Then
            rbLeft.Checked = True
        Else
            Select Case My.Settings.direction
                Case "L" : rbLeft.Checked = True
                Case "R" : rbRight.Checked = True
            End Select
        End If
        If My.Settings.color.Length < 1 Then
            rbTrue.Checked = True
        Else
            Select Case My.Settings.color
                Case "T" : rbTrue.Checked = True
                Case "W" : rbWB.Checked = True
            End Select
        End If
        If My.Settings.jpath.Length < 1 Then
            rbSame.Checked = True
        Else
            ' "S" means output beside each PDF; any other value is taken as a custom folder path.
            Select Case My.Settings.jpath
                Case "S" : rbSame.Checked = True
                Case Else
                    rbCustomize.Checked = True
                    tbPath.Text = My.Settings.jpath
            End Select
        End If
    End Sub
    '儲存設定
    Private Sub SaveSettings()
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next

        '輸出設定
        Select Case True
            Case rbJPG.Checked
                My.Settings.jformat = "JPG"
            Case rbPNG.Checked : My.Settings.jformat = "PNG"
            Case rbGIF.Checked : My.Settings.jformat = "GIF"
            Case rbBMP.Checked : My.Settings.jformat = "BMP"
            Case rbTIF.Checked : My.Settings.jformat = "TIF"
            Case rbPCX.Checked : My.Settings.jformat = "PCX"
            Case rbTGA.Checked : My.Settings.jformat = "TGA"
        End Select
        My.Settings.resolution = nudRes.Value
        Select Case True
            Case rb0.Checked : My.Settings.rotate = 0
            Case rb90.Checked : My.Settings.rotate = 90
            Case rb180.Checked : My.Settings.rotate = 180
            Case rb270.Checked : My.Settings.rotate = 270
            ' The free angle is stored only when none of the fixed angles is checked.
            Case Else : My.Settings.rotate = nudDegree.Value
        End Select
        Select Case True
            Case rbLeft.Checked : My.Settings.direction = "L"
            Case rbRight.Checked : My.Settings.direction = "R"
        End Select
        Select Case True
            Case rbTrue.Checked : My.Settings.color = "T"
            Case rbWB.Checked : My.Settings.color = "W"
        End Select
        Select Case True
            Case rbSame.Checked : My.Settings.jpath = "S"
            Case rbCustomize.Checked : My.Settings.jpath = tbPath.Text
        End Select

        ' Save persists the values written above, so LoadSettings sees them on the next start.
        My.Settings.Save()
    End Sub
    Private Sub rbCustomize_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbCustomize.CheckedChanged
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Checking the custom option moves focus into the path box. tbPath_GotFocus in turn checks
        ' this option, so either control selects custom output.
        If rbCustomize.Checked Then
            tbPath.Select()
        End If
    End Sub
    '選擇資料夾
    Private Sub bSel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bSel.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Browsing switches to custom output even if the dialog is cancelled. An empty selection
        ' keeps the old path.
        rbCustomize.Checked = True
        Dim fbd As New FolderBrowserDialog

        With fbd
            .Description = GetWord("sel_out")
            .ShowDialog()
            If .SelectedPath.Length < 1 Then Exit Sub
            tbPath.Text = .SelectedPath
        End With
    End Sub
    '查看結果資料夾
    Private Sub bView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bView.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Opens the custom path and creates it first when it is missing. The second existence
        ' check catches a create that failed under On Error Resume Next.
        If FileIO.FileSystem.DirectoryExists(tbPath.Text) Then
            OpenRes(tbPath.Text)
        Else
            FileIO.FileSystem.CreateDirectory(tbPath.Text)

            If Not FileIO.FileSystem.DirectoryExists(tbPath.Text) Then
                MsgBox(GetWord("path_no_exist") & vbCrLf & tbPath.Text, vbInformation, "PDF to X")
                tbPath.Select()
            Else
                OpenRes(tbPath.Text)
            End If
        End If
    End Sub
    Private Sub tbPath_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbPath.GotFocus
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        rbCustomize.Checked = True
    End Sub
    '轉換
    Private Sub Convert()
        ' Set once any file converts; it decides whether the completion prompt offers to open the
        ' result folders.
        Dim Succeed As Boolean
        Dim fo As String = String.Empty
        ' Every row goes through the same pipeline. Nothing here sets On Error Resume Next, so
        ' failures inside the Try go to the per-row Catch, and failures outside it reach the
        ' caller.
        For Each lvi As ListViewItem In tlv.Items
            ' A missing source file marks the row red with the no_exist key. The key is stored in
            ' column 3's tag so that LoadLangText can re-translate column 4.
            If Not FileIO.FileSystem.FileExists(lvi.ToolTipText) Then
                lvi.SubItems(4).Text = GetWord("no_exist")
                lvi.SubItems(3).Tag = "no_exist"
                lvi.SubItems(4).ForeColor = Color.Red
                GoTo NextLvi
            End If
            If lvi.SubItems(4).Text = GetWord("need_pass") Then GoTo NextLvi
            ' A row is converted when it has never succeeded, or when it has and the answer in
            ' bDo_Click was not No. Locked rows were skipped on the line above.
            If InStrings(lvi.SubItems(4).Text, New String() {GetWord("need_pass"), GetWord("ready"), GetWord("no_exist"), GetWord("error")}) OrElse _convertAgain <> MsgBoxResult.No Then
                ' Output goes into the PDF's own folder or into the custom folder.
                If rbSame.Checked Then
                    fo = New FileInfo(lvi.ToolTipText).DirectoryName
                Else
                    fo = tbPath.Text
                End If

                Dim fn As String = String.Empty
                Dim tn As String = String.Empty
                Dim pr As String = String.Empty
                ' Range parsing: the localized lower-case "all" gives page 1 to the page count,
                ' "3-7" gives 3 and 7, and "5" gives 5 and 5. Only the first two parts of the
                ' split are read.
                pr = lvi.SubItems(3).Text.ToLower.Trim
                If pr = GetWord("all_l") Then
                    fn = "1" : tn = lvi.SubItems(2).Text
                Else
                    Dim s As String() = pr.Split("-"c)
                    If s.Length = 1 Then
                        fn = s(0).Trim
                        tn = fn
                    Else
                        fn = s(0).Trim
                        tn = s(1).Trim
                    End If
                End If

                Dim pwd As String = ""
                ' The row's Tag, when set, holds the password passed to OpenPDF; otherwise an
                ' empty password is used.
                If Not lvi.Tag Is Nothing Then pwd = lvi.Tag.ToString

                ' The wait prompt is shown for each file and closed only once, by AfterPrompt
                ' after the loop.
                WaitPrompt(GetWord("converting"), Me, lProgress)

                Dim codeOption As Integer
                Dim imgFormat As System.Drawing.Imaging.ImageFormat
                ' codeOption selects SelfService's export format, and imgFormat is the GDI+ format
                ' for the re-save stages below. GIF is exported as JPEG and converted at the end.
                ' PCX and TGA leave imgFormat as Nothing and skip every image stage.
                Select Case True
                    Case rbJPG.Checked : codeOption = 2 : imgFormat = System.Drawing.Imaging.ImageFormat.Jpeg
                    Case rbBMP.Checked : codeOption = 1 : imgFormat = System.Drawing.Imaging.ImageFormat.Bmp
                    Case rbTIF.Checked : codeOption = 3 : imgFormat = System.Drawing.Imaging.ImageFormat.Tiff
                    Case rbPNG.Checked : codeOption = 4 : imgFormat = System.Drawing.Imaging.ImageFormat.Png
                    Case rbGIF.Checked : codeOption = 2 : imgFormat = System.Drawing.Imaging.ImageFormat.Jpeg
                    Case rbPCX.Checked : codeOption = 6
                    Case rbTGA.Checked : codeOption = 7
                End Select
                Try
                    ' Pages are exported into the staging folder fo\ptjtmp, at 24 bits for true
                    ' colour and 8 otherwise. ClosePDF in the Finally releases the document even
                    ' when the export throws.
                    Dim pdfId As Integer = SelfService.OpenPDF(lvi.ToolTipText, pwd)
                    Try
                        SelfService.ExportIMG(pdfId, fo & "\ptjtmp", "", codeOption, CInt(nudRes.Value), CInt(IIf(rbTrue.Checked, 24, 8)), CInt(fn), CInt(tn), 0)
                    Finally
                        SelfService.ClosePDF(pdfId)
                    End Try
                    Dim c As My.MySettings
                    Dim position As TSSFL.Utility.TImage.WatermarkPosition
                    c = My.Settings
                    ' The header and footer stages follow one pattern: each image in the staging
                    ' folder is drawn into a sub-folder, then MoveDirectory with overwrite puts
                    ' the results back over the originals. GetFiles lists only files, so the
                    ' sub-folder itself is never processed.
                    If Not rbPCX.Checked AndAlso Not rbTGA.Checked Then
                        With c
                            If .use_header OrElse .use_footer Then
                                If .use_header Then
                                    ' A position code other than L, C or R leaves position at its
                                    ' earlier value.
                                    Select Case .header_pos
                                        Case "L" : position = TSSFL.Utility.TImage.WatermarkPosition.TopLeft
                                        Case "C" : position = TSSFL.Utility.TImage.WatermarkPosition.TopCenter
                                        Case "R" : position = TSSFL.Utility.TImage.WatermarkPosition.TopRight
                                    End Select
                                    Try
                                        Dim d As New DirectoryInfo(fo & "\ptjtmp")
                                        FileIO.FileSystem.CreateDirectory(d.FullName & "\headertmp")
                                        For Each fi As FileInfo In d.GetFiles()
                                            ' Transparency is a percentage mapped to alpha as 255
                                            ' - t × 2.55; for example, 0 gives 255 and 40 gives
                                            ' 153.
                                            TImage.AddWatermarkText(fi.FullName, d.FullName & "\headertmp\" & fi.Name, imgFormat, .header_text, .header_fn, .header_fs, .header_bold, .header_italic, .header_under, position, System.Drawing.Color.FromArgb(c.header_color), 255 - c.header_trans * 2.55)
                                        Next
                                        FileIO.FileSystem.MoveDirectory(d.FullName & "\headertmp", d.FullName, True)
                                    Catch ex As Exception
                                        ' The rethrow reaches the per-row Catch, which deletes the
                                        ' staging folder and marks the row as an error.
                                        Throw
                                    End Try
                                End If
                                If .use_footer Then
                                    Select Case .footer_pos
                                        ' The footer uses the bottom positions, with the same L, C
                                        ' and R codes as the header.
                                        Case "L" : position = TSSFL.Utility.TImage.WatermarkPosition.DownLeft
                                        Case "C" : position = TSSFL.Utility.TImage.WatermarkPosition.DownCenter
                                        Case "R" : position = TSSFL.Utility.TImage.WatermarkPosition.DownRight
                                    End Select
                                    Try
                                        Dim d As New DirectoryInfo(fo & "\ptjtmp")
                                        FileIO.FileSystem.CreateDirectory(d.FullName & "\footertmp")
                                        For Each fi As FileInfo In d.GetFiles()
                                            TImage.AddWatermarkText(fi.FullName, d.FullName & "\footertmp\" & fi.Name, imgFormat, .footer_text, .footer_fn, .footer_fs, .footer_bold, .footer_italic, .footer_under, position, System.Drawing.Color.FromArgb(c.footer_color), 255 - c.footer_trans * 2.55)
                                        Next
                                        FileIO.FileSystem.MoveDirectory(d.FullName & "\footertmp", d.FullName, True)
                                    Catch ex As Exception
                                        Throw
                                    End Try
                                End If
                            End If
                        End With
                    End If
                    '旋轉
                    If Not rbPCX.Checked AndAlso Not rbTGA.Checked AndAlso Not rb0.Checked Then
                        ' Rotation is skipped for 0°, PCX and TGA. Left direction negates the
                        ' angle, so 90 becomes -90; a free angle is read from nudDegree.
                        Dim degree As Integer
                        Select Case True
                            Case rb90.Checked : degree = 90
                            Case rb180.Checked : degree = 180
                            Case rb270.Checked : degree = 270
                            Case rbFree.Checked : degree = CInt(nudDegree.Value)
                        End Select
                        If rbLeft.Checked Then degree = -degree
                        Try
                            Dim d As New DirectoryInfo(fo & "\ptjtmp")
                            FileIO.FileSystem.CreateDirectory(d.FullName & "\rotatetmp")
                            For Each fi As FileInfo In d.GetFiles()
                                ' Using disposes both the loaded image and the rotated one before
                                ' the folder move, which frees the source files for overwriting.
                                Using img As System.Drawing.Image = System.Drawing.Image.FromFile(fi.FullName), turned As System.Drawing.Image = Rotate(img, degree)
                                    turned.Save(d.FullName & "\rotatetmp\" & fi.Name, imgFormat)
                                End Using
                            Next
                            FileIO.FileSystem.MoveDirectory(d.FullName & "\rotatetmp", d.FullName, True)
                        Catch ex As Exception
                            Throw
                        End Try
                    End If
                    ' Trial mode only: each image gets a full-screen red text overlay at alpha 99,
                    ' using the same sub-folder and move pattern as the other stages.
                    If Declarer.licenseType.Length < 1 Then
                        If Not rbPCX.Checked AndAlso Not rbTGA.Checked Then
                            '浮水印
                            Try
                                Dim d As New DirectoryInfo(fo & "\ptjtmp")
                                FileIO.FileSystem.CreateDirectory(d.FullName & "\watertmp")
                                For Each fi As FileInfo In d.GetFiles()
                                    TImage.AddWatermarkText(fi.FullName, d.FullName & "\watertmp\" & fi.Name, imgFormat, "Converted by PDF to X" & vbCrLf & vbCrLf & My.Settings.u_home_clean, "Arial", 29, False, False, False, TImage.WatermarkPosition.FullScreen, Color.Red, 99)
                                Next
                                FileIO.FileSystem.MoveDirectory(d.FullName & "\watertmp", d.FullName, True)
                            Catch ex As Exception
                                Throw
                            End Try
                        End If
                    End If
                    ' The JPEG pages are saved again as .gif beside themselves, and then every
                    ' .jpg in the staging folder is deleted. The replace runs on the lower-cased
                    ' name, so "Page1.JPG" becomes "page1.gif".
                    If rbGIF.Checked Then
                        Try
                            Dim d As New DirectoryInfo(fo & "\ptjtmp")
                            For Each fi As FileInfo In d.GetFiles()
                                Dim gif As System.Drawing.Image = System.Drawing.Image.FromFile(fi.FullName)
                                gif.Save(fi.DirectoryName & "\" & fi.Name.ToLower.Replace(".jpg", ".gif"), System.Drawing.Imaging.ImageFormat.Gif)
                                ' The image is disposed before Kill so that the JPEG is no longer
                                ' held open.
                                gif.Dispose()
                            Next
                            Kill(d.FullName & "\*.jpg")
                        Catch ex As Exception
                            Throw
                        End Try
                    End If

                    ' Single-page output takes the PDF's name, so "Report.pdf" becomes
                    ' "report.jpg". For multi-page output, the exported name minus its last four
                    ' characters is parsed as the page number, so "12.jpg" from "report.pdf"
                    ' becomes "report12.jpg". The names are lower-cased.
                    For Each fi As FileInfo In New DirectoryInfo(fo & "\ptjtmp").GetFiles
                        If CInt(tn) - CInt(fn) = 0 Then
                            Rename(fi.FullName, fi.DirectoryName & "\" & lvi.Text.ToLower.Replace(".pdf", fi.Extension))
                        Else
                            Rename(fi.FullName, fi.DirectoryName & "\" & lvi.Text.ToLower.Replace(".pdf", "") & CInt(fi.Name.Substring(0, fi.Name.Length - 4)) & fi.Extension)
                        End If
                    Next

                    ' Merges the staged images into the output folder, overwriting files of the
                    ' same name, and removes the staging folder.
                    FileIO.FileSystem.MoveDirectory(fo & "\ptjtmp", fo, True)
                    ' Column 4 shows the folder's name and keeps the full path in its tag for the
                    ' open-result buttons. The empty column-3 tag stops LoadLangText from
                    ' overwriting the folder name.
                    lvi.SubItems(4).Text = New DirectoryInfo(fo).Name
                    lvi.SubItems(3).Tag = ""
                    lvi.SubItems(4).Tag = fo
                    lvi.SubItems(4).ForeColor = Color.Blue
                    Succeed = True

                Catch ex As Exception
                    ' Any failure while converting this file marks only this row as error; the
                    ' loop goes on to the next file.
                    ' The staging folder goes too, so that its images do not pass to the next file.
                    If Directory.Exists(fo & "\ptjtmp") Then FileIO.FileSystem.DeleteDirectory(fo & "\ptjtmp", FileIO.DeleteDirectoryOption.DeleteAllContents)
                    lvi.SubItems(4).Text = GetWord("error")
                    lvi.SubItems(3).Tag = "error"
                    lvi.SubItems(4).ForeColor = Color.Red
                    lvi.SubItems(4).Tag = Nothing
                End Try
            End If
NextLvi:
        Next
        ' Closes the wait prompt shown for the files, once the loop ends.
        AfterPrompt(Me, lProgress)

        ' The completion sound plays only if the configured file exists.
        If FileIO.FileSystem.FileExists(My.Settings.play_sound) Then My.Computer.Audio.Play(My.Settings.play_sound)
        If Succeed Then
            ' Yes opens every row's result folder that still exists, including rows converted in
            ' earlier runs; No and Cancel do nothing.
            If MsgBox(GetWord("complete") & vbCrLf & GetWord("view_now"), MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "PDF to X") = MsgBoxResult.Yes Then
                For Each lvi As ListViewItem In tlv.Items
                    If Not lvi.SubItems(4).Tag Is Nothing Then
                        If FileIO.FileSystem.DirectoryExists(lvi.SubItems(4).Tag.ToString) Then TFile.ExecFileFolder(lvi.SubItems(4).Tag.ToString, AppWinStyle.NormalFocus)
                    End If
                Next
            End If
        End If
    End Sub
    '移除
    Private Sub bRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bRemove.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' BeginUpdate and EndUpdate batch the redraw. _remove is raised around the loop so that
        ' selection changes skip the password dialog.
        tlv.BeginUpdate()
        _remove = True

        Dim bRemoved As Boolean
        For Each lvi As ListViewItem In tlv.SelectedItems
            lvi.Remove()
            bRemoved = True
        Next

        _remove = False
        tlv.EndUpdate()

        ' The message appears only when no row was selected.
        If Not bRemoved Then
            MsgBox(GetWord("no_remove"), vbInformation, "PDF to X")
        End If
    End Sub
    Private Sub bOpenResult_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bOpenResult.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Column 4's tag is the output folder set by Convert. It stays Nothing until a success and
        ' is cleared again on an error.
        If Not tlv.SelectedItems(0).SubItems(4).Tag Is Nothing Then
            If FileIO.FileSystem.DirectoryExists(tlv.SelectedItems(0).SubItems(4).Tag.ToString) Then
                TFile.ExecFileFolder(tlv.SelectedItems(0).SubItems(4).Tag.ToString, AppWinStyle.NormalFocus)
            Else
                MsgBox(GetWord("file_no_exist") & vbCrLf & tlv.SelectedItems(0).SubItems(4).Tag.ToString, vbInformation, "PDF to X")
            End If
        End If
    End Sub
    '開啟檔案
    Private Sub bOpenPDF_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bOpenPDF.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        If FileIO.FileSystem.FileExists(tlv.SelectedItems(0).ToolTipText) Then
            TFile.ExecFileFolder(tlv.SelectedItems(0).ToolTipText, AppWinStyle.NormalFocus)
        Else
            MsgBox(GetWord("file_no_exist") & vbCrLf & tlv.SelectedItems(0).ToolTipText, vbInformation, "PDF to X")
        End If
    End Sub
    '清空
    Private Sub bEmpty_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bEmpty.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Clearing the list leaves no selection, so the overlays are hidden here by hand.
        tlv.Items.Clear()
        bOpenResult.Visible = False
        bOpenPDF.Visible = False
        cb.Visible = False
    End Sub
    '檢視結果
    Private Sub bViewOutput_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bViewOutput.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        Dim bViewed As Boolean '是否有輸出檔
        ' Opens each selected row's output folder that still exists; the message appears only when
        ' none was opened.
        For Each lvi As ListViewItem In tlv.SelectedItems
            If Not lvi.SubItems(4).Tag Is Nothing Then
                If FileIO.FileSystem.DirectoryExists(lvi.SubItems(4).Tag.ToString) Then
                    TFile.ExecFileFolder(lvi.SubItems(4).Tag.ToString, AppWinStyle.NormalFocus)
                    bViewed = True
                End If
            End If
        Next
        If Not bViewed Then
            MsgBox(GetWord("no_view"), vbInformation, "PDF to X")
        End If
    End Sub
    Private Sub cms_ItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles cms.ItemClicked
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Hides the menu, then dispatches on the clicked item's Name. Add, remove, empty and
        ' output reuse the button handlers, while the PDF item opens every selected file that
        ' exists.
        cms.Visible = False
        Select Case e.ClickedItem.Name
            Case "tsmiAdd" : bOpen_Click(Me, New EventArgs)
            Case "tsmiRemove" : bRemove_Click(Me, New EventArgs)
            Case "tsmiEmpty" : bEmpty_Click(Me, New EventArgs)
            Case "tsmiPDF"
                Dim bViewed As Boolean
                For Each lvi As ListViewItem In tlv.SelectedItems
                    If FileIO.FileSystem.FileExists(lvi.ToolTipText) Then
                        TFile.ExecFileFolder(lvi.ToolTipText, AppWinStyle.NormalFocus)
                        bViewed = True
                    End If
                Next
                If Not bViewed Then MsgBox(GetWord("no_pdf_view"), vbInformation, "PDF to X")
            Case "tsmiOutput" : bViewOutput_Click(Me, New EventArgs)
        End Select
    End Sub
    '監聽按鍵-刪除
    Private Sub Me_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Delete
                ' Delete is left to the focused control when it is the path box, a numeric box or
                ' the range combo, so that it edits text instead of removing rows.
                If InStrings(Me.ActiveControl.Name, New String() {"tbPath", "nudRes", "cb", "nudDegree"}) Then
                Else
                    bRemove_Click(Me, New EventArgs)
                End If
            ' F5 starts a conversion with the same checks as the convert button.
            Case Keys.F5 : bDo_Click(Me, New EventArgs)
        End Select
        ' Ctrl shortcuts: O opens files, E empties the list and W opens the output folders of the
        ' selected rows.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.O : bOpen_Click(Me, New EventArgs)
                Case Keys.E : bEmpty_Click(Me, New EventArgs)
                Case Keys.W : bViewOutput_Click(Me, New EventArgs)
            End Select
        End If
    End Sub
    '加入PDF檔案
    Private Sub AddFiles(ByRef fn As String())
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' An empty array, as from a cancelled dialog, returns at once.
        If fn.Length < 1 Then Exit Sub
        Dim fi As FileInfo
        Dim lvi As ListViewItem

        For Each f As String In fn
            ' A path is kept only if it exists, has at least five characters and ends in ".pdf" in
            ' any case. A path already listed, compared case-insensitively, shows a message and is
            ' skipped.
            If Not File.Exists(f) Then Continue For
            If f.Length < 5 Then Continue For
            If f.Substring(f.Length - 4).ToLower <> ".pdf" Then Continue For

            For Each vLvi As ListViewItem In tlv.Items
                If f.ToLower = vLvi.ToolTipText.ToLower Then
                    MsgBox(GetWord("exist_skip") & vbCrLf & f, vbInformation, "PDF to X")
                    GoTo NextFile
                End If
            Next

            fi = New FileInfo(f)
            lvi = tlv.Items.Add(fi.Name)

            With lvi
                .UseItemStyleForSubItems = False
                .ToolTipText = fi.FullName
                ' The size column is the byte count divided by 1024 and rounded; 1,536 bytes gives
                ' 2 KB, and 2,560 bytes also gives 2 KB because Math.Round rounds halves to even.
                ' The raw byte count is kept in the tag after "BYNUM".
                .SubItems.Add(Format(Math.Round(fi.Length / 1024), "#,0") & " KB")
                .SubItems(1).Tag = "BYNUM" + fi.Length.ToString
                ' GetPages is called with an empty password. A result of -1 is formatted as "-1",
                ' which marks the PDF as locked.
                .SubItems.Add(Format(SelfService.GetPages(fi.FullName, ""), "#,0"))

                If .SubItems(2).Text = "-1" Then
                    .SubItems(2).Text = GetWord("need_pass")
                    .SubItems(2).ForeColor = Color.Red
                    ' Image index 0 is the locked icon, which Me_Load adds first. Unlocked rows
                    ' keep the default index, which is why the test below checks for not equal to
                    ' 0.
                    .ImageIndex = 0
                End If
                ' Column 3 starts as all pages, with "all" in column 2's tag. Column 4 starts as
                ' ready, or as need-password in red for a locked row, and its key goes into column
                ' 3's tag for re-translation.
                .SubItems.Add(GetWord("all"))
                .SubItems(2).Tag = "all"
                If .ImageIndex <> 0 Then
                    .SubItems.Add(GetWord("ready"))
                    .SubItems(3).Tag = "ready"
                Else
                    .SubItems.Add(GetWord("need_pass"))
                    .SubItems(3).Tag = "need_pass"
                    .SubItems(4).ForeColor = Color.Red
                End If
            End With
NextFile:
        Next

        ' Selecting the first row raises tlv_SelectedIndexChanged, which positions the overlays
        ' and can open the password dialog when that row is locked.
        If tlv.Items.Count > 0 Then
            tlv.Items(0).Selected = True
            tlv.Select()
        End If
    End Sub
    '設定介面語系
    Public Sub LoadLangText()
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        bRemove.AutoSize = False : bEmpty.AutoSize = False : bViewOutput.AutoSize = False '清空右邊按鈕的自動大小調整，設定左邊按鈕大小以設定文字
        bRemove.Width = 10 : bEmpty.Width = 10 : bViewOutput.Width = 10 '設定左邊按鈕大小讓文字顯示出來，設定為極小值
        Dim sortedColumn As Integer
        ' Each control keeps its text key in AccessibleDescription and, for buttons, its tooltip
        ' key in AccessibleName. The walk covers the form, each GroupBox and each Panel inside a
        ' GroupBox; controls nested more deeply are not reached.
        For Each c As Control In Me.Controls
            If Not c.AccessibleDescription Is Nothing Then
                If c.AccessibleDescription.Length > 0 Then
                    c.Text = GetWord(c.AccessibleDescription) '設定所有文字
                End If
            End If

            If TypeOf c Is Button Then
                If Not c.AccessibleName Is Nothing Then
                    If c.AccessibleName.Length > 0 Then
                        tt.SetToolTip(c, GetWord(c.AccessibleName))
                    End If
                End If
            End If

            If TypeOf c Is GroupBox Then
                For Each cg As Control In c.Controls
                    If Not cg.AccessibleDescription Is Nothing Then
                        If cg.AccessibleDescription.Length > 0 Then
                            cg.Text = GetWord(cg.AccessibleDescription)
                        End If
                    End If

                    If TypeOf cg Is Button Then
                        If Not cg.AccessibleName Is Nothing Then
                            If cg.AccessibleName.Length > 0 Then
                                tt.SetToolTip(cg, GetWord(cg.AccessibleName))
                            End If
                        End If
                    End If

                    If TypeOf cg Is Panel Then
                        For Each cp As Control In cg.Controls
                            If Not cp.AccessibleDescription Is Nothing Then
                                If cp.AccessibleDescription.Length > 0 Then
                                    cp.Text = GetWord(cp.AccessibleDescription)
                                End If
                            End If

                            If TypeOf cp Is Button Then
                                If Not cp.AccessibleName Is Nothing Then
                                    If cp.AccessibleName.Length > 0 Then
                                        tt.SetToolTip(cp, GetWord(cp.AccessibleName))
                                    End If
                                End If
                            End If
                        Next
                    End If
                Next
            End If
        Next

        ' The sorted column is found by its arrow before the headers are re-translated from their
        ' Tag keys, which drops the arrow; it is added back below. With no arrow present, column 0
        ' is used.
        For Each ch As ColumnHeader In tlv.Columns
            If ch.Text.Contains("▲") OrElse ch.Text.Contains("▼") Then
                sortedColumn = ch.Index
            End If

            If Not ch.Tag Is Nothing Then
                If ch.Tag.ToString.Length > 0 Then
                    ch.Text = GetWord(ch.Tag.ToString) 'Listview表頭
                End If
            End If
        Next

        ' Row texts are rebuilt from keys: column 2's tag gives column 3's text and column 3's tag
        ' gives column 4's text. Empty tags, as on custom ranges and result folders, leave the
        ' text as it is.
        For Each lvi As ListViewItem In tlv.Items
            If Not lvi.SubItems(2).Tag Is Nothing Then
                If lvi.SubItems(2).Tag.ToString.Length > 0 Then
                    lvi.SubItems(3).Text = GetWord(lvi.SubItems(2).Tag.ToString)
                End If
            End If
            If Not lvi.SubItems(3).Tag Is Nothing Then
                If lvi.SubItems(3).Tag.ToString.Length > 0 Then
                    lvi.SubItems(4).Text = GetWord(lvi.SubItems(3).Tag.ToString)
                End If
                ' A locked row's page column holds a word, not a number, so it is re-translated as
                ' well.
                If lvi.SubItems(3).Tag.ToString = "need_pass" Then lvi.SubItems(2).Text = GetWord("need_pass")
            End If
        Next

        If tlv.Sorting = SortOrder.Ascending Then
            With tlv.Columns(sortedColumn)
                .Text &= " ▲"
            End With
        Else
            With tlv.Columns(sortedColumn)
                .Text &= " ▼"
            End With
        End If

        ' The range combo offers the localized words for all pages and for a range.
        cb.Items.Clear()
        cb.Items.AddRange(New Object() {GetWord("all"), GetWord("range")})

        For Each obj As Object In cms.Items
            If TypeOf obj Is ToolStripMenuItem Then
                With CType(obj, ToolStripMenuItem)
                    If Not .AccessibleDescription Is Nothing Then
                        If .AccessibleDescription.Length > 0 Then .Text = GetWord(.AccessibleDescription)
                    End If
                End With
            End If
        Next

        bRemove.AutoSize = True : bEmpty.AutoSize = True : bViewOutput.AutoSize = True '資料載入完畢才重新設定按鈕大小

        ' The left labels are right-aligned on the widest one plus 9 pixels, and each row of
        ' controls follows its label with 9-pixel gaps. Example: widest label 80 gives longestLeft
        ' 89, so a 60-wide label sits at 29 and its first control at 98.
        Dim longestLeft As Integer = lFormat.Width
        If lRes.Width > longestLeft Then longestLeft = lRes.Width
        If lRotate.Width > longestLeft Then longestLeft = lRotate.Width
        If lColors.Width > longestLeft Then longestLeft = lColors.Width
        If lPath.Width > longestLeft Then longestLeft = lPath.Width
        longestLeft += 9

        bEmpty.Left = bRemove.Left + bRemove.Width + 9
        bViewOutput.Left = bEmpty.Left + bEmpty.Width + 9
        rbWB.Left = rbTrue.Left + rbTrue.Width + 9
        rbRight.Left = rbLeft.Left + rbLeft.Width + 9
        tbPath.Left = rbCustomize.Left + rbCustomize.Width + 9
        tbPath.Width = bSel.Left - 1 - tbPath.Left

        lFormat.Left = longestLeft - lFormat.Width
        rbJPG.Left = lFormat.Left + lFormat.Width + 9
        rbPNG.Left = rbJPG.Left + rbJPG.Width + 9
        rbGIF.Left = rbPNG.Left + rbPNG.Width + 9
        rbBMP.Left = rbGIF.Left + rbGIF.Width + 9
        rbTIF.Left = rbBMP.Left + rbBMP.Width + 9
        rbPCX.Left = rbTIF.Left + rbTIF.Width + 9
        rbTGA.Left = rbPCX.Left + rbPCX.Width + 9

        lRes.Left = longestLeft - lRes.Width
        nudRes.Left = lRes.Left + lRes.Width + 9
        lPixel.Left = nudRes.Left + nudRes.Width + 9
        llHF.Left = lPixel.Left + lPixel.Width + 9

        lRotate.Left = longestLeft - lRotate.Width
        pDegree.Left = lRotate.Left + lRotate.Width + 9
        pDirection.Left = pDegree.Left + pDegree.Width + 9
        pDirection.Width = gbOpt.Width - pDirection.Left - 2

        lColors.Left = longestLeft - lColors.Width
        pColors.Left = lColors.Left + lColors.Width + 9

        lPath.Left = longestLeft - lPath.Width
        pPath.Left = lPath.Left + lPath.Width + 9
        pPath.Width = gbOpt.Width - pPath.Left - 2
        ' bView and bSel are placed from pPath.Width, inside the panel, and tbPath then fills the
        ' space up to bSel.
        bView.Left = pPath.Width - 1 - bView.Width
        bSel.Left = bView.Left - 1 - bSel.Width
        tbPath.Width = bSel.Left - 1 - tbPath.Left


        ' Width left over beyond the five columns, less a 40-pixel margin, is shared out at 30,
        ' 12, 18, 20 and 20 percent. Example: a gap of 140 leaves 100, giving +30, +12, +18, +20
        ' and +20.
        Dim gap As Integer = tlv.Width - tlv.Columns(0).Width - tlv.Columns(1).Width - tlv.Columns(2).Width - tlv.Columns(3).Width - tlv.Columns(4).Width

        If gap > 40 Then
            gap -= 40
            tlv.Columns(0).Width += CInt(gap * 0.3)
            tlv.Columns(1).Width += CInt(gap * 0.12)
            tlv.Columns(2).Width += CInt(gap * 0.18)
            tlv.Columns(3).Width += CInt(gap * 0.2)
            tlv.Columns(4).Width += CInt(gap * 0.2)
        End If
    End Sub
    Private Sub rbFree_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbFree.CheckedChanged
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' The free-angle box is enabled only while free rotation is chosen.
        nudDegree.Enabled = rbFree.Checked
    End Sub
    Private Sub Format_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbJPG.CheckedChanged, rbPNG.CheckedChanged, rbGIF.CheckedChanged, rbBMP.CheckedChanged, rbPCX.CheckedChanged, rbTIF.CheckedChanged
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Rotation controls are disabled for PCX and TGA, matching Convert, which skips rotation
        ' for those formats.
        pDegree.Enabled = Not rbPCX.Checked AndAlso Not rbTGA.Checked
        pDirection.Enabled = Not rbPCX.Checked AndAlso Not rbTGA.Checked
    End Sub
    Private Sub tlv_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles tlv.ColumnClick
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Arrows are stripped from every header, then the order flips on each click whatever
        ' column is clicked, and a new comparer sorts by that column. Example: ascending on column
        ' 0, then a click on column 2, gives descending on column 2.
        For Each ch As ColumnHeader In tlv.Columns
            ch.Text = ch.Text.Replace(" ▼", "").Replace(" ▲", "")
        Next

        If tlv.Sorting = SortOrder.Ascending Then
            tlv.Sorting = SortOrder.Descending

            With tlv.Columns(e.Column)
                .Text &= " ▼"
            End With
        Else
            tlv.Sorting = SortOrder.Ascending

            With tlv.Columns(e.Column)
                .Text &= " ▲"
            End With
        End If

        tlv.ListViewItemSorter = New ListViewItemComparer(e.Column, tlv.Sorting)
    End Sub
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' When this window runs past the right edge of the working area, the main window moves to
        ' x = 27 and this window is placed just right of its rbPTJ button.
        If Me.Left + Me.Width > Screen.PrimaryScreen.WorkingArea.Width Then
            Main.Left = 27
            Me.Left = Main.Left + Main.rbPTJ.Left + Main.rbPTJ.Width + 11
        End If
    End Sub
    Private Sub llHF_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llHF.LinkClicked
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Convert reads the header and footer options (use_header, header_text, footer_pos and the
        ' rest) from My.Settings.
        HeaderFooter.ShowDialog(Me)
    End Sub
    Private Sub tlv_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles tlv.ColumnWidthChanged
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Reruns the selection layout so that the overlays follow the resized columns.
        tlv_SelectedIndexChanged(tlv, New EventArgs)
    End Sub
    Private Sub PTJ_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Files from the command line: the third argument, without its first seven characters, is
        ' split on "|" into paths for AddFiles.
        If Environment.GetCommandLineArgs.Length > 2 Then AddFiles(Environment.GetCommandLineArgs(2).Substring(7).Split("|"c))
    End Sub
    Private Sub bReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bReset.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        '輸出設定
        rbJPG.Checked = True
        nudRes.Value = 110
        nudRes.Text = "110"
        rb0.Checked = True
        rbLeft.Checked = True
        rbTrue.Checked = True
        rbSame.Checked = True
    End Sub
End Class
