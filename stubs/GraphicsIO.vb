' Stand-in for the TSSFL.GraphicsIO library (outside code that can't be had): writers for the two
' formats that GDI+ does not save, 24-bit PCX (RLE) and 24-bit uncompressed TGA.
Imports System.Drawing.Imaging
Imports System.IO

Namespace TSSFL.GraphicsIO

    Public Module ImageWriters

        ''' <summary>The image's rows, top first, as B, G, R bytes.</summary>
        Private Function Rows(ByVal image As Bitmap) As Byte()()
            Dim bmp As New Bitmap(image.Width, image.Height, PixelFormat.Format24bppRgb)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.DrawImage(image, 0, 0, image.Width, image.Height)
            End Using
            Dim data As BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), ImageLockMode.ReadOnly, PixelFormat.Format24bppRgb)
            Dim result(bmp.Height - 1)() As Byte
            For y As Integer = 0 To bmp.Height - 1
                result(y) = New Byte(bmp.Width * 3 - 1) {}
                Runtime.InteropServices.Marshal.Copy(data.Scan0 + y * data.Stride, result(y), 0, bmp.Width * 3)
            Next
            bmp.UnlockBits(data)
            bmp.Dispose()
            Return result
        End Function

        Public Sub SavePcx(ByVal image As Bitmap, ByVal path As String)
            Dim w As Integer = image.Width, h As Integer = image.Height
            Dim bytesPerLine As Integer = w + (w Mod 2)
            Using bw As New BinaryWriter(File.Create(path))
                Dim header(127) As Byte
                header(0) = 10 : header(1) = 5 : header(2) = 1 : header(3) = 8
                BitConverter.GetBytes(CShort(w - 1)).CopyTo(header, 8)
                BitConverter.GetBytes(CShort(h - 1)).CopyTo(header, 10)
                BitConverter.GetBytes(CShort(image.HorizontalResolution)).CopyTo(header, 12)
                BitConverter.GetBytes(CShort(image.VerticalResolution)).CopyTo(header, 14)
                header(65) = 3
                BitConverter.GetBytes(CShort(bytesPerLine)).CopyTo(header, 66)
                header(68) = 1
                bw.Write(header)
                For Each row As Byte() In Rows(image)
                    For plane As Integer = 2 To 0 Step -1
                        Dim line(bytesPerLine - 1) As Byte
                        For x As Integer = 0 To w - 1
                            line(x) = row(x * 3 + plane)
                        Next
                        Dim i As Integer = 0
                        Do While i < bytesPerLine
                            Dim run As Integer = 1
                            Do While i + run < bytesPerLine AndAlso run < 63 AndAlso line(i + run) = line(i)
                                run += 1
                            Loop
                            If run > 1 OrElse line(i) >= &HC0 Then bw.Write(CByte(&HC0 Or run))
                            bw.Write(line(i))
                            i += run
                        Loop
                    Next
                Next
            End Using
        End Sub

        Public Sub SaveTga(ByVal image As Bitmap, ByVal path As String)
            Using bw As New BinaryWriter(File.Create(path))
                Dim header(17) As Byte
                header(2) = 2
                BitConverter.GetBytes(CShort(image.Width)).CopyTo(header, 12)
                BitConverter.GetBytes(CShort(image.Height)).CopyTo(header, 14)
                header(16) = 24
                header(17) = &H20
                bw.Write(header)
                For Each row As Byte() In Rows(image)
                    bw.Write(row)
                Next
            End Using
        End Sub

    End Module

End Namespace
