Imports System.Xml
Imports EasyConverterLib

''' <summary>
''' The program's globals: where it runs from, the licence found for the saved key, and the
''' language file that GetWord reads.
''' </summary>
Public Module Declarer

    Public startPath As String = IO.Path.GetDirectoryName(GetType(Declarer).Assembly.Location)
    ''' <summary>An empty licence type means a trial copy.</summary>
    Public licenseType As String = String.Empty
    Public licUser As String = String.Empty
    Public licCompany As String = String.Empty
    Public licensedPCs As String = String.Empty
    Public licExpire As String = String.Empty
    ''' <summary>Set once the saved key has been checked at start-up, with or without a key.</summary>
    Public verifiedKey As Boolean
    Public copyright As String = "2005-2026"
    Public xd As New XmlDocument
    ''' <summary>The LANG_TEXT element of xd.</summary>
    Public xeL As XmlElement
    Public p2w As New PDF2Word

End Module
