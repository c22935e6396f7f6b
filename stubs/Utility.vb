' Stand-in for the TSSFL.Utility library (outside code that can't be had): string lookup, opening
' files and addresses with the desktop's opener, and the image steps (text stamps, rotation).
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Namespace TSSFL.Utility

    Public Module General

        ''' <summary>True when text equals one of the words.</summary>
        Public Function InStrings(ByVal text As String, ByVal ParamArray words() As String) As Boolean
            Return Array.IndexOf(words, text) >= 0
        End Function

    End Module

    Public Module TFile

        Public Sub ExecFileFolder(ByVal path As String, ByVal style As AppWinStyle)
            OpenRes(path)
        End Sub

        ''' <summary>
        ''' Hands a file, folder or address to the desktop's opener; a path's Windows separators
        ''' become this system's.
        ''' </summary>
        Public Sub OpenRes(ByVal path As String)
            If Not path.Contains("://") Then path = path.Replace("\"c, IO.Path.DirectorySeparatorChar)
            Process.Start(New ProcessStartInfo("xdg-open", """" & path & """") With {.UseShellExecute = False})
        End Sub

    End Module

    Public Module TImage

        Public Enum WatermarkPosition
            TopLeft
            TopCenter
            TopRight
            DownLeft
            DownCenter
            DownRight
            FullScreen
        End Enum

        ''' <summary>
        ''' Writes src to dst in the format with the text drawn at the position; alpha is 0..255.
        ''' FullScreen stretches the text across the middle of the image.
        ''' </summary>
        Public Sub AddWatermarkText(ByVal src As String, ByVal dst As String, ByVal format As ImageFormat, ByVal text As String,
                                    ByVal fontName As String, ByVal fontSize As Single, ByVal bold As Boolean, ByVal italic As Boolean,
                                    ByVal underline As Boolean, ByVal position As WatermarkPosition, ByVal color As Color, ByVal alpha As Integer)
            Dim bmp As Bitmap
            Using img As Image = Image.FromFile(src)
                bmp = New Bitmap(img)
            End Using
            Dim style As FontStyle = If(bold, FontStyle.Bold, 0) Or If(italic, FontStyle.Italic, 0) Or If(underline, FontStyle.Underline, 0)
            Using g As Graphics = Graphics.FromImage(bmp), brush As New SolidBrush(Color.FromArgb(Math.Max(0, Math.Min(255, alpha)), color))
                g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
                Dim font As New Font(fontName, fontSize, style, GraphicsUnit.Point)
                Dim size As SizeF = g.MeasureString(text, font)
                If position = WatermarkPosition.FullScreen Then
                    font = New Font(fontName, fontSize * bmp.Width * 0.8F / size.Width, style, GraphicsUnit.Point)
                    size = g.MeasureString(text, font)
                End If
                Dim margin As Single = bmp.Width / 50.0F
                Dim x As Single, y As Single
                Select Case position
                    Case WatermarkPosition.TopLeft, WatermarkPosition.DownLeft : x = margin
                    Case WatermarkPosition.TopRight, WatermarkPosition.DownRight : x = bmp.Width - size.Width - margin
                    Case Else : x = (bmp.Width - size.Width) / 2
                End Select
                Select Case position
                    Case WatermarkPosition.TopLeft, WatermarkPosition.TopCenter, WatermarkPosition.TopRight : y = margin
                    Case WatermarkPosition.FullScreen : y = (bmp.Height - size.Height) / 2
                    Case Else : y = bmp.Height - size.Height - margin
                End Select
                g.DrawString(text.Replace(vbCr, ""), font, brush, x, y)
                font.Dispose()
            End Using
            bmp.Save(dst, format)
            bmp.Dispose()
        End Sub

        ''' <summary>The image turned by degrees (clockwise; negative turns left) on a white ground.</summary>
        Public Function Rotate(ByVal image As Image, ByVal degree As Integer) As Image
            Dim rad As Double = degree * Math.PI / 180
            Dim w As Integer = CInt(Math.Round(Math.Abs(image.Width * Math.Cos(rad)) + Math.Abs(image.Height * Math.Sin(rad))))
            Dim h As Integer = CInt(Math.Round(Math.Abs(image.Width * Math.Sin(rad)) + Math.Abs(image.Height * Math.Cos(rad))))
            Dim bmp As New Bitmap(w, h)
            ' libgdiplus reads no resolution (0) from some formats; SetResolution takes only positive ones.
            If image.HorizontalResolution > 0 AndAlso image.VerticalResolution > 0 Then bmp.SetResolution(image.HorizontalResolution, image.VerticalResolution)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                g.InterpolationMode = InterpolationMode.HighQualityBicubic
                g.TranslateTransform(w / 2.0F, h / 2.0F)
                g.RotateTransform(degree)
                g.DrawImage(image, -image.Width / 2.0F, -image.Height / 2.0F, image.Width, image.Height)
            End Using
            Return bmp
        End Function

    End Module

End Namespace
