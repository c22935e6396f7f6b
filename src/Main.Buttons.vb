' Handles the main form's buttons and links, and its first showing, across four modes picked by
' rbPTD, rbPTJ, rbPTT and rbPTH, each with its own list. Buttons_Click works out the control's
' name and acts on the list from GetCurrentList. It opens inputs and results, adds or removes
' files, sets the output folder and opens menus and the Options dialog. ViewOut reads each
' selected item's result path from a sub-item Tag: column 4 in PTD/PTJ, column 2 in PTT/PTH.
' Me_Shown sets up images, the default path, sorting, text and settings, then reads command-line
' arguments to choose a mode and preload files.
Imports System.ComponentModel

Imports System.Drawing.Text
Imports System.Threading
Imports System.IO

Imports TSSFL.Utility
Imports TSSFL.UIControl

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With type "F" it opens each selected result itself, a folder in PTJ mode and a file
    ''' otherwise; any other type opens the folder containing the result. The message appears only
    ''' when no selected item could be opened, so an empty selection also shows it.
    ''' </summary>
    Private Sub ViewOut(ByVal type As String)
        ' Unless startPath ends in "Debug", a runtime error here moves on to the next statement
        ' instead of stopping.
        If Not (startPath Like "*Debug") Then On Error Resume Next
        Dim openOK As Boolean
        Dim tlv As ListView = GetCurrentList()
        For Each lvi As ListViewItem In tlv.SelectedItems
            Dim path As Object
            If rbPTD.Checked Or rbPTJ.Checked Then
                path = lvi.SubItems(4).Tag
            ElseIf rbPTT.Checked Or rbPTH.Checked Then
                path = lvi.SubItems(2).Tag
            End If
            If path IsNot Nothing Then
                If type = "F" Then
                    If rbPTJ.Checked Then
                        If My.Computer.FileSystem.DirectoryExists(path.ToString) Then
                            ExecFileFolder(path.ToString, AppWinStyle.NormalFocus)
                            openOK = True
                        End If
                    Else
                        If My.Computer.FileSystem.FileExists(path.ToString) Then
                            ExecFileFolder(path.ToString, AppWinStyle.NormalFocus)
                            openOK = True
                        End If
                    End If
                Else
                    If My.Computer.FileSystem.DirectoryExists(System.IO.Path.GetDirectoryName(path.ToString)) Then
                        ExecFileFolder(System.IO.Path.GetDirectoryName(path.ToString), AppWinStyle.NormalFocus)
                        openOK = True
                    End If
                End If
            End If
        Next
        If openOK = False Then
            MsgBox(GetWord("no_view"), MsgBoxStyle.Information, "PDF to X")
        End If
    End Sub

    ''' <summary>
    ''' The action is chosen by the sender's Name. The PDF and result buttons read the first
    ''' selected item: ToolTipText holds the PDF in PTD/PTJ and Text holds it in PTT/PTH.
    ''' </summary>
    Private Sub Buttons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOpen.Click, bRemove.Click, bEmpty.Click, llSelPath.Click, llOpen.Click, llPTJOther.Click, bOpt.Click, bLang.Click, bLicense.Click, bHelp.Click, bOpenPDF.Click, bOpenResult.Click, bPTTOpenPDF.Click, bPTTOpenResult.Click, bPTHOpenPDF.Click, bPTHOpenResult.Click, bPTJOpenPDF.Click, bPTJOpenResult.Click, bViewOutput.Click
        ' Outside Debug, errors are passed over, so a click with nothing selected does nothing
        ' past the failing Item(0) access.
        If Not (startPath Like "*Debug") Then On Error Resume Next
        Dim tlv As TListView = GetCurrentList()
        Select Case CType(sender, Control).Name
            ' Tab index 1 of Options is opened for this link and index 0 for bOpt.
            Case "llPTJOther" : Options.tc.SelectedIndex = 1 : Options.ShowDialog(Me)
            Case "bOpenPDF", "bPTJOpenPDF" : OpenPDF(tlv.SelectedItems.Item(0).ToolTipText)
            Case "bPTTOpenPDF", "bPTHOpenPDF" : OpenPDF(tlv.SelectedItems.Item(0).Text)
            Case "bOpenResult" : If tlv.SelectedItems.Item(0).SubItems(4).Tag IsNot Nothing Then OpenResult(tlv.SelectedItems.Item(0).SubItems(4).Tag.ToString, False)
            Case "bPTJOpenResult" : If tlv.SelectedItems.Item(0).SubItems(4).Tag IsNot Nothing Then OpenResult(tlv.SelectedItems.Item(0).SubItems(4).Tag.ToString, True)
            Case "bPTTOpenResult", "bPTHOpenResult" : If tlv.SelectedItems.Item(0).SubItems(2).Tag IsNot Nothing Then OpenResult(tlv.SelectedItems.Item(0).SubItems(2).Tag.ToString, False)
            Case "bOpt" : Options.tc.SelectedIndex = 0 : Options.ShowDialog(Me)
            Case "bLang" : cmsLangs.Show(bLang, 0, bLang.Height)
            Case "bLicense" : cmsLicense.Show(bLicense, 0, bLicense.Height)
            Case "bHelp" : cmsHelp.Show(bHelp, 0, bHelp.Height)
            Case "bOpen"
                Dim ofd As New OpenFileDialog
                ofd.Filter = GetWord("pdf_file")
                ofd.Multiselect = True
                ' The dialog result is not checked; on cancel FileNames is empty and AddFiles
                ' receives an empty array.
                ofd.ShowDialog()
                Dim files As String() = ofd.FileNames
                Select Case True
                    ' "PTDJ" and "PTTH" tell AddFiles which pair of modes the files are for.
                    Case rbPTD.Checked, rbPTJ.Checked : AddFiles("PTDJ", files)
                    Case rbPTT.Checked, rbPTH.Checked : AddFiles("PTTH", files)
                End Select
            Case "bViewOutput" : ViewOut("F")
            Case "bRemove"
                Dim removed As Boolean
                tlv.BeginUpdate()
                ' _removing is True only while the selected items are being removed. It is reset
                ' before EndUpdate redraws the list.
                _removing = True
                For Each lvi As ListViewItem In tlv.SelectedItems
                    lvi.Remove()
                    removed = True
                Next
                _removing = False
                tlv.EndUpdate()
                If removed = False Then
                    MsgBox(GetWord("no_remove"), MsgBoxStyle.Information, "PDF to X")
                End If
            Case "bEmpty"
                tlv.Items.Clear()
                ' HideOneRowCtls is called after the list is cleared.
                HideOneRowCtls()
            Case "llSelPath"
                Dim fbd As New FolderBrowserDialog
                fbd.Description = GetWord("sel_out")
                fbd.ShowDialog()
                ' A cancelled dialog leaves SelectedPath empty, so the path and the rbCustomize
                ' choice stay as they were.
                If fbd.SelectedPath.Length < 1 Then Exit Sub
                tbPath.Text = fbd.SelectedPath
                ' Choosing a folder also switches the output option to rbCustomize.
                rbCustomize.Checked = True
            Case "llOpen"
                If My.Computer.FileSystem.DirectoryExists(tbPath.Text) Then
                    OpenRes(tbPath.Text)
                Else
                    ' A missing folder is created before opening. The existence check that follows
                    ' catches a failed creation, since outside Debug its error is skipped.
                    My.Computer.FileSystem.CreateDirectory(tbPath.Text)
                    If Not My.Computer.FileSystem.DirectoryExists(tbPath.Text) Then
                        MsgBox(GetWord("path_no_exist") + ControlChars.NewLine + tbPath.Text,
                               MsgBoxStyle.Information, "PDF to X")
                        tbPath.Select()
                    Else
                        OpenRes(tbPath.Text)
                    End If
                End If
        End Select
    End Sub

    Private Sub Me_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Not (startPath Like "*Debug") Then On Error Resume Next
        ' Image order matters: locked24 takes index 0 and unlocked24 takes index 1.
        il.Images.Add(My.Resources.locked24)
        il.Images.Add(My.Resources.unlocked24)
        'Default output path
        tbPath.Text = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

        'Sort customization
        Dim lists As New List(Of TListView) From {tlvPTD, tlvPTT, tlvPTH, tlvPTJ}
        For Each tlv As TListView In lists
            ' The arrow marks column 0 as the current ascending sort, matching the comparer set
            ' below.
            tlv.Columns.Item(0).Text += " ▲"
            tlv.ListViewItemSorter = New ListViewItemComparer(0, SortOrder.Ascending)
            tlv.Sorting = SortOrder.Ascending
        Next

        ' Language text is loaded before saved settings, so settings are applied after the texts
        ' are in place.
        LoadLangText()
        LoadSettings()

        ' Argument 0 is the program path, so argument 1 is the mode flag. An unknown flag leaves
        ' the mode unchanged.
        If Environment.GetCommandLineArgs.Length > 1 Then
            Select Case Environment.GetCommandLineArgs(1)
                Case "-PTT", "-PTH"
                    If Environment.GetCommandLineArgs(1) = "-PTT" Then
                        rbPTT.Checked = True
                    Else
                        rbPTH.Checked = True
                    End If
                    ' The first 7 characters of argument 2 are dropped and the rest is split on
                    ' "|". For example, a 7-character prefix followed by "a.pdf|b.pdf" gives two
                    ' files. Without argument 2 the list stays empty; a shorter one throws here.
                    If Environment.GetCommandLineArgs.Length > 2 Then AddFiles("PTTH", Environment.GetCommandLineArgs(2).Substring(7).Split(New Char() {"|"c}))
                Case "-PTD", "-PTJ"
                    If Environment.GetCommandLineArgs(1) = "-PTD" Then
                        rbPTD.Checked = True
                    Else
                        rbPTJ.Checked = True
                    End If
                    ' Argument 2 is handled the same way here and goes to the PTD/PTJ list.
                    If Environment.GetCommandLineArgs.Length > 2 Then AddFiles("PTDJ", Environment.GetCommandLineArgs(2).Substring(7).Split(New Char() {"|"c}))
            End Select
        End If
    End Sub

End Class
