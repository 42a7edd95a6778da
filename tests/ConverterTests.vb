''' <summary>The batch converter's jobs, each run through its own Form1 as a user runs it.</summary>
<TestFixture>
Public Class ConverterTests
    ''' <summary>
    ''' Each test gets a fresh converter window, shown before any assertion reads its controls.
    ''' </summary>
    Private f As Converter.Form1
    Private dir As String
    Private out As String

    <SetUp>
    Public Sub Start()
        ' Each test gets its own GUID-named temp folder, and out sits inside it, so TearDown's
        ' recursive delete removes every image written.
        dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
        out = Directory.CreateDirectory(Path.Combine(dir, "out")).FullName
        f = New Converter.Form1
        f.Show()
        ' DoEvents lets messages queued by Show be handled before the test reads the form's state.
        Application.DoEvents()
    End Sub

    <TearDown>
    Public Sub Finish()
        f.Close()
        Directory.Delete(dir, True)
    End Sub

    <Test>
    Public Sub StartsWithDefaults()
        Assert.That(f.ListBox1.Text, [Is].EqualTo("png"))
        Assert.That(f.ListBox2.Text, [Is].EqualTo("1X"))
        Assert.That(f.RadioButton9.Checked)
        Assert.That(f.TextBox1.Text, [Is].EqualTo("70%"))
        Assert.That(f.TextBox2.Text, [Is].EqualTo(Environment.GetFolderPath(Environment.SpecialFolder.Personal)))
        ' The status panel joins the scale choice and the format as "<scale> - <format>形式", as the
        ' later status checks show.
        Assert.That(f.StatusBarPanel1.Text, [Is].EqualTo("1X - png形式"))
    End Sub

    <Test>
    Public Sub DropAddsImagesOnly()
        Dim enter As DragEventArgs = Drop("a.png")
        Raise(f.ListBox3, "OnDragEnter", enter)
        Assert.That(enter.Effect, [Is].EqualTo(DragDropEffects.Copy))
        ' Only .png, .jpeg, .gif, .bmp and .jpg files are kept, whatever their case (G.JPG,
        ' h.Png). b.txt is dropped and the drop order is kept.
        Raise(f.ListBox3, "OnDragDrop", Drop("/x/a.png", "/x/b.txt", "/x/c.jpeg", "/x/d.gif", "/x/e.bmp", "/x/f.jpg", "/x/G.JPG", "/x/h.Png"))
        Assert.That(f.ListBox3.Items, [Is].EqualTo({"/x/a.png", "/x/c.jpeg", "/x/d.gif", "/x/e.bmp", "/x/f.jpg", "/x/G.JPG", "/x/h.Png"}))
    End Sub

    <Test>
    Public Sub SelectingAnEntryPreviewsIt()
        Raise(f.ListBox3, "OnDragDrop", Drop(MakeImage(Path.Combine(dir, "a.png"), 7, 5), MakeImage(Path.Combine(dir, "b.png"), 3, 2)))
        f.ListBox3.SelectedIndex = 0
        Assert.That(f.PictureBox1.Image.Size, [Is].EqualTo(New Size(7, 5)))
        f.ListBox3.SelectedIndex = 1
        Assert.That(f.PictureBox1.Image.Size, [Is].EqualTo(New Size(3, 2)))
    End Sub

    <Test>
    Public Sub ChoicesShowInStatusAndQualityBox()
        ' ListBox2 index 1 is 2X and index 3 is 1/3. ListBox1 index 3 is bmp.
        f.ListBox2.SelectedIndex = 1
        Assert.That(f.StatusBarPanel1.Text, [Is].EqualTo("2X - png形式"))
        f.ListBox1.SelectedIndex = 3
        f.ListBox2.SelectedIndex = 3
        Assert.That(f.StatusBarPanel1.Text, [Is].EqualTo("1/3 - bmp形式"))
        f.TrackBar1.Value = 35
        ' Setting Value raises ValueChanged but not Scroll, so OnScroll is raised as a user's drag
        ' would before the quality box is read.
        Raise(f.TrackBar1, "OnScroll", EventArgs.Empty)
        Assert.That(f.TextBox1.Text, [Is].EqualTo("35%"))
    End Sub

    <Test>
    Public Sub MyPictureChoosesThePicturesFolder()
        f.Button3.PerformClick()
        Assert.That(f.TextBox2.Text, [Is].EqualTo(Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)))
    End Sub

    <Test>
    Public Sub ConvertWritesHalfSizePngsWithPrefixIntoTheFolder()
        Raise(f.ListBox3, "OnDragDrop", Drop(MakeImage(Path.Combine(dir, "a.png"), 10, 6), MakeImage(Path.Combine(dir, "b.bmp"), 7, 5)))
        ' Index 2 halves each side, so 10×6 becomes 5×3 and 7×5 becomes 3×2; the odd side 7 rounds
        ' down to 3.
        f.ListBox2.SelectedIndex = 2
        ' CheckBox1 puts the "s" prefix on each output name, giving sa.png and sb.png.
        f.CheckBox1.Checked = True
        f.TextBox2.Text = out
        f.ListBox3.SelectedIndex = 0
        ' The preview is kept to prove that converting disposes it; a disposed GDI+ Image throws
        ' ArgumentException when Width is read.
        Dim preview As Image = f.PictureBox1.Image
        f.Button2.PerformClick()
        Assert.That(Function() preview.Width, Throws.ArgumentException, "the preview was not released")
        Assert.That(New Bitmap(Path.Combine(out, "sa.png")).Size, [Is].EqualTo(New Size(5, 3)))
        ' b.bmp comes out as PNG with a .png name because ListBox1 still holds the default png.
        Assert.That(New Bitmap(Path.Combine(out, "sb.png")).RawFormat, [Is].EqualTo(Imaging.ImageFormat.Png))
        Assert.That(New Bitmap(Path.Combine(out, "sb.png")).Size, [Is].EqualTo(New Size(3, 2)))
        ' A finished run empties the list and reports 変換完了.
        Assert.That(f.ListBox3.Items, [Is].Empty)
        Assert.That(f.StatusBarPanel1.Text, [Is].EqualTo("変換完了"))
    End Sub

    <Test>
    Public Sub ConvertWritesJpegAtTheChosenQuality()
        Dim picture As String = MakeImage(Path.Combine(dir, "p.png"), 64, 64)
        ' ListBox1 index 1 is JPEG, so p.png is written as p.jpg under the same base name.
        f.ListBox1.SelectedIndex = 1
        f.TextBox2.Text = out
        Dim sizes As New List(Of Long)
        ' The picture is dropped again on each pass because a finished conversion empties the
        ' list; the second pass overwrites p.jpg.
        For Each q As Integer In {10, 95}
            f.TrackBar1.Value = q
            Raise(f.TrackBar1, "OnScroll", EventArgs.Empty)
            Raise(f.ListBox3, "OnDragDrop", Drop(picture))
            f.Button2.PerformClick()
            Dim file As String = Path.Combine(out, "p.jpg")
            Assert.That(New Bitmap(file).RawFormat, [Is].EqualTo(Imaging.ImageFormat.Jpeg))
            sizes.Add(New FileInfo(file).Length)
        Next
        ' On a 64×64 picture whose pixels all differ, quality 10 must give a smaller file than
        ' quality 95.
        Assert.That(sizes(0), [Is].LessThan(sizes(1)))
    End Sub

    <Test>
    Public Sub ResizeQualityChoiceChangesTheResult()
        Dim picture As String = MakeImage(Path.Combine(dir, "p.png"), 9, 7)
        f.ListBox2.SelectedIndex = 1
        f.TextBox2.Text = out
        Dim results As New List(Of Bitmap)
        ' These are three resize-quality choices, with RadioButton9 as the default.
        For Each choice As RadioButton In {f.RadioButton11, f.RadioButton10, f.RadioButton9}
            choice.Checked = True
            Raise(f.ListBox3, "OnDragDrop", Drop(picture))
            f.Button2.PerformClick()
            ' The file is read through a MemoryStream so the Bitmap holds no lock on p.png, which
            ' the next pass overwrites.
            results.Add(New Bitmap(New MemoryStream(System.IO.File.ReadAllBytes(Path.Combine(out, "p.png")))))
        Next
        ' 2X doubles 9×7 to 18×14.
        Assert.That(results(0).Size, [Is].EqualTo(New Size(18, 14)))
        ' Both other choices must differ from the default; results 0 and 1 are never compared with
        ' each other.
        Assert.That(SamePixels(results(0), results(2)), [Is].False)
        Assert.That(SamePixels(results(1), results(2)), [Is].False)
    End Sub

    <Test>
    Public Sub ConvertCreatesAMissingFolder()
        Raise(f.ListBox3, "OnDragDrop", Drop(MakeImage(Path.Combine(dir, "a.png"), 4, 3)))
        ' The target folder does not exist yet. Converting must create it and keep the 4×3 size at
        ' the default 1X.
        f.TextBox2.Text = Path.Combine(out, "new")
        f.Button2.PerformClick()
        Assert.That(New Bitmap(Path.Combine(out, "new", "a.png")).Size, [Is].EqualTo(New Size(4, 3)))
    End Sub

    <Test>
    Public Sub ConvertWithEmptyListReportsAnError()
        f.TextBox2.Text = out
        f.Button2.PerformClick()
        Assert.That(f.StatusBarPanel1.Text, [Is].EqualTo("エラー"))
        Assert.That(f.StatusBarPanel2.Text, [Is].EqualTo("変換するファイルが登録されていません"))
        ' With an empty list the error shows in both status panels and nothing is written to out.
        Assert.That(Directory.GetFileSystemEntries(out), [Is].Empty)
    End Sub

    <Test>
    Public Sub BrowseChoosesTheFolder()
        ' The folder the user went to in the tree; the dialog opens there.
        f.FolderBrowserDialog1.SelectedPath = out
        ' Answer clicks Button1, presses OK in the folder dialog once it shows modal, and the
        ' selected path lands in TextBox2.
        Answer(Sub() f.Button1.PerformClick(), Sub(d) d.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick())
        Assert.That(f.TextBox2.Text, [Is].EqualTo(out))
    End Sub
End Class
