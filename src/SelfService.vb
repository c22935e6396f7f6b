Imports System.IO
Imports System.Drawing.Imaging
Imports UglyToad.PdfPig
Imports UglyToad.PdfPig.Exceptions
Imports TSSFL.Utility
Imports TSSFL.GraphicsIO

''' <summary>
''' Services that every form calls: the language words, the progress panel, the licence display,
''' the order and update pages, and the PDF pages (count, range, image export).
''' </summary>
Public Module SelfService

    ''' <summary>The PDFs that OpenPDF opened, by handle.</summary>
    Private ReadOnly _pdfs As New Dictionary(Of Integer, PdfDocument)
    Private _lastPdf As Integer

    ''' <summary>The text of the key's element in the loaded language file.</summary>
    Public Function GetWord(ByVal key As String) As String
        Return xeL.Item(key).InnerText
    End Function

    ''' <summary>Sets the text of every control under parent whose AccessibleDescription holds a key.</summary>
    Public Sub SetLangTexts(ByVal parent As Control)
        For Each ctl As Control In parent.Controls
            If ctl.AccessibleDescription IsNot Nothing AndAlso ctl.AccessibleDescription.Length > 0 Then ctl.Text = GetWord(ctl.AccessibleDescription)
            SetLangTexts(ctl)
        Next
    End Sub

    ''' <summary>Shows Main's progress panel in the middle of the window.</summary>
    Public Sub ShowProgress()
        Main.lProgText.Text = GetWord("converting")
        Main.lProgText.Width = Main.pProgress.Width
        Main.pProgress.Left = (Main.ClientSize.Width - Main.pProgress.Width) \ 2
        Main.pProgress.Top = (Main.ClientSize.Height - Main.pProgress.Height) \ 2
        Main.pProgress.Visible = True
        Main.pProgress.BringToFront()
        Main.Refresh()
    End Sub

    Public Sub HideProgress()
        Main.pProgress.Visible = False
    End Sub

    ''' <summary>Shows the trial state or the licence type on Main's title or About's lLicenseType.</summary>
    Public Sub DisplayLicense(ByVal frm As Form)
        Dim state As String = If(licenseType.Length < 1, GetWord("trial_version"), GetWord("license") & licenseType)
        If TypeOf frm Is About Then
            CType(frm, About).lLicenseType.Text = state
        Else
            frm.Text = "PDF to X - " & state
        End If
    End Sub

    ''' <summary>A licensed copy that failed a check goes back to being a trial.</summary>
    Public Sub VGetFileSize()
        licenseType = String.Empty
        licUser = String.Empty
        licCompany = String.Empty
        licensedPCs = String.Empty
        licExpire = String.Empty
        My.Settings.key = String.Empty
        My.Settings.Save()
        DisplayLicense(Main)
    End Sub

    ''' <summary>Opens the order page of the current language; the flag of the callers' form changes nothing here.</summary>
    Public Sub Purchase(Optional ByVal direct As Boolean = False)
        Select Case My.Settings.lang
            Case "de" : OpenRes(My.Settings.u_order_clean_de)
            Case "fr" : OpenRes(My.Settings.u_order_clean_fr)
            Case "sc" : OpenRes(My.Settings.u_order_clean_sc)
            Case "tc" : OpenRes(My.Settings.u_order_clean_tc)
            Case Else : OpenRes(My.Settings.u_order_clean)
        End Select
    End Sub

    ''' <summary>
    ''' Reads the newest version from u_latest (an address, or a file name beside the program) and
    ''' says whether it is newer than this copy, offering the update page when it is. Silent says
    ''' nothing when this copy is current.
    ''' </summary>
    Public Sub CheckLatestVer(ByVal silent As Boolean)
        Dim latest As Version
        Try
            latest = New Version(New Net.WebClient().DownloadString(New Uri(New Uri(startPath & "/"), My.Settings.u_latest)).Trim)
        Catch ex As Exception
            If Not silent Then MsgBox(GetWord("internet_err"), MsgBoxStyle.Exclamation, "PDF to X")
            Exit Sub
        End Try
        If latest > New Version(GetType(SelfService).Assembly.GetName().Version.ToString(3)) Then
            If MsgBox(GetWord("new_ver") & latest.ToString & vbCrLf & vbCrLf & GetWord("view_updates"), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "PDF to X") = MsgBoxResult.Yes Then
                Select Case My.Settings.lang
                    Case "sc" : OpenRes(My.Settings.u_updates_sc)
                    Case "tc" : OpenRes(My.Settings.u_updates_tc)
                    Case Else : OpenRes(My.Settings.u_updates)
                End Select
            End If
        ElseIf Not silent Then
            MsgBox(GetWord("latest_ver"), MsgBoxStyle.Information, "PDF to X")
        End If
    End Sub

    ''' <summary>
    ''' The page count, or -1 when the file needs a password or the password is wrong; 0 for a file
    ''' that can't be read, so that its row is whole and its conversion ends in an error.
    ''' </summary>
    Public Function GetPages(ByVal path As String, ByVal pwd As String) As Integer
        Try
            Using doc As PdfDocument = PdfDocument.Open(path, New ParsingOptions With {.Password = pwd})
                Return doc.NumberOfPages
            End Using
        Catch ex As PdfDocumentEncryptedException
            Return -1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>True for the "all" word, a page "n" or a range "a-b" with 1 &lt;= a &lt;= b &lt;= pages.</summary>
    Public Function CheckPagesRange(ByVal text As String, ByVal pages As Integer) As Boolean
        If text.Trim.ToLower = GetWord("all_l") Then Return True
        Dim s() As String = text.Split("-"c)
        Dim a, b As Integer
        If s.Length > 2 OrElse Not Integer.TryParse(s(0).Trim, a) OrElse Not Integer.TryParse(s(s.Length - 1).Trim, b) Then Return False
        Return 1 <= a AndAlso a <= b AndAlso b <= pages
    End Function

    ''' <summary>Opens a PDF for ExportIMG and returns its handle.</summary>
    Public Function OpenPDF(ByVal path As String, ByVal pwd As String) As Integer
        _lastPdf += 1
        _pdfs.Add(_lastPdf, PdfDocument.Open(path, New ParsingOptions With {.Password = pwd}))
        Return _lastPdf
    End Function

    Public Sub ClosePDF(ByVal id As Integer)
        _pdfs(id).Dispose()
        _pdfs.Remove(id)
    End Sub

    ''' <summary>
    ''' Writes pages fromPage..toPage of an open PDF into folder as "prefix&lt;page&gt;.&lt;ext&gt;" at
    ''' the dpi. Codes: 1 BMP, 2 JPG, 3 TIF, 4 PNG, 6 PCX, 7 TGA. 24 colour bits keep the colours, 8
    ''' gives grey. The last argument is not used.
    ''' </summary>
    Public Sub ExportIMG(ByVal id As Integer, ByVal folder As String, ByVal prefix As String, ByVal code As Integer, ByVal dpi As Integer,
                         ByVal colorBits As Integer, ByVal fromPage As Integer, ByVal toPage As Integer, ByVal n As Integer)
        Dim exts() As String = {"", "bmp", "jpg", "tif", "png", "", "pcx", "tga"}
        Dim formats() As ImageFormat = {Nothing, ImageFormat.Bmp, ImageFormat.Jpeg, ImageFormat.Tiff, ImageFormat.Png}
        Directory.CreateDirectory(folder)
        For p As Integer = fromPage To toPage
            Dim bmp As Bitmap = RenderPage(_pdfs(id).GetPage(p), dpi)
            If colorBits = 8 Then
                Dim grey As New Bitmap(bmp.Width, bmp.Height)
                grey.SetResolution(dpi, dpi)
                Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(grey), ia As New ImageAttributes
                    ia.SetColorMatrix(New ColorMatrix({New Single() {0.3, 0.3, 0.3, 0, 0}, New Single() {0.59, 0.59, 0.59, 0, 0},
                                                       New Single() {0.11, 0.11, 0.11, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {0, 0, 0, 0, 1}}))
                    g.DrawImage(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height), 0, 0, bmp.Width, bmp.Height, GraphicsUnit.Pixel, ia)
                End Using
                bmp.Dispose()
                bmp = grey
            End If
            Dim file As String = Path.Combine(folder, prefix & p.ToString & "." & exts(code))
            Select Case code
                Case 6 : SavePcx(bmp, file)
                Case 7 : SaveTga(bmp, file)
                Case Else : bmp.Save(file, formats(code))
            End Select
            bmp.Dispose()
        Next
    End Sub

End Module
