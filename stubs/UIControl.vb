' Stand-in for the TSSFL.UIControl library (outside code that can't be had): the list view with a
' Scroll event, its column sorter, and the wait prompt.
Namespace TSSFL.UIControl

    Public Class TListView
        Inherits ListView

        Public Event Scroll As ScrollEventHandler

        Protected Overrides Sub WndProc(ByRef m As Message)
            MyBase.WndProc(m)
            ' WM_HSCROLL and WM_VSCROLL
            If m.Msg = &H114 OrElse m.Msg = &H115 Then RaiseEvent Scroll(Me, New ScrollEventArgs(ScrollEventType.EndScroll, 0))
        End Sub

    End Class

    ''' <summary>
    ''' Sorts by the text of one column; a sub-item whose Tag is "BYNUM" plus a number sorts by
    ''' that number.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer

        Private ReadOnly _column As Integer
        Private ReadOnly _order As SortOrder

        Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
            _column = column
            _order = order
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim a As ListViewItem.ListViewSubItem = CType(x, ListViewItem).SubItems(_column)
            Dim b As ListViewItem.ListViewSubItem = CType(y, ListViewItem).SubItems(_column)
            Dim r As Integer
            If TypeOf a.Tag Is String AndAlso TypeOf b.Tag Is String AndAlso a.Tag.StartsWith("BYNUM") AndAlso b.Tag.StartsWith("BYNUM") Then
                r = CLng(a.Tag.Substring(5)).CompareTo(CLng(b.Tag.Substring(5)))
            Else
                r = String.Compare(a.Text, b.Text, StringComparison.CurrentCultureIgnoreCase)
            End If
            Return If(_order = SortOrder.Descending, -r, r)
        End Function

    End Class

    Public Module MessageUtility

        ''' <summary>Shows the label with the text in the middle of the form.</summary>
        Public Sub WaitPrompt(ByVal text As String, ByVal form As Form, ByVal label As Label)
            label.Text = text
            label.Left = (form.ClientSize.Width - label.Width) \ 2
            label.Top = (form.ClientSize.Height - label.Height) \ 2
            label.Visible = True
            label.BringToFront()
            form.Cursor = Cursors.WaitCursor
            form.Refresh()
        End Sub

        Public Sub AfterPrompt(ByVal form As Form, ByVal label As Label)
            label.Visible = False
            form.Cursor = Cursors.Default
        End Sub

    End Module

End Namespace
