Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports UglyToad.PdfPig.Content
Imports UglyToad.PdfPig.Core
Imports UglyToad.PdfPig.Fonts.Standard14Fonts
Imports UglyToad.PdfPig.Writer

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one UI thread, started as the program starts them, and answers
''' their modal windows (message boxes, input boxes, dialogs) in the order the test queues answers.
''' </summary>
Public Module Gui

    Private ReadOnly _answers As New Queue(Of Action(Of Form))
    Private _pump As Form
    ''' <summary>The first failure of an answer, thrown by AssertAllAnswered.</summary>
    Private _failure As ExceptionDispatchInfo
    ''' <summary>The text of every modal window answered, in order.</summary>
    Public ReadOnly Seen As New List(Of String)
    ''' <summary>The folder that tests write into; the opener's log and the settings live there.</summary>
    Public ReadOnly Work As String = Path.Combine(Path.GetTempPath(), "ptx-tests-" & Process.GetCurrentProcess().Id)

    ''' <summary>Starts the UI thread and the program on the first call.</summary>
    Private Sub Start()
        Directory.CreateDirectory(Work)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(Work, "data"))
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", Path.Combine(Work, "opened.log"))
        Dim stubs As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(stubs, "stubs", "xdg-open"))
            stubs = Path.GetDirectoryName(stubs.TrimEnd("/"c))
        Loop
        Environment.SetEnvironmentVariable("PATH", Path.Combine(stubs, "stubs") & ":" & Environment.GetEnvironmentVariable("PATH"))
        Dim ready As New ManualResetEventSlim
        Dim t As New Thread(Sub()
                                _pump = New Form
                                Dim h As IntPtr = _pump.Handle
                                Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
                                AddHandler timer.Tick, AddressOf AnswerModal
                                timer.Start()
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.Wait()
        ' The start as the program does it: language file and key check, then the main window.
        Run(Sub()
                Dim app As New My.MyApplication
                app.MyApplication_Startup(app, Nothing)
                My.Forms.Main.Show()
            End Sub)
    End Sub

    ''' <summary>Runs the action on the UI thread and rethrows what it throws.</summary>
    Public Sub Run(ByVal action As Action)
        If _pump Is Nothing Then Start()
        Dim err As ExceptionDispatchInfo = Nothing
        _pump.Invoke(Sub()
                         Try
                             action()
                         Catch ex As Exception
                             err = ExceptionDispatchInfo.Capture(ex)
                         End Try
                     End Sub)
        If err IsNot Nothing Then err.Throw()
    End Sub

    Public ReadOnly Property MainWindow As Main
        Get
            Return My.Forms.Main
        End Get
    End Property

    ''' <summary>Queues an action for the next modal window that opens.</summary>
    Public Sub Answer(ByVal action As Action(Of Form))
        _answers.Enqueue(action)
    End Sub

    ''' <summary>Queues the answer of the next message box.</summary>
    Public Sub Answer(ByVal result As DialogResult)
        Answer(Sub(f) f.DialogResult = result)
    End Sub

    ''' <summary>Queues typing text into the next input box and pressing OK (Cancel when text is Nothing).</summary>
    Public Sub AnswerInput(ByVal text As String)
        Answer(Sub(f)
                   If text Is Nothing Then
                       f.DialogResult = DialogResult.Cancel
                   Else
                       Controls(f).OfType(Of TextBox).First.Text = text
                       f.DialogResult = DialogResult.OK
                   End If
               End Sub)
    End Sub

    ''' <summary>Clicks the button once the current handler has returned, so that a window it opens can be answered too.</summary>
    Public Sub Click(ByVal button As Button)
        button.BeginInvoke(New Action(AddressOf button.PerformClick))
    End Sub

    ''' <summary>The control of the form, at any depth, by name.</summary>
    Public Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True).Single, T)
    End Function

    Private Function Controls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    Private Sub AnswerModal(ByVal sender As Object, ByVal e As EventArgs)
        If _answers.Count = 0 Then Exit Sub
        ' The newest modal window is the one on top.
        Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(w) w.Visible AndAlso w.Modal)
        If f Is Nothing Then Exit Sub
        Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Seen.Add(If(field Is Nothing, f.Text, CStr(field.GetValue(f))))
        Try
            _answers.Dequeue()(f)
        Catch ex As Exception
            ' Closes the window so that the test goes on, and fails it in AssertAllAnswered.
            _failure = If(_failure, ExceptionDispatchInfo.Capture(ex))
            f.DialogResult = DialogResult.Cancel
        End Try
    End Sub

    ''' <summary>Fails when an answer failed or found no window, and drops what is left.</summary>
    Public Sub AssertAllAnswered()
        Dim left As Integer = _answers.Count
        Dim failure As ExceptionDispatchInfo = _failure
        _answers.Clear()
        _failure = Nothing
        If failure IsNot Nothing Then failure.Throw()
        Assert.True(left = 0, left & " answers left; windows seen: " & String.Join(" | ", Seen))
    End Sub

    ''' <summary>Writes a PDF with one page a text (lines split on vbLf), in Helvetica.</summary>
    Public Function MakePdf(ByVal name As String, ByVal ParamArray pages() As String) As String
        Dim b As New PdfDocumentBuilder
        Dim font = b.AddStandard14Font(Standard14Font.Helvetica)
        For Each text As String In pages
            Dim page = b.AddPage(PageSize.A4)
            Dim y As Double = 700
            For Each line As String In text.Split(ChrW(10))
                page.AddText(line, 12, New PdfPoint(60, y), font)
                y -= 16
            Next
        Next
        Dim file As String = Path.Combine(Work, name)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllBytes(file, b.Build())
        Return file
    End Function

    ''' <summary>A copy of the PDF that needs the user password to open (qpdf, AES-256).</summary>
    Public Function Encrypt(ByVal pdf As String, ByVal password As String) As String
        Dim locked As String = pdf.Replace(".pdf", "-locked.pdf")
        Process.Start("qpdf", "--encrypt " & password & " owner 256 -- """ & pdf & """ """ & locked & """").WaitForExit()
        Return locked
    End Function

    ''' <summary>True once the program has handed the file or address to the opener stand-in (it runs apart, so this waits a little).</summary>
    Public Function Opened(ByVal target As String) As Boolean
        Dim log As String = Path.Combine(Work, "opened.log")
        For i As Integer = 1 To 50
            If IO.File.Exists(log) AndAlso IO.File.ReadAllLines(log).Contains(target) Then Return True
            Thread.Sleep(100)
        Next
        Return False
    End Function

End Module
