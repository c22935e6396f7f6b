' Stand-ins for the converters that came as outside libraries (EasyConverterLib's PDF2Word and the
' VB6 PDF_to_Text / PDF_to_HTML functions): each writes the text of the pages, read with PdfPig.
Imports System.IO
Imports System.Net
Imports System.Text
Imports UglyToad.PdfPig
Imports UglyToad.PdfPig.DocumentLayoutAnalysis.TextExtractor

Public Module PdfConverters

    ''' <summary>The text of the pages, one string a page; throws when the PDF cannot be read.</summary>
    Friend Function PagesText(ByVal inFile As String, ByVal password As String, Optional ByVal fromPage As Integer = 1, Optional ByVal toPage As Integer = Integer.MaxValue) As List(Of String)
        Dim pages As New List(Of String)
        Using doc As PdfDocument = PdfDocument.Open(inFile, New ParsingOptions With {.Password = password})
            For p As Integer = fromPage To Math.Min(toPage, doc.NumberOfPages)
                pages.Add(ContentOrderTextExtractor.GetText(doc.GetPage(p)))
            Next
        End Using
        Return pages
    End Function

    ''' <summary>Writes the text of every page to outFile (UTF-8); nothing when the PDF cannot be read.</summary>
    Public Sub PDF_to_Text_VB6(ByVal inFile As String, ByVal outFile As String)
        Dim pages As List(Of String)
        Try
            pages = PagesText(inFile, "")
        Catch ex As Exception
            Return
        End Try
        File.WriteAllText(outFile, String.Join(vbCrLf & vbFormFeed, pages), Encoding.UTF8)
    End Sub

    ''' <summary>Writes a plain HTML page of every page's text; nothing when the PDF cannot be read.</summary>
    Public Sub PDF_to_HTML_VB6(ByVal inFile As String, ByVal outFile As String)
        Dim pages As List(Of String)
        Try
            pages = PagesText(inFile, "")
        Catch ex As Exception
            Return
        End Try
        Dim sb As New StringBuilder("<!DOCTYPE html>" & vbLf & "<html><head><meta charset=""utf-8""><title>")
        sb.Append(WebUtility.HtmlEncode(Path.GetFileNameWithoutExtension(inFile))).Append("</title></head><body>" & vbLf)
        For Each page As String In pages
            sb.Append("<div class=""page"">" & vbLf)
            For Each line As String In page.Split({vbCrLf, vbLf}, StringSplitOptions.None)
                sb.Append("<p>").Append(WebUtility.HtmlEncode(line)).Append("</p>" & vbLf)
            Next
            sb.Append("</div><hr>" & vbLf)
        Next
        sb.Append("</body></html>" & vbLf)
        File.WriteAllText(outFile, sb.ToString, Encoding.UTF8)
    End Sub

End Module

Namespace EasyConverterLib

    Public Class PDF2Word

        Public Property SaveAsDoc As Boolean

        ''' <summary>
        ''' Writes the text of pages fromPage..toPage as an RTF document (also for a .doc name, which
        ''' Word opens); throws when the PDF cannot be read.
        ''' </summary>
        Public Sub ConvertToWord(ByVal inFile As String, ByVal outFile As String, ByVal password As String, ByVal fromPage As Integer, ByVal toPage As Integer)
            Dim sb As New StringBuilder("{\rtf1\ansi\deff0{\fonttbl{\f0 Arial;}}\f0\fs22" & vbCrLf)
            Dim pages As List(Of String) = PagesText(inFile, password, fromPage, toPage)
            For i As Integer = 0 To pages.Count - 1
                If i > 0 Then sb.Append("\page" & vbCrLf)
                For Each c As Char In pages(i).Replace(vbCrLf, vbLf)
                    Select Case c
                        Case "\"c, "{"c, "}"c : sb.Append("\"c).Append(c)
                        Case vbLf : sb.Append("\par" & vbCrLf)
                        Case ChrW(0) To ChrW(127) : sb.Append(c)
                        Case Else : sb.Append("\u").Append(CShort(AscW(c))).Append("?")
                    End Select
                Next
                sb.Append("\par" & vbCrLf)
            Next
            sb.Append("}")
            File.WriteAllText(outFile, sb.ToString, Encoding.ASCII)
        End Sub

    End Class

End Namespace
