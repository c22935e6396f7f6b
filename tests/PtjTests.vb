''' <summary>
''' Tests the PTJ tab, which writes PDF pages as image files. Fresh checks the format button and
''' writes the image settings into My.Settings. Convert adds one PDF and clicks bDo with two No
''' answers set up, and the results are then opened with Bitmap or read as raw bytes. Checks cover
''' the page numbers in output names, the leading bytes for each format, ranges, rotation, the
''' header drawing and the trial watermark.
''' </summary>
Public Class PtjTests

    ''' <summary>Empties the PTJ list, checks the format button, and sets the image settings.</summary>
    Private Sub Fresh(ByVal format As RadioButton, Optional ByVal rotate As Integer = 0, Optional ByVal header As Boolean = False)
        MainWindow.rbPTJ.Checked = True
        MainWindow.bEmpty.PerformClick()
        MainWindow.rbSame.Checked = True
        format.Checked = True
        ' A resolution of 72 keeps page sizes predictable; a test that needs another value sets it
        ' after Fresh, because Fresh overwrites it.
        My.Settings.resolution = 72
        My.Settings.rotate = rotate
        My.Settings.direction = "L"
        My.Settings.color = "T"
        My.Settings.use_header = header
        My.Settings.use_footer = False
        My.Settings.header_text = "HEADER TEXT"
        My.Settings.header_pos = "C"
        My.Settings.header_fs = 20
        ' Stored as an ARGB integer; the header test later looks for strongly blue pixels near the
        ' top of the image.
        My.Settings.header_color = Color.Blue.ToArgb
    End Sub

    Private Sub Convert(ByVal pdf As String)
        MainWindow.AddFiles("PTDJ", {pdf})
        Answer(DialogResult.No)
        Answer(DialogResult.No)
        MainWindow.bDo.PerformClick()
        AssertAllAnswered()
    End Sub

    <Fact>
    Public Sub ExportsEveryPageAsAnImageAtTheResolutionWithTheTrialWatermark()
        Dim pdf As String = MakePdf("ptj/a.pdf", "Page one", "Page two", "Page three")
        Run(Sub()
                Fresh(MainWindow.rbJPG)
                My.Settings.resolution = 144
                Convert(pdf)
                ' Column 4 shows the output folder's name, and its Tag holds the full path, which
                ' the test then opens with bPTJOpenResult.
                Assert.Equal("ptj", MainWindow.tlvPTJ.Items(0).SubItems(4).Text)
                Assert.Equal(Path.Combine(Work, "ptj"), MainWindow.tlvPTJ.Items(0).SubItems(4).Tag)
                MainWindow.tlvPTJ.SelectedItems.Clear()
                MainWindow.tlvPTJ.Items(0).Selected = True
                MainWindow.bPTJOpenResult.PerformClick()
            End Sub)
        Assert.True(Opened(Path.Combine(Work, "ptj")))
        ' Three pages give a1 to a3 next to the source PDF; the names are sorted because GetFiles
        ' returns them in no fixed order.
        Assert.Equal({"a.pdf", "a1.jpg", "a2.jpg", "a3.jpg"}, Directory.GetFiles(Path.Combine(Work, "ptj")).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))
        Using img As New Bitmap(Path.Combine(Work, "ptj", "a2.jpg"))
            Assert.Equal(Drawing.Imaging.ImageFormat.Jpeg.Guid, img.RawFormat.Guid)
            ' At 144 dpi, A4 is twice 595 x 842, which is about 1190 x 1684, and one pixel either
            ' way is allowed.
            Assert.InRange(img.Width, 1189, 1191)
            Assert.InRange(img.Height, 1683, 1685)
            ' The red trial watermark stands across the middle of the page.
            Dim red As Integer = (From y In Enumerable.Range(img.Height \ 3, img.Height \ 3) From x In Enumerable.Range(0, img.Width)
                                  Let c = img.GetPixel(x, y) Where c.R > 200 AndAlso CInt(c.R) - c.G > 60 AndAlso CInt(c.R) - c.B > 60).Count
            ' Rows in the middle third are scanned for pixels whose red is above 200 and more than
            ' 60 above both green and blue; more than 20 such pixels count as the watermark.
            Assert.True(red > 20, red.ToString)
        End Using
    End Sub

    <Fact>
    Public Sub EachFormatButtonGivesFilesOfItsFormatAndOnePageGivesThePlainName()
        Dim pdf As String = MakePdf("ptj2/b.pdf", "Only page")
        ' Filled inside Run because the keys are MainWindow's buttons, and read after it.
        Dim magic As New Dictionary(Of RadioButton, Byte())
        Run(Sub()
                magic.Add(MainWindow.rbPNG, {&H89, &H50, &H4E, &H47})
                magic.Add(MainWindow.rbGIF, {&H47, &H49, &H46, &H38})
                magic.Add(MainWindow.rbBMP, {&H42, &H4D})
                magic.Add(MainWindow.rbTIF, {&H49, &H49, &H2A, 0})
                magic.Add(MainWindow.rbPCX, {10, 5, 1, 8})
                magic.Add(MainWindow.rbTGA, {0, 0, 2, 0})
            End Sub)
        ' The same one-page PDF is converted once for each format, each in its own Run.
        For Each kind In magic
            Run(Sub()
                    Fresh(kind.Key)
                    Convert(pdf)
                End Sub)
            ' With one page the name carries no page number, and the extension is the button's
            ' text in lower case, so the button captions must match the extensions.
            Dim file As String = Path.Combine(Work, "ptj2", "b." & kind.Key.Text.ToLower)
            ' Only as many leading bytes as are listed for the format are compared.
            Assert.Equal(kind.Value, IO.File.ReadAllBytes(file).Take(kind.Value.Length))
        Next
    End Sub

    <Fact>
    Public Sub ARangeExportsOnlyItsPages()
        Dim pdf As String = MakePdf("ptj3/c.pdf", "1", "2", "3")
        Run(Sub()
                Fresh(MainWindow.rbPNG)
                MainWindow.AddFiles("PTDJ", {pdf})
                ' Range 2-3 on three pages: both pages of the range are expected as c2 and c3, and
                ' page 1 is left out.
                MainWindow.tlvPTJ.Items(0).SubItems(3).Text = "2-3"
                Answer(DialogResult.No)
                Answer(DialogResult.No)
                MainWindow.bDo.PerformClick()
                AssertAllAnswered()
            End Sub)
        ' The *.png filter keeps the source PDF out of the list.
        Assert.Equal({"c2.png", "c3.png"}, Directory.GetFiles(Path.Combine(Work, "ptj3"), "*.png").Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))
    End Sub

    <Fact>
    Public Sub TheSettingsTurnTheImagesAndStampTheHeader()
        Dim pdf As String = MakePdf("ptj4/d.pdf", "Turned")
        Run(Sub()
                Fresh(MainWindow.rbJPG, rotate:=90, header:=True)
                Convert(pdf)
            End Sub)
        ' No rotatetmp folder may be left next to the output after a rotated export.
        Assert.False(Directory.Exists(Path.Combine(Work, "ptj4", "rotatetmp")))
        Using img As New Bitmap(Path.Combine(Work, "ptj4", "d.jpg"))
            ' A4 at 72 dpi is 595 x 842; turned by 90 degrees it lies on its side.
            Assert.InRange(img.Width, 841, 843)
            Assert.InRange(img.Height, 594, 596)
        End Using
        Run(Sub()
                ' A second run without rotation, written as PNG, so that the blue header pixels
                ' can be searched.
                Fresh(MainWindow.rbPNG, header:=True)
                Convert(pdf)
            End Sub)
        Using img As New Bitmap(Path.Combine(Work, "ptj4", "d.png"))
            Dim blueRows = Enumerable.Range(0, img.Height).Where(Function(y) Enumerable.Range(0, img.Width).Any(Function(x)
                                                                                                                   Dim c As Color = img.GetPixel(x, y)
                                                                                                                   Return c.B > 200 AndAlso c.R < 100 AndAlso c.G < 100
                                                                                                               End Function)).ToList
            Assert.NotEmpty(blueRows)
            ' Every blue row lies in the top tenth of the image, which places the header at the
            ' top of the page.
            Assert.True(blueRows.Max < img.Height \ 10, blueRows.Max.ToString)
        End Using
    End Sub

End Class
