''' <summary>
''' Does what a user does at the screen: answers the modal windows a job opens, picks files in
''' Mono's file dialogs and raises the events a mouse or a drop would.
''' </summary>
Module Ui
    ''' <summary>Runs the job; each answer is given, in order, to the next modal window that shows.</summary>
    Sub Answer(ByVal job As Action, ByVal ParamArray answers() As Action(Of Form))
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim seen As New List(Of Form)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim d As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso Not seen.Contains(x))
                               If d IsNot Nothing AndAlso pending.Count > 0 Then
                                   seen.Add(d)
                                   pending.Dequeue()(d)
                               End If
                           End Sub
        t.Start()
        Try
            job()
        Finally
            t.Dispose()
        End Try
        Assert.That(pending, Has.Count.EqualTo(0), "a dialog did not open")
    End Sub

    ''' <summary>Types the path into a file dialog's name box and presses Open or Save.</summary>
    Function PickFile(ByVal file As String) As Action(Of Form)
        Return Sub(d)
                   d.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.Text = "").Text = file
                   d.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
               End Sub
    End Function

    ''' <summary>Calls a control's protected On... method, which raises the event as Windows Forms does.</summary>
    Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(target, New Object() {e})
    End Sub

    Function Drop(ByVal ParamArray files() As String) As DragEventArgs
        Return New DragEventArgs(New DataObject(DataFormats.FileDrop, files), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
    End Function

    ''' <summary>A picture whose pixels all differ, so that a turn, a flip or JPEG loss shows.</summary>
    Function MakeImage(ByVal file As String, ByVal w As Integer, ByVal h As Integer) As String
        Using b As New Bitmap(w, h)
            For x As Integer = 0 To w - 1
                For y As Integer = 0 To h - 1
                    b.SetPixel(x, y, Color.FromArgb((x * 37 + y * 91) Mod 256, (x * x + y * 7) Mod 256, (x * y * 13) Mod 256))
                Next
            Next
            b.Save(file, Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function

    Function SamePixels(ByVal a As Bitmap, ByVal b As Bitmap) As Boolean
        If a.Size <> b.Size Then Return False
        For x As Integer = 0 To a.Width - 1
            For y As Integer = 0 To a.Height - 1
                If a.GetPixel(x, y) <> b.GetPixel(x, y) Then Return False
            Next
        Next
        Return True
    End Function
End Module
