Imports System.IO
Imports TSSFL.Utility
Imports TSSFL.UIControl

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>The list of the checked module tab.</summary>
    Public Function GetCurrentList() As TListView
        ' Select Case True takes the first checked button in the order listed. When none of PTJ,
        ' PTT or PTH is checked, the PTD list is returned, so callers always get a list.
        Select Case True
            Case rbPTJ.Checked : Return tlvPTJ
            Case rbPTT.Checked : Return tlvPTT
            Case rbPTH.Checked : Return tlvPTH
            Case Else : Return tlvPTD
        End Select
    End Function

    ''' <summary>
    ''' Adds the existing PDF files to the current list. "PTDJ" rows (PTD and PTJ) show the name, size,
    ''' page count, range and status, with the full path in the tooltip; "PTTH" rows (PTT and PTH)
    ''' show the full path, size and status.
    ''' </summary>
    Public Sub AddFiles(ByVal type As String, ByVal files As String())
        ' Outside a start path ending in "Debug", an error in any statement is passed over and the
        ' next one runs, so one bad file does not stop the rest of the batch.
        If Not startPath Like "*Debug" Then On Error Resume Next
        Dim tlv As TListView = GetCurrentList()
        For Each f As String In files
            ' Paths that do not exist, and paths under five characters that cannot hold a name
            ' plus ".pdf", are dropped without a message. OrElse makes the existence test run
            ' first.
            If Not File.Exists(f) OrElse f.Length < 5 Then Continue For
            ' The last four characters are lowercased before the test, so "A.PDF" is taken and
            ' "a.pdfx" is not.
            If f.Substring(f.Length - 4).ToLower <> ".pdf" Then Continue For
            Dim skip As Boolean = False
            ' Each new path is checked against every row already in the list, including rows added
            ' earlier in this same call.
            For Each item As ListViewItem In tlv.Items
                ' Duplicates are matched on the full path, ignoring case, and each one is reported.
                If f.ToLower = IIf(type = "PTDJ", item.ToolTipText, item.Text).ToString.ToLower Then
                    MsgBox(GetWord("exist_skip") & vbCrLf & f, MsgBoxStyle.Information, "PDF to X")
                    skip = True
                    Exit For
                End If
            Next
            If skip Then Continue For

            Dim fi As New FileInfo(f)
            ' PTDJ rows show only the file name because the full path goes into the tooltip. PTTH
            ' rows keep the full path as the item text, which is what ConvertPTT and ConvertPTH
            ' read back as the source file.
            Dim lvi As ListViewItem = tlv.Items.Add(IIf(type = "PTDJ", fi.Name, fi.FullName).ToString)
            ' Without this, the row's own style would override the red foreground set on single
            ' subitems below.
            lvi.UseItemStyleForSubItems = False
            ' Size in whole kilobytes. For example, 1,536 bytes is 1.5, which Math.Round turns
            ' into 2, shown as "2 KB".
            lvi.SubItems.Add(Format(Math.Round(fi.Length / 1024), "#,0") & " KB")
            ' The exact byte count is kept after a "BYNUM" prefix, so code that reads the tag has
            ' the number and not the formatted text.
            lvi.SubItems(1).Tag = "BYNUM" & fi.Length.ToString
            If type = "PTDJ" Then
                lvi.ToolTipText = fi.FullName
                ' Pages are counted with an empty password. The "#,0" format leaves -1 as the text
                ' "-1", which the next test looks for.
                lvi.SubItems.Add(Format(GetPages(fi.FullName, ""), "#,0"))
                ' -1 pages: the file needs a password; image 0 marks it as locked.
                If lvi.SubItems(2).Text = "-1" Then
                    lvi.SubItems(2).Text = GetWord("need_pass")
                    lvi.SubItems(2).ForeColor = Color.Red
                    lvi.ImageIndex = 0
                End If
                ' Column 3 is the page range. ConvertPTJ reads it and treats the value matching
                ' GetWord("all_l") as every page.
                lvi.SubItems.Add(GetWord("all"))
                lvi.SubItems(2).Tag = "all"
                ' ImageIndex 0 is set only by the password case above, so it alone decides whether
                ' the status column at index 4 starts as ready or as needing a password.
                If lvi.ImageIndex <> 0 Then
                    lvi.SubItems.Add(GetWord("ready"))
                    lvi.SubItems(3).Tag = "ready"
                Else
                    lvi.SubItems.Add(GetWord("need_pass"))
                    lvi.SubItems(3).Tag = "need_pass"
                    lvi.SubItems(4).ForeColor = Color.Red
                End If
            Else
                ' PTTH rows have three columns: path, size and a status at index 2. The state word
                ' goes into the row's own Tag.
                lvi.SubItems.Add(GetWord("ready"))
                lvi.Tag = "ready"
            End If
        Next

        ' The first row is selected and the list focused whenever the list has rows, even if this
        ' call added none.
        If tlv.Items.Count > 0 Then
            tlv.Items(0).Selected = True
            tlv.Select()
        End If
    End Sub

    ''' <summary>
    ''' Delegates to OpenResult with isFolder False, so the existence check and the missing-file
    ''' message are shared.
    ''' </summary>
    Public Sub OpenPDF(ByVal path As String)
        OpenResult(path, False)
    End Sub

    ''' <summary>Opens the file, or with isFolder the folder, when it exists.</summary>
    Public Sub OpenResult(ByVal path As String, ByVal isFolder As Boolean)
        ' If() evaluates only the branch that is chosen, so a file path is never tested as a
        ' folder or the reverse.
        If If(isFolder, Directory.Exists(path), File.Exists(path)) Then
            ExecFileFolder(path, AppWinStyle.NormalFocus)
        Else
            MsgBox(GetWord("file_no_exist") & vbCrLf & path, MsgBoxStyle.Information, "PDF to X")
        End If
    End Sub

    ''' <summary>Converts the list of the checked module.</summary>
    Public Sub ConvertPTX(ByVal convertAgain As MsgBoxResult)
        ' Unlike GetCurrentList, there is no fallback here: with no module checked, nothing is
        ' converted.
        Select Case True
            Case rbPTD.Checked
                ' The Word button sets the output document type on p2w before the PTD conversion
                ' starts.
                p2w.SaveAsDoc = rbWord.Checked
                ConvertPTD(convertAgain)
            Case rbPTT.Checked : ConvertPTT(convertAgain)
            Case rbPTH.Checked : ConvertPTH(convertAgain)
            Case rbPTJ.Checked : ConvertPTJ(convertAgain)
        End Select
    End Sub

    ''' <summary>Every open window takes the words of the language just loaded.</summary>
    Public Sub ReloadInterfacesWithLang()
        ' Each form is handled as Object, so LoadLangText is called late-bound. Outside Debug, a
        ' form without that method raises an error that is passed over, and the other forms are
        ' still updated.
        If Not startPath Like "*Debug" Then On Error Resume Next
        For Each frm As Object In Application.OpenForms
            frm.LoadLangText()
        Next
        ' The licence display is refreshed after the forms, since its wording also comes from the
        ' newly loaded language.
        DisplayLicense(Me)
    End Sub

#Region "PTT"

    ''' <summary>
    ''' Converts every row of tlvPTT to a .txt file, either beside the PDF or in tbPath. Each row's
    ''' status at subitem 2 becomes the output name in blue or an error in red, and afterwards the
    ''' user is offered to open the results.
    ''' </summary>
    Public Sub ConvertPTT(ByVal convertAgain As MsgBoxResult)
        ' Set on the first successful row; the offer to view results is made only when it is True.
        Dim IsConverted As Boolean
        Dim OutputFN As String = String.Empty
        Dim FI As System.IO.FileInfo
        For Each tlvit As ListViewItem In tlvPTT.Items
            ' PTT rows hold the full path as item text. A missing source is marked and skipped
            ' without converting.
            If FileIO.FileSystem.FileExists(tlvit.Text) = False Then
                tlvit.SubItems(2).Text = GetWord("no_exist")
                tlvit.Tag = "no_exist"
                tlvit.SubItems(2).ForeColor = Color.Red
                Continue For
            End If

            ' Pending or failed rows always run; converted rows run unless the answer was No.
            If InStrings(tlvit.SubItems(2).Text, {GetWord("ready"), GetWord("no_exist"), GetWord("need_pass") & "/" & GetWord("error")}) = True OrElse convertAgain <> MsgBoxResult.No Then
                FI = New System.IO.FileInfo(tlvit.Text)
                ' The four-character ".pdf" is cut off and ".txt" added, so "report.pdf" gives
                ' "report.txt".
                OutputFN = FI.Name.Substring(0, FI.Name.Length - 4) & ".txt"
                ' rbSame writes beside the source file; otherwise the folder typed in tbPath is
                ' used.
                If rbSame.Checked Then
                    OutputFN = FI.DirectoryName & "\" & OutputFN
                Else
                    OutputFN = tbPath.Text & "\" & OutputFN
                End If

                ' "a.txt" taken gives "a-0.txt", then "a-1.txt", up to "a-9999.txt".
                If FileIO.FileSystem.FileExists(OutputFN) Then
                    Dim s As String = OutputFN.Substring(0, OutputFN.Length - 4)
                    For i As Integer = 0 To 9999
                        If FileIO.FileSystem.FileExists(s + "-" + i.ToString + ".txt") = False Then
                            OutputFN = s + "-" + i.ToString + ".txt"
                            Exit For
                        End If
                    Next
                End If

                ' The prompt is shown again for each converted row but closed only once, after the
                ' loop.
                WaitPrompt(GetWord("converting"), Me, lProgress)

                Try
                    PDF_to_Text_VB6(tlvit.Text, OutputFN)

                    ' Success is judged only by whether the output file exists.
                    If FileIO.FileSystem.FileExists(OutputFN) = False Then
                        tlvit.SubItems(2).Text = GetWord("need_pass") & "/" & GetWord("error")
                        tlvit.Tag = "need_pass/error"
                        tlvit.SubItems(2).ForeColor = Color.Red
                        ' The status tag is cleared so that the open loop below cannot open an
                        ' output left from an earlier run of this row.
                        tlvit.SubItems(2).Tag = Nothing
                    Else
                        ' Trial: keep only the first 800 characters, then the order footer.
                        If licenseType.Length < 1 Then
                            ' The full text is read as UTF-8, and the shortened copy is written to
                            ' a ".tmp" file beside the output.
                            Dim sr As New System.IO.StreamReader(OutputFN, System.Text.Encoding.UTF8)
                            Dim sw As New System.IO.StreamWriter(OutputFN & ".tmp", False, System.Text.Encoding.UTF8)
                            Dim z As String = sr.ReadToEnd

                            If z.Length > 800 Then sw.WriteLine(z.Substring(0, 800)) Else sw.WriteLine(z)
                            ' The order address in the footer follows the language: de, fr, sc and
                            ' tc each have their own, and every other language uses the default.
                            sw.WriteLine(vbNewLine & GetWord("footer_ptx") & vbNewLine & vbNewLine & GetWord("buy_page") & vbNewLine & IIf(My.Settings.lang = "de", My.Settings.u_order_clean_de, IIf(My.Settings.lang = "fr", My.Settings.u_order_clean_fr, IIf(My.Settings.lang = "sc", My.Settings.u_order_clean_sc, IIf(My.Settings.lang = "tc", My.Settings.u_order_clean_tc, My.Settings.u_order_clean)))).ToString)
                            ' Both streams are closed before the delete and rename, so neither
                            ' file is still held open.
                            sr.Close()
                            sw.Close()
                            FileIO.FileSystem.DeleteFile(OutputFN)
                            ' The temp file takes the original name, so the trial output ends up
                            ' at the same path that was checked above.
                            FileSystem.Rename(OutputFN & ".tmp", OutputFN)
                        End If

                        ' The status shows just the file name, while the tag keeps the full path
                        ' for the open loop. An empty item Tag clears any earlier error state.
                        tlvit.SubItems(2).Text = New System.IO.FileInfo(OutputFN).Name
                        tlvit.SubItems(2).Tag = OutputFN
                        tlvit.Tag = ""
                        tlvit.SubItems(2).ForeColor = Color.Blue
                        IsConverted = True
                    End If
                Catch ex As Exception
                    tlvit.SubItems(2).Text = GetWord("need_pass") & "/" & GetWord("error")
                    tlvit.Tag = "need_pass/error"
                    tlvit.SubItems(2).ForeColor = Color.Red
                    tlvit.SubItems(2).Tag = Nothing
                End Try
            End If
        Next
        ' A single call closes the prompt once all rows are done, whatever path each row took.
        AfterPrompt(Me, lProgress)

        ' A sound plays only when the configured sound file exists.
        If FileIO.FileSystem.FileExists(My.Settings.play_sound) Then My.Computer.Audio.Play(My.Settings.play_sound)

        If IsConverted Then
            ' Only Yes opens files. Every row whose status tag points to an existing file is
            ' opened, including rows converted in an earlier run and left alone this time.
            If MsgBox(GetWord("complete") & vbNewLine & GetWord("view_now_other"), MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "PDF to X") = MsgBoxResult.Yes Then
                For Each tlvit As ListViewItem In tlvPTT.Items
                    If tlvit.SubItems(2).Tag Is Nothing = False Then
                        If FileIO.FileSystem.FileExists(tlvit.SubItems(2).Tag.ToString) Then
                            TFile.ExecFileFolder(tlvit.SubItems(2).Tag.ToString, AppWinStyle.NormalFocus)
                        End If
                    End If
                Next
            End If
        End If
    End Sub

#End Region

#Region "PTH"

    ''' <summary>
    ''' Works like ConvertPTT but writes .html files. It falls back to a fixed name for some source
    ''' names and counts each trial output in the settings.
    ''' </summary>
    Public Sub ConvertPTH(ByVal convertAgain As MsgBoxResult)
        Dim ok As Boolean
        Const fe As String = ".html"
        Dim fs As String = String.Empty
        Dim fd As FileInfo
        Dim isName As Boolean

        For Each item As ListViewItem In tlvPTH.Items
            If Not FileIO.FileSystem.FileExists(item.Text) Then
                item.SubItems(2).Text = GetWord("no_exist")
                item.Tag = "no_exist"
                item.SubItems(2).ForeColor = Color.Red
                Continue For
            End If

            ' The status texts are compared as GetWord returns them in the current language.
            If General.InStrings(item.SubItems(2).Text, {GetWord("ready"), GetWord("no_exist"), GetWord("need_pass") & "/" & GetWord("error")}) OrElse convertAgain <> MsgBoxResult.No Then
                fd = New FileInfo(item.Text)
                isName = True
                ' Every character of the file name, extension included, is checked.
                For Each c As Char In fd.Name
                    ' A name holding any character outside 1..128 is written as "output.html".
                    If Asc(c) > 128 OrElse Asc(c) < 1 Then
                        isName = False
                        Exit For
                    End If
                Next
                If isName Then
                    ' "report.pdf" becomes "report.html".
                    fs = fd.Name.Substring(0, fd.Name.Length - 4) & fe
                Else
                    ' For example, a name holding a character whose Asc value is above 128 becomes
                    ' "output.html", or "output-0.html" when that file already exists.
                    fs = "output" & fe
                End If

                If rbSame.Checked Then
                    fs = fd.DirectoryName & "\" & fs
                Else
                    fs = tbPath.Text & "\" & fs
                End If
                If FileIO.FileSystem.FileExists(fs) Then
                    ' Five characters, ".html", are cut before the suffix is added, so "a.html" is
                    ' followed by "a-0.html", "a-1.html" and so on.
                    Dim fsa = fs.Substring(0, fs.Length - 5)
                    For i = 0 To 9999
                        If Not FileIO.FileSystem.FileExists(fsa & "-" & i.ToString & fe) Then
                            fs = fsa & "-" & i.ToString & fe
                            Exit For
                        End If
                    Next
                End If

                WaitPrompt(GetWord("converting"), Me, lProgress)

                Try
                    ' As with text, success is decided afterwards by whether the .html file
                    ' exists, not by this call returning.
                    PDF_to_HTML_VB6(item.Text, fs)

                    If Not FileIO.FileSystem.FileExists(fs) Then
                        item.SubItems(2).Text = GetWord("need_pass") & "/" & GetWord("error")
                        item.Tag = "need_pass/error"
                        item.SubItems(2).ForeColor = Color.Red
                        item.SubItems(2).Tag = Nothing
                    Else
                        item.SubItems(2).Text = New FileInfo(fs).Name
                        item.SubItems(2).Tag = fs
                        item.Tag = ""
                        item.SubItems(2).ForeColor = Color.Blue
                        ok = True

                        ' A trial counts every produced file at once, so the count holds even if
                        ' the batch stops later.
                        If licenseType.Length < 1 Then
                            ' The counter is saved and the licence display refreshed straight
                            ' away, so the count stays up to date even if later rows fail.
                            My.Settings.files += 1
                            My.Settings.Save()
                            DisplayLicense(Me)
                        End If
                    End If
                Catch ex As Exception
                    item.SubItems(2).Text = GetWord("need_pass") & "/" & GetWord("error")
                    item.Tag = "need_pass/error"
                    item.SubItems(2).ForeColor = Color.Red
                    item.SubItems(2).Tag = Nothing
                End Try
            End If
        Next

        AfterPrompt(Me, lProgress)

        If FileIO.FileSystem.FileExists(My.Settings.play_sound) Then My.Computer.Audio.Play(My.Settings.play_sound)

        ' AndAlso means the question is asked only when at least one row succeeded.
        If ok AndAlso MsgBox(GetWord("complete") & vbNewLine & GetWord("view_now_other"), MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "PDF to X") = MsgBoxResult.Yes Then
            For Each item As ListViewItem In tlvPTH.Items
                If item.SubItems(2).Tag Is Nothing Then Continue For
                If FileIO.FileSystem.FileExists(item.SubItems(2).Tag.ToString) Then TFile.ExecFileFolder(item.SubItems(2).Tag.ToString, AppWinStyle.NormalFocus)
            Next
        End If
    End Sub

#End Region

#Region "PTJ"

    ''' <summary>
    ''' Converts tlvPTJ to images in the checked format, with the resolution, rotation, direction and
    ''' colours of My.Settings (set in Options), then header, footer and the trial watermark.
    ''' </summary>
    Public Sub ConvertPTJ(ByVal convertAgain As MsgBoxResult)
        ' Set True once any row's images reach the output folder.
        Dim Succeed As Boolean
        Dim fo As String = String.Empty
        For Each lvi As ListViewItem In tlvPTJ.Items
            ' PTJ rows keep the full path in the tooltip. The status is shown at subitem 4, with
            ' its state word in subitem 3's Tag.
            If Not FileIO.FileSystem.FileExists(lvi.ToolTipText) Then
                lvi.SubItems(4).Text = GetWord("no_exist")
                lvi.SubItems(3).Tag = "no_exist"
                lvi.SubItems(4).ForeColor = Color.Red
                GoTo NextLvi
            End If
            ' Rows that still need a password are skipped whatever answer convertAgain holds.
            If lvi.SubItems(4).Text = GetWord("need_pass") Then GoTo NextLvi
            If InStrings(lvi.SubItems(4).Text, New String() {GetWord("need_pass"), GetWord("ready"), GetWord("no_exist"), GetWord("error")}) OrElse convertAgain <> MsgBoxResult.No Then
                If rbSame.Checked Then
                    fo = New FileInfo(lvi.ToolTipText).DirectoryName
                Else
                    fo = tbPath.Text
                End If

                Dim fn As String = String.Empty
                Dim tn As String = String.Empty
                ' The range text is lowercased and trimmed. The "all" word gives pages 1 to the
                ' count in column 2, "3" gives 3 to 3, and "2-5" gives 2 to 5.
                Dim pr As String = lvi.SubItems(3).Text.ToLower.Trim
                If pr = GetWord("all_l") Then
                    fn = "1" : tn = lvi.SubItems(2).Text
                Else
                    ' Only the first two parts of the split are used, so "2-5-8" converts pages 2
                    ' to 5.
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
                ' The password comes from the row's Tag; with no Tag an empty password is used.
                If Not lvi.Tag Is Nothing Then pwd = lvi.Tag.ToString

                WaitPrompt(GetWord("converting"), Me, lProgress)

                Dim codeOption As Integer
                Dim imgFormat As System.Drawing.Imaging.ImageFormat
                ' GIF is exported as JPEG and turned into GIF after the image steps; PCX and TGA
                ' leave imgFormat as Nothing and skip those steps.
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
                    ' The steps below read and write images through GDI+, which takes a path as it
                    ' stands, so their paths are joined with the system's separator.
                    Dim c As My.MySettings = My.Settings
                    ' The Finally makes ClosePDF run even when the export throws, and the error
                    ' then reaches the outer Catch.
                    Dim pdfId As Integer = SelfService.OpenPDF(lvi.ToolTipText, pwd)
                    ' A resolution below 2 is unset and gives 110; colour "W" is 8 bits, any other 24.
                    Try
                        ' The pages fn to tn are exported into a "ptjtmp" folder inside the output
                        ' folder. CInt throws on range text that is not a number, which marks the
                        ' row as an error.
                        SelfService.ExportIMG(pdfId, Path.Combine(fo, "ptjtmp"), "", codeOption, CInt(IIf(c.resolution < 2, 110, c.resolution)), CInt(IIf(c.color = "W", 8, 24)), CInt(fn), CInt(tn), 0)
                    Finally
                        SelfService.ClosePDF(pdfId)
                    End Try
                    Dim position As TSSFL.Utility.TImage.WatermarkPosition
                    If Not rbPCX.Checked AndAlso Not rbTGA.Checked Then
                        With c
                            If .use_header OrElse .use_footer Then
                                If .use_header Then
                                    Select Case .header_pos
                                        Case "L" : position = TSSFL.Utility.TImage.WatermarkPosition.TopLeft
                                        Case "C" : position = TSSFL.Utility.TImage.WatermarkPosition.TopCenter
                                        Case "R" : position = TSSFL.Utility.TImage.WatermarkPosition.TopRight
                                    End Select
                                    Try
                                        ' Each step writes into a subfolder of ptjtmp, which then
                                        ' replaces the originals.
                                        Dim d As New DirectoryInfo(Path.Combine(fo, "ptjtmp"))
                                        FileIO.FileSystem.CreateDirectory(Path.Combine(d.FullName, "headertmp"))
                                        For Each fi As FileInfo In d.GetFiles()
                                            ' The last argument is 255 minus trans times 2.55: a
                                            ' trans of 0 gives 255, 40 gives 153, and 100 gives 0.
                                            TImage.AddWatermarkText(fi.FullName, Path.Combine(d.FullName, "headertmp", fi.Name), imgFormat, .header_text, .header_fn, .header_fs, .header_bold, .header_italic, .header_under, position, System.Drawing.Color.FromArgb(c.header_color), 255 - c.header_trans * 2.55)
                                        Next
                                        ' The overwrite flag moves each stamped file back into
                                        ' ptjtmp in place of the original of the same name.
                                        FileIO.FileSystem.MoveDirectory(Path.Combine(d.FullName, "headertmp"), d.FullName, True)
                                    Catch ex As Exception
                                        ' Rethrown so that the outer Catch deletes ptjtmp and
                                        ' marks the row as an error.
                                        Throw
                                    End Try
                                End If
                                If .use_footer Then
                                    Select Case .footer_pos
                                        Case "L" : position = TSSFL.Utility.TImage.WatermarkPosition.DownLeft
                                        Case "C" : position = TSSFL.Utility.TImage.WatermarkPosition.DownCenter
                                        Case "R" : position = TSSFL.Utility.TImage.WatermarkPosition.DownRight
                                    End Select
                                    Try
                                        Dim d As New DirectoryInfo(Path.Combine(fo, "ptjtmp"))
                                        FileIO.FileSystem.CreateDirectory(Path.Combine(d.FullName, "footertmp"))
                                        For Each fi As FileInfo In d.GetFiles()
                                            TImage.AddWatermarkText(fi.FullName, Path.Combine(d.FullName, "footertmp", fi.Name), imgFormat, .footer_text, .footer_fn, .footer_fs, .footer_bold, .footer_italic, .footer_under, position, System.Drawing.Color.FromArgb(c.footer_color), 255 - c.footer_trans * 2.55)
                                        Next
                                        FileIO.FileSystem.MoveDirectory(Path.Combine(d.FullName, "footertmp"), d.FullName, True)
                                    Catch ex As Exception
                                        Throw
                                    End Try
                                End If
                            End If
                        End With
                    End If
                    ' Rotation by the saved angle; any direction but "R" turns left (negative).
                    If Not rbPCX.Checked AndAlso Not rbTGA.Checked AndAlso c.rotate <> 0 Then
                        ' For example, a rotate of 90 with direction "L" gives -90.
                        Dim degree As Integer = c.rotate
                        If c.direction <> "R" Then degree = -degree
                        Try
                            Dim d As New DirectoryInfo(Path.Combine(fo, "ptjtmp"))
                            FileIO.FileSystem.CreateDirectory(Path.Combine(d.FullName, "rotatetmp"))
                            For Each fi As FileInfo In d.GetFiles()
                                ' Using disposes the loaded image and the turned copy before the
                                ' folder move, so no file is still held open by GDI+.
                                Using img As System.Drawing.Image = System.Drawing.Image.FromFile(fi.FullName), turned As System.Drawing.Image = Rotate(img, degree)
                                    turned.Save(Path.Combine(d.FullName, "rotatetmp", fi.Name), imgFormat)
                                End Using
                            Next
                            FileIO.FileSystem.MoveDirectory(Path.Combine(d.FullName, "rotatetmp"), d.FullName, True)
                        Catch ex As Exception
                            Throw
                        End Try
                    End If
                    ' The trial watermark comes after rotation and before the GIF step.
                    If licenseType.Length < 1 Then
                        If Not rbPCX.Checked AndAlso Not rbTGA.Checked Then
                            Try
                                Dim d As New DirectoryInfo(Path.Combine(fo, "ptjtmp"))
                                FileIO.FileSystem.CreateDirectory(Path.Combine(d.FullName, "watertmp"))
                                For Each fi As FileInfo In d.GetFiles()
                                    ' The trial mark uses fixed text, Arial at size 29 in red
                                    ' across the whole image, with 99 as the last argument.
                                    TImage.AddWatermarkText(fi.FullName, Path.Combine(d.FullName, "watertmp", fi.Name), imgFormat, "Converted by PDF to X" & vbCrLf & vbCrLf & My.Settings.u_home_clean, "Arial", 29, False, False, False, TImage.WatermarkPosition.FullScreen, Color.Red, 99)
                                Next
                                FileIO.FileSystem.MoveDirectory(Path.Combine(d.FullName, "watertmp"), d.FullName, True)
                            Catch ex As Exception
                                Throw
                            End Try
                        End If
                    End If
                    If rbGIF.Checked Then
                        Try
                            Dim d As New DirectoryInfo(Path.Combine(fo, "ptjtmp"))
                            For Each fi As FileInfo In d.GetFiles()
                                ' Each JPEG is saved as a GIF beside it, under its lowercased name
                                ' with ".jpg" changed to ".gif". It is disposed before Kill
                                ' removes the JPEGs.
                                Dim gif As System.Drawing.Image = System.Drawing.Image.FromFile(fi.FullName)
                                gif.Save(Path.Combine(fi.DirectoryName, fi.Name.ToLower.Replace(".jpg", ".gif")), System.Drawing.Imaging.ImageFormat.Gif)
                                gif.Dispose()
                            Next
                            ' The wildcard removes every .jpg left in ptjtmp, so only the GIFs go
                            ' on to renaming.
                            Kill(Path.Combine(d.FullName, "*.jpg"))
                        Catch ex As Exception
                            Throw
                        End Try
                    End If

                    ' One page gives "name.ext"; more give "name<page>.ext", e.g. 12.jpg from
                    ' Report.pdf becomes report12.jpg.
                    For Each fi As FileInfo In New DirectoryInfo(Path.Combine(fo, "ptjtmp")).GetFiles
                        ' When fn equals tn only one page was exported, and it takes the PDF's own
                        ' name with the image extension.
                        If CInt(tn) - CInt(fn) = 0 Then
                            Rename(fi.FullName, Path.Combine(fi.DirectoryName, lvi.Text.ToLower.Replace(".pdf", fi.Extension)))
                        Else
                            ' The page number is read from the name minus its last four
                            ' characters, so the exported names must be a number followed by a
                            ' four-character extension such as ".jpg".
                            Rename(fi.FullName, Path.Combine(fi.DirectoryName, lvi.Text.ToLower.Replace(".pdf", "") & CInt(fi.Name.Substring(0, fi.Name.Length - 4)) & fi.Extension))
                        End If
                    Next

                    ' The renamed images move into the output folder, overwriting files of the
                    ' same name, and ptjtmp is no longer there afterwards.
                    FileIO.FileSystem.MoveDirectory(Path.Combine(fo, "ptjtmp"), fo, True)
                    ' The status shows the output folder's name. Its full path, kept in subitem
                    ' 4's Tag, is what the view loop opens.
                    lvi.SubItems(4).Text = New DirectoryInfo(fo).Name
                    lvi.SubItems(3).Tag = ""
                    lvi.SubItems(4).Tag = fo
                    lvi.SubItems(4).ForeColor = Color.Blue
                    Succeed = True

                Catch ex As Exception
                    ' The staging folder goes too, so that its images do not pass to the next file.
                    If Directory.Exists(Path.Combine(fo, "ptjtmp")) Then FileIO.FileSystem.DeleteDirectory(Path.Combine(fo, "ptjtmp"), FileIO.DeleteDirectoryOption.DeleteAllContents)
                    ' The empty-tag and blue settings of the success path are replaced, so the
                    ' view loop skips this row.
                    lvi.SubItems(4).Text = GetWord("error")
                    lvi.SubItems(3).Tag = "error"
                    lvi.SubItems(4).ForeColor = Color.Red
                    lvi.SubItems(4).Tag = Nothing
                End Try
            End If
NextLvi:
        Next
        ' The prompt is closed once after all rows, including rows that were skipped through
        ' NextLvi.
        AfterPrompt(Me, lProgress)

        If FileIO.FileSystem.FileExists(My.Settings.play_sound) Then My.Computer.Audio.Play(My.Settings.play_sound)
        If Succeed Then
            ' Unlike PTT and PTH, Yes opens each row's output folder, so a folder shared by
            ' several rows opens once for each of them.
            If MsgBox(GetWord("complete") & vbCrLf & GetWord("view_now"), MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "PDF to X") = MsgBoxResult.Yes Then
                For Each lvi As ListViewItem In tlvPTJ.Items
                    If Not lvi.SubItems(4).Tag Is Nothing Then
                        If FileIO.FileSystem.DirectoryExists(lvi.SubItems(4).Tag.ToString) Then TFile.ExecFileFolder(lvi.SubItems(4).Tag.ToString, AppWinStyle.NormalFocus)
                    End If
                Next
            End If
        End If
    End Sub

#End Region

End Class
