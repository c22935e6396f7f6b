Imports System.Xml

Public Class StartTests

    <Fact>
    Public Sub MainStartsWithTheLanguageFileTexts()
        Dim en As New XmlDocument
        en.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "langs", "en.xml"))
        Dim word = Function(k As String) en.DocumentElement.Item(k).InnerText
        Run(Sub()
                Assert.Equal(word("add"), MainWindow.bOpen.Text)
                Assert.Equal(word("convert_all_btn"), MainWindow.bDo.Text)
                Assert.Equal(word("output_path"), MainWindow.gbPath.Text)
                Assert.Equal(word("wordpad"), MainWindow.rbRTF.Text)
                Assert.StartsWith(word("pdf_list"), MainWindow.tlvPTD.Columns(0).Text)
                Assert.Equal(word("purchase"), MainWindow.tsmiLBuy.Text)
                MainWindow.rbPTT.Checked = True
                Assert.True(MainWindow.pPTT.Visible)
                Assert.False(MainWindow.pPTD.Visible)
                MainWindow.rbPTD.Checked = True
            End Sub)
    End Sub

End Class
