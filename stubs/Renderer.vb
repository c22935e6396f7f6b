' Stand-in for the page renderer (a renderer is not rebuilt here): draws each letter of the page where
' it stands, in black on a white page of the page's size at the dpi.
Imports UglyToad.PdfPig.Content

Public Module PageRenderer

    Public Function RenderPage(ByVal page As Page, ByVal dpi As Integer) As Bitmap
        Dim scale As Double = dpi / 72.0
        Dim bmp As New Bitmap(Math.Max(1, CInt(page.Width * scale)), Math.Max(1, CInt(page.Height * scale)))
        bmp.SetResolution(dpi, dpi)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            For Each letter As Letter In page.Letters
                If letter.Value.Trim.Length = 0 Then Continue For
                Dim size As Single = CSng(Math.Max(1, letter.PointSize) * scale)
                Using font As New Font("Arial", size, GraphicsUnit.Pixel)
                    ' PDF y runs up from the bottom; the baseline sits about 0.9 em below the top.
                    g.DrawString(letter.Value, font, Brushes.Black, CSng(letter.StartBaseLine.X * scale), CSng((page.Height - letter.StartBaseLine.Y) * scale - size * 0.9))
                End Using
            Next
        End Using
        Return bmp
    End Function

End Module
