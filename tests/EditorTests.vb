''' <summary>The image editor's jobs, each run through its own Form1 as a user runs it.</summary>
<TestFixture>
Public Class EditorTests
    ''' <summary>
    ''' Each test gets a fresh editor window. jpegquality, resp and temp are reached through the
    ''' type, so they outlive the form.
    ''' </summary>
    Private f As Editor.Form1
    Private dir As String
    Private picture As String

    <SetUp>
    Public Sub Start()
        dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
        ' This 6×3 picture is shared by most tests; some tests rewrite the same path at a new size
        ' with MakeImage.
        picture = MakeImage(Path.Combine(dir, "p.png"), 6, 3)
        ' The editor looks for convert.exe in the folder it was started in.
        Environment.CurrentDirectory = TestContext.CurrentContext.TestDirectory
        f = New Editor.Form1
        f.Show()
        Application.DoEvents()
    End Sub

    <TearDown>
    Public Sub Finish()
        ' The Exit test has already disposed the form, so Close is skipped then.
        If Not f.IsDisposed Then f.Close()
        ' jpegquality outlives the form, so it is reset to 70, the starting value
        ' JpegQualityDialogOpensAtCurrentValueAndCancelKeepsIt expects.
        Editor.Form1.jpegquality = 70
        Directory.Delete(dir, True)
    End Sub

    Private Sub OpenPicture()
        ' MenuItem4 shows a file dialog, and PickFile types the picture's path and presses Open.
        Answer(Sub() f.MenuItem4.PerformClick(), PickFile(picture))
    End Sub

    Private Sub Click(ByVal name As String)
        ' Menu items and toolbar buttons are found as non-public instance properties by their
        ' designer names, so one TestCase list can name either kind.
        Dim item As Object = f.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)
        If TypeOf item Is MenuItem Then
            DirectCast(item, MenuItem).PerformClick()
        Else
            ' ToolBarButton has no PerformClick, so the ToolBar's ButtonClick is raised for that
            ' button as a real click would.
            Raise(f.ToolBar1, "OnButtonClick", New ToolBarButtonClickEventArgs(DirectCast(item, ToolBarButton)))
        End If
    End Sub

    <Test>
    Public Sub StartLoadsIconAndToolbarImages()
        ' At start the form has 8 toolbar images and a 16-pixel icon. resp ends with the cursor
        ' file at index 0 and the icon file at 22.
        Assert.That(f.ImageList1.Images.Count, [Is].EqualTo(8))
        Assert.That(f.Icon.Width, [Is].EqualTo(16))
        Assert.That(Editor.Form1.resp(0), Does.EndWith("cursor1.cur"))
        Assert.That(Editor.Form1.resp(22), Does.EndWith("Iconconv.ico"))
    End Sub

    <Test>
    Public Sub OpenShowsSizeBytesAndPathAndEnablesMenus()
        OpenPicture()
        ' Panel 1 shows the size as W×H, panel 3 the file length plus "Byte", and panel 2 the full
        ' path.
        Assert.That(f.StatusBarPanel1.Text, [Is].EqualTo("6×3"))
        Assert.That(f.StatusBarPanel3.Text, [Is].EqualTo(New FileInfo(picture).Length.ToString() + "Byte"))
        Assert.That(f.StatusBarPanel2.Text, [Is].EqualTo(picture))
        Assert.That(f.MenuItem2.Enabled And f.MenuItem5.Enabled And f.MenuItem6.Enabled)
    End Sub

    <Test>
    Public Sub DropOnPanelOpensTheFirstFile()
        Dim enter As DragEventArgs = Drop(picture)
        Raise(f.Panel1, "OnDragEnter", enter)
        Assert.That(enter.Effect, [Is].EqualTo(DragDropEffects.Copy))
        ' Two files are dropped, but only the first, the 6×3 picture, opens; the 2×2 q.png is
        ' ignored.
        Raise(f.Panel1, "OnDragDrop", Drop(picture, MakeImage(Path.Combine(dir, "q.png"), 2, 2)))
        Assert.That(f.PictureBox1.Image.Size, [Is].EqualTo(New Size(6, 3)))
        Assert.That(f.StatusBarPanel2.Text, [Is].EqualTo(picture))
        Assert.That(f.MenuItem2.Enabled And f.MenuItem5.Enabled)
    End Sub

    ''' <summary>
    ''' Each menu item or toolbar button must give exactly the pixels Bitmap.RotateFlip gives for
    ''' its turn. A 90 or 270 turn makes the status read 3×6.
    ''' </summary>
    <TestCase("MenuItem14", RotateFlipType.Rotate90FlipNone)>
    <TestCase("MenuItem15", RotateFlipType.Rotate180FlipNone)>
    <TestCase("MenuItem16", RotateFlipType.Rotate270FlipNone)>
    <TestCase("MenuItem18", RotateFlipType.RotateNoneFlipX)>
    <TestCase("MenuItem19", RotateFlipType.RotateNoneFlipY)>
    <TestCase("MenuItem20", RotateFlipType.RotateNoneFlipXY)>
    <TestCase("ToolBarButton3", RotateFlipType.Rotate90FlipNone)>
    <TestCase("ToolBarButton4", RotateFlipType.RotateNoneFlipX)>
    <TestCase("ToolBarButton5", RotateFlipType.RotateNoneFlipY)>
    Public Sub RotateAndFlip(ByVal name As String, ByVal turn As RotateFlipType)
        OpenPicture()
        Dim expected As New Bitmap(picture)
        expected.RotateFlip(turn)
        Click(name)
        Assert.That(SamePixels(f.PictureBox1.Image, expected))
        Assert.That(f.StatusBarPanel1.Text, [Is].EqualTo(expected.Width.ToString() + "×" + expected.Height.ToString()))
    End Sub

    <TestCase("MenuItem22")>
    <TestCase("ToolBarButton7")>
    Public Sub ResizeThroughDialog(ByVal name As String)
        OpenPicture()
        ' Either entry opens Form4 filled with the current 6×3 size. Width and height are set
        ' apart, so 12×5 need not keep the aspect ratio.
        Answer(Sub() Click(name), Sub(d)
                                      Dim r As Editor.Form4 = DirectCast(d, Editor.Form4)
                                      Assert.That(r.Label2.Text, [Is].EqualTo("6×3"))
                                      Assert.That(r.NumericUpDown1.Value = 6 And r.NumericUpDown2.Value = 3)
                                      r.NumericUpDown1.Value = 12
                                      r.NumericUpDown2.Value = 5
                                      r.Button1.PerformClick()
                                  End Sub)
        Assert.That(f.PictureBox1.Image.Size, [Is].EqualTo(New Size(12, 5)))
        Assert.That(f.StatusBarPanel1.Text, [Is].EqualTo("12×5"))
    End Sub

    <Test>
    Public Sub PictureWiderThanThePanelStartsAtItsLeftEdge()
        ' The picture is made 100 pixels wider than Panel1, so its left edge must stay at 0, even
        ' after the window narrows by 40.
        picture = MakeImage(picture, f.Panel1.Width + 100, 10)
        OpenPicture()
        Assert.That(f.PictureBox1.Left, [Is].EqualTo(0))
        f.Width -= 40
        Assert.That(f.PictureBox1.Left, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub ResizeToZeroOrCancelLeavesThePicture()
        ' A zero width with OK, then Cancel with Button2, must both leave the picture
        ' pixel-identical to the file.
        OpenPicture()
        Answer(Sub() f.MenuItem22.PerformClick(), Sub(d)
                                                      DirectCast(d, Editor.Form4).NumericUpDown1.Value = 0
                                                      DirectCast(d, Editor.Form4).Button1.PerformClick()
                                                  End Sub)
        Answer(Sub() f.MenuItem22.PerformClick(), Sub(d) DirectCast(d, Editor.Form4).Button2.PerformClick())
        Assert.That(SamePixels(f.PictureBox1.Image, New Bitmap(picture)))
    End Sub

    <Test>
    Public Sub ResizeQualitySettingChangesTheResult()
        Dim results As New List(Of Bitmap)
        ' MenuItem31, 32 and 33 act as one group where only the clicked item is checked. The
        ' picture is reopened each pass, so every resize starts from the 6×3 original.
        For Each item As MenuItem In {f.MenuItem33, f.MenuItem32, f.MenuItem31}
            OpenPicture()
            item.PerformClick()
            Assert.That(f.MenuItem31.Checked, [Is].EqualTo(item Is f.MenuItem31))
            Assert.That(f.MenuItem32.Checked, [Is].EqualTo(item Is f.MenuItem32))
            Assert.That(f.MenuItem33.Checked, [Is].EqualTo(item Is f.MenuItem33))
            Answer(Sub() f.MenuItem22.PerformClick(), Sub(d)
                                                          ' Going from 6×3 to 17×11 scales by about 2.83 and
                                                          ' 3.67, so resize-quality differences show in the
                                                          ' pixels.
                                                          DirectCast(d, Editor.Form4).NumericUpDown1.Value = 17
                                                          DirectCast(d, Editor.Form4).NumericUpDown2.Value = 11
                                                          DirectCast(d, Editor.Form4).Button1.PerformClick()
                                                      End Sub)
            ' The result is copied because the next OpenPicture replaces the PictureBox image.
            results.Add(New Bitmap(f.PictureBox1.Image))
        Next
        Assert.That(SamePixels(results(0), results(2)), [Is].False)
        Assert.That(SamePixels(results(1), results(2)), [Is].False)
    End Sub

    <Test>
    Public Sub JpegQualityFromDialogIsUsedWhenSaving()
        ' At 64×64 the picture has enough pixels for JPEG quality to change the file size.
        picture = MakeImage(picture, 64, 64)
        OpenPicture()
        Dim sizes As New List(Of Long)
        For Each q As Integer In {10, 95}
            Answer(Sub() f.MenuItem24.PerformClick(), Sub(d)
                                                          Dim j As Editor.Form3 = DirectCast(d, Editor.Form3)
                                                          j.TrackBar1.Value = q
                                                          ' Form3's label follows the trackbar, so setting 10
                                                          ' shows "10%".
                                                          Assert.That(j.Label1.Text, [Is].EqualTo(q.ToString() + "%"))
                                                          j.Button1.PerformClick()
                                                      End Sub)
            ' The menu caption carries the chosen quality, for example JPEG品質設定[10%](&A).
            Assert.That(f.MenuItem24.Text, [Is].EqualTo("JPEG品質設定[" + q.ToString() + "%](&A)"))
            Dim file As String = Path.Combine(dir, q.ToString() + ".jpg")
            ' MenuItem5 is Save As, and the .jpg name makes it write JPEG at the quality just set.
            Answer(Sub() f.MenuItem5.PerformClick(), PickFile(file))
            Assert.That(New Bitmap(file).RawFormat, [Is].EqualTo(Imaging.ImageFormat.Jpeg))
            sizes.Add(New FileInfo(file).Length)
        Next
        Assert.That(sizes(0), [Is].LessThan(sizes(1)))
    End Sub

    <Test>
    Public Sub JpegQualityDialogOpensAtCurrentValueAndCancelKeepsIt()
        Answer(Sub() f.MenuItem24.PerformClick(), Sub(d)
                                                      ' The dialog opens at the current value, 70 here.
                                                      ' Cancel after moving to 20 leaves both jpegquality
                                                      ' and the caption at 70.
                                                      Assert.That(DirectCast(d, Editor.Form3).TrackBar1.Value, [Is].EqualTo(70))
                                                      DirectCast(d, Editor.Form3).TrackBar1.Value = 20
                                                      DirectCast(d, Editor.Form3).Button2.PerformClick()
                                                  End Sub)
        Assert.That(Editor.Form1.jpegquality, [Is].EqualTo(70))
        Assert.That(f.MenuItem24.Text, [Is].EqualTo("JPEG品質設定[70%](&A)"))
    End Sub

    <Test>
    Public Sub SaveAsWritesTheFormatOfTheExtension()
        OpenPicture()
        For Each kind As Imaging.ImageFormat In {Imaging.ImageFormat.Bmp, Imaging.ImageFormat.Png, Imaging.ImageFormat.Gif}
            ' The name comes from the format, giving s.bmp, s.png and s.gif, and status panel 2
            ' follows each saved path.
            Dim file As String = Path.Combine(dir, "s." + kind.ToString().ToLower())
            Answer(Sub() f.MenuItem5.PerformClick(), PickFile(file))
            Assert.That(New Bitmap(file).RawFormat, [Is].EqualTo(kind))
            Assert.That(f.StatusBarPanel2.Text, [Is].EqualTo(file))
        Next
        ' The extension is matched regardless of case, so U.PNG still saves as PNG.
        Dim upper As String = Path.Combine(dir, "U.PNG")
        Answer(Sub() f.MenuItem5.PerformClick(), PickFile(upper))
        Assert.That(New Bitmap(upper).RawFormat, [Is].EqualTo(Imaging.ImageFormat.Png))
    End Sub

    ''' <summary>
    ''' MenuItem25, 26, 27 and 29 save square icons of 16, 32, 64 and 128. MenuItem21 and Save As
    ''' with .ico keep 6×3, marked as side 0, and the open picture never changes.
    ''' </summary>
    <TestCase("MenuItem25", 16)>
    <TestCase("MenuItem26", 32)>
    <TestCase("MenuItem27", 64)>
    <TestCase("MenuItem29", 128)>
    <TestCase("MenuItem21", 0)>
    <TestCase("MenuItem5", 0)>
    Public Sub SaveAsIcon(ByVal name As String, ByVal side As Integer)
        OpenPicture()
        Dim file As String = Path.Combine(dir, "i.ico")
        Answer(Sub() Click(name), PickFile(file))
        Assert.That(New Bitmap(file).RawFormat, [Is].EqualTo(Imaging.ImageFormat.Icon))
        Assert.That(New Bitmap(file).Size, [Is].EqualTo(If(side = 0, New Size(6, 3), New Size(side, side))))
        Assert.That(f.PictureBox1.Image.Size, [Is].EqualTo(New Size(6, 3)))
    End Sub

    <Test>
    Public Sub TextStampDrawsAtTheClickPoint()
        picture = MakeImage(picture, 80, 40)
        OpenPicture()
        ' Each click of MenuItem28 or ToolBarButton6 flips one shared state. While MenuItem28 is
        ' checked, the cursor is not Cross and clicking the picture opens Form5.
        f.MenuItem28.PerformClick()
        Assert.That(f.PictureBox1.Cursor, [Is].Not.EqualTo(Cursors.Cross))
        ' OnClick carries no coordinates, so the cursor is placed over picture point (40,20)
        ' before the click is raised.
        Cursor.Position = f.PictureBox1.PointToScreen(New Point(40, 20))
        Dim before As New Bitmap(f.PictureBox1.Image)
        Answer(Sub() Raise(f.PictureBox1, "OnClick", EventArgs.Empty), Sub(d) DirectCast(d, Editor.Form5).Button3.PerformClick())
        ' Pressing Button3 with empty text must leave every pixel as it was.
        Assert.That(SamePixels(f.PictureBox1.Image, before), "empty text drew")
        Answer(Sub() Raise(f.PictureBox1, "OnClick", EventArgs.Empty), Sub(d)
                                                                          DirectCast(d, Editor.Form5).TextBox1.Text = "■■"
                                                                          DirectCast(d, Editor.Form5).Button3.PerformClick()
                                                                      End Sub)
        Dim after As Bitmap = DirectCast(f.PictureBox1.Image, Bitmap)
        ' The far pixel (10,10) is untouched, while row 26, six below the click, must gain at
        ' least one new black pixel between x 40 and 59.
        Assert.That(after.GetPixel(10, 10), [Is].EqualTo(before.GetPixel(10, 10)))
        Assert.That(Enumerable.Range(40, 20).Any(Function(x) after.GetPixel(x, 26) = Color.FromArgb(0, 0, 0) And before.GetPixel(x, 26) <> after.GetPixel(x, 26)))
        f.MenuItem28.PerformClick()
        Assert.That(f.PictureBox1.Cursor, [Is].EqualTo(Cursors.Cross))
        Click("ToolBarButton6")
        Assert.That(f.MenuItem28.Checked And f.PictureBox1.Cursor IsNot Cursors.Cross)
        Click("ToolBarButton6")
        Assert.That(f.PictureBox1.Cursor, [Is].EqualTo(Cursors.Cross))
    End Sub

    <Test>
    Public Sub MousePositionShowsInStatusBar()
        OpenPicture()
        Cursor.Position = f.PictureBox1.PointToScreen(New Point(4, 2))
        Raise(f.PictureBox1, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 4, 2, 0))
        ' Panel 4 shows the mouse point as "x,y" and is cleared when the mouse leaves.
        Assert.That(f.StatusBarPanel4.Text, [Is].EqualTo("4,2"))
        Raise(f.PictureBox1, "OnMouseLeave", EventArgs.Empty)
        Assert.That(f.StatusBarPanel4.Text, [Is].EqualTo(""))
    End Sub

    <TestCase("MenuItem35")>
    <TestCase("ToolBarButton14")>
    Public Sub StartsTheConverter(ByVal name As String)
        ' Ids taken before the click tell the newly started process apart.
        Dim before As New HashSet(Of Integer)(Process.GetProcesses().Select(Function(p) p.Id))
        Click(name)
        Dim started As Process = Nothing
        For i As Integer = 1 To 50
            ' Command lines are read from /proc, so this needs Linux. The loop polls up to 50
            ' times at 100 ms for a new process whose command line names convert.exe.
            started = Process.GetProcesses().FirstOrDefault(Function(p) Not before.Contains(p.Id) AndAlso System.IO.File.Exists("/proc/" + p.Id.ToString() + "/cmdline") AndAlso System.IO.File.ReadAllText("/proc/" + p.Id.ToString() + "/cmdline").Contains("convert.exe"))
            If started IsNot Nothing Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.That(started, [Is].Not.Null)
        ' The converter is killed so it does not outlive the test.
        Process.GetProcessById(started.Id).Kill()
    End Sub

    <TestCase("MenuItem12")>
    <TestCase("ToolBarButton9")>
    Public Sub VersionInformation(ByVal name As String)
        ' Button1 closes Form2 so that Answer's job can return.
        Answer(Sub() Click(name), Sub(d)
                                      Assert.That(d.Text, [Is].EqualTo("バージョン情報"))
                                      Assert.That(DirectCast(d, Editor.Form2).Label1.Text, [Is].EqualTo(f.Text))
                                      DirectCast(d, Editor.Form2).Button1.PerformClick()
                                  End Sub)
    End Sub

    <Test>
    Public Sub ExitClosesAndDeletesTheTemporaryFile()
        ' The temp file is created first so the test can see Exit delete it.
        System.IO.File.WriteAllText(Editor.Form1.temp, "")
        f.MenuItem9.PerformClick()
        ' MenuItem9 must close and dispose the form, which is why Finish checks IsDisposed.
        Assert.That(f.IsDisposed)
        Assert.That(System.IO.File.Exists(Editor.Form1.temp), [Is].False)
    End Sub
End Class
