' A single-window image editor. A picture is loaded from a file dialog or a dropped file into
' tmpbit and shown in PictureBox1 inside Panel1. It can then be rotated, flipped, resized or
' stamped with text, and saved as BMP, PNG, GIF, JPEG or ICO. Rotations, flips and resizes write
' back to tmpbit, reassign it to PictureBox1 and call Ren, which repositions the box and publishes
' the size in the shared imagewidth and imageheight fields. Resizing and icon making round-trip a
' new bitmap through the temp file, which the close handler deletes. Form3, Form4 and Form5 return
' their results through their labels and shared fields.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Reflection

Partial Public Class Form1

    Public Sub New()
        MyBase.New()

        '初期設定
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Passed to the JPEG encoder as its Quality parameter when saving a .jpg; it starts at 70 and
    ''' changes only through the quality dialog in MenuItem24_Click.
    ''' </summary>
    Public Shared jpegquality As Integer = 70  'JPEG品質指定用public変数
    ''' <summary>
    ''' GetTempFileName creates an empty file as well as returning its path, so one scratch file
    ''' exists for the whole process; resize and icon steps overwrite it, and Form1_Closed deletes
    ''' it.
    ''' </summary>
    Public Shared temp As String = System.IO.Path.GetTempFileName
    Dim files As String
    ''' <summary>
    ''' Working bitmap; after a load or an edit it is the same object as PictureBox1.Image, so
    ''' RotateFlip and DrawString on it change what the box shows.
    ''' </summary>
    Dim tmpbit As Bitmap
    Dim icobit As Bitmap
    ''' <summary>
    ''' Captured when the form is built, so later changes to the process current directory do not
    ''' move the convert.exe path used by MenuItem35 and the toolbar.
    ''' </summary>
    Dim curnt As String = Environment.CurrentDirectory
    Dim sy As Integer = 100
    Dim sx As Integer = 100
    Public Shared imagewidth As Integer
    Public Shared imageheight As Integer
    ''' <summary>
    ''' Gates every handler that reads PictureBox1.Image or tmpbit through the toolbar, the
    ''' size-changed handler and the mouse handlers, since both stay Nothing until the first load.
    ''' </summary>
    Dim imageloaded As Boolean = False
    ''' <summary>
    ''' One of "High", "Low" or "Bic", set by the three resize-method menu items and read by gresize
    ''' to pick the interpolation mode.
    ''' </summary>
    Dim resizequality As String = "High"
    Public Shared moc As Boolean = False
    Public Shared mox As Integer
    Public Shared moy As Integer
    Public Shared tfnt As Font
    Public Shared ftxt As String
    ''' <summary>
    ''' True while text-stamping mode is on; a click on the picture then opens Form5 instead of only
    ''' recording the position.
    ''' </summary>
    Dim mojiire As Boolean = False
    Public Shared textentered As Boolean = False
    Public Shared myAssembly As Assembly = Assembly.GetExecutingAssembly()
    ''' <summary>
    ''' envset fills slots 0, 21 and 22 with full manifest resource names found by pattern, so later
    ''' code can open those streams without knowing the namespace prefix.
    ''' </summary>
    Public Shared resp(500) As String

    ''' <summary>
    ''' Scans the embedded resource names once at load. It sets the window icon, records the cursor
    ''' resource in resp(0), and loads eight toolbar bitmaps into ImageList1.
    ''' </summary>
    Private Sub envset()
        Dim resstring As String
        Dim resource As String()
        resource = myAssembly.GetManifestResourceNames()
        Dim reseico(7) As String
        Dim ress As String
        For Each resstring In resource
            ' IsMatch finds the pattern anywhere in the name, and the ElseIf chain stops at the
            ' first pattern that matches, so each resource lands in at most one slot.
            If System.Text.RegularExpressions.Regex.IsMatch(resstring, "cursor1\.cur") Then
                resp(0) = resstring
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(resstring, "Icon\.ico") Then
                resp(21) = resstring
                Me.Icon = New Icon(myAssembly.GetManifestResourceStream(resp(21)))
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(resstring, "Iconconv\.ico") Then
                resp(22) = resstring
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(resstring, "tool2\.bmp") Then
                ' The slot index, not the order of discovery, decides the image's position in
                ' ImageList1; slots 2 and 3 are filled out of check order on purpose.
                reseico(0) = resstring
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(resstring, "kaiten\.bmp") Then
                reseico(1) = resstring
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(resstring, "hansui\.bmp") Then
                reseico(3) = resstring
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(resstring, "hantentyoku\.bmp") Then
                reseico(2) = resstring
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(resstring, "moji\.bmp") Then
                reseico(4) = resstring
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(resstring, "resize\.bmp") Then
                reseico(5) = resstring
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(resstring, "tool_h\.bmp") Then
                reseico(6) = resstring
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(resstring, "all\.bmp") Then
                reseico(7) = resstring
            End If
        Next
        ' All eight reseico slots must hold a name here: an unfilled slot stays Nothing and
        ' GetManifestResourceStream cannot open it.
        For Each ress In reseico
            ImageList1.Images.Add(Image.FromStream(myAssembly.GetManifestResourceStream(ress)))
        Next
    End Sub
    ''' <summary>
    ''' Shows the open dialog and, if a path was picked, replaces the displayed image and status
    ''' bar. It also enables the save-related menus and refreshes the layout through Ren.
    ''' </summary>
    Private Sub openfile()
        ' Clearing FileName first lets an empty name after the dialog mean the user cancelled,
        ' since ShowDialog's result is not checked.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName <> "" Then
            If imageloaded Then
                ' The previous image is released before being replaced; tmpbit still points at it,
                ' but it is reassigned just below.
                PictureBox1.Image.Dispose()
            End If
            files = OpenFileDialog1.FileName
            ' Decoded from a copy in memory, so the file stays free to be saved over.
            tmpbit = New Bitmap(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(files)))
            PictureBox1.Image = tmpbit
            Me.StatusBarPanel2.Text = files
            Dim fileinfo As New System.IO.FileInfo(files)
            Me.StatusBarPanel3.Text = fileinfo.Length.ToString + "Byte"
            MenuItem2.Enabled = True
            MenuItem5.Enabled = True
            MenuItem6.Enabled = True
            imageloaded = True
            Me.PictureBox1.Cursor = Cursors.Cross
            Ren()
        End If
    End Sub
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        openfile()
    End Sub

    ''' <summary>
    ''' Shows Form2 modally; the form is not kept after it closes.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        Dim Form2 As New Form2
        Form2.ShowDialog()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        ' 90 and 270 degree turns swap width and height, which is why Ren runs after each turn to
        ' recentre the box. The menu versions do not check imageloaded, so they rely on an image
        ' already being open.
        tmpbit.RotateFlip(RotateFlipType.Rotate90FlipNone)
        ' Reassigning the same bitmap makes the PictureBox pick up the in-place change.
        PictureBox1.Image = tmpbit
        Ren()
    End Sub

    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        tmpbit.RotateFlip(RotateFlipType.Rotate180FlipNone)
        PictureBox1.Image = tmpbit
        Ren()
    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        tmpbit.RotateFlip(RotateFlipType.Rotate270FlipNone)
        PictureBox1.Image = tmpbit
        Ren()
    End Sub

    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        tmpbit.RotateFlip(RotateFlipType.RotateNoneFlipX)
        PictureBox1.Image = tmpbit
        Ren()
    End Sub

    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        tmpbit.RotateFlip(RotateFlipType.RotateNoneFlipY)
        PictureBox1.Image = tmpbit
        Ren()
    End Sub

    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        tmpbit.RotateFlip(RotateFlipType.Rotate180FlipNone)
        PictureBox1.Image = tmpbit
        Ren()
    End Sub
    'クオリティ用の関数現在jpegでしか使用しない
    Private Shared Function GetEncoderInfo(ByVal mimeType As String) As ImageCodecInfo
        ' Linear search of the installed GDI+ encoders by MIME type; returns Nothing when none
        ' match. It is used only for "image/jpeg".
        Dim j As Integer
        Dim encoders() As ImageCodecInfo
        encoders = ImageCodecInfo.GetImageEncoders()
        For j = 0 To encoders.Length - 1
            If encoders(j).MimeType = mimeType Then
                Return encoders(j)
            End If
        Next j
        Return Nothing
    End Function
    'ICO形式で保存する関数(GDI+にはICOのエンコーダがないので、32bitのBMPを1枚入れて書く)
    Private Shared Sub SaveIcon(ByVal bit As Bitmap, ByVal filename As String)
        ' Writes a one-image .ico file holding a 32-bit bitmap plus its AND mask. For a 16×16
        ' image the mask is ((16+31)\32)*4*16 = 64 bytes and size = 40 + 16*16*4 + 64 = 1128
        ' bytes.
        Dim w As New System.IO.BinaryWriter(System.IO.File.Create(filename))
        ' Each mask row is one bit per pixel padded to a whole 32-bit word, hence the
        ' (width+31)\32 words of 4 bytes per row.
        Dim mask As Integer = ((bit.Width + 31) \ 32) * 4 * bit.Height
        Dim size As Integer = 40 + bit.Width * bit.Height * 4 + mask
        ' ICONDIR and its one entry (a side of 256 is written as 0), then where the image starts.
        w.Write(New Byte() {0, 0, 1, 0, 1, 0, CByte(bit.Width Mod 256), CByte(bit.Height Mod 256), 0, 0, 1, 0, 32, 0})
        w.Write(size)
        ' The image data starts at byte 22: the 6-byte directory header plus the single 16-byte
        ' entry.
        w.Write(22)
        ' BITMAPINFOHEADER; the height counts the colour rows and the mask rows.
        w.Write(40)
        w.Write(bit.Width)
        ' Doubled height is the icon convention for a colour bitmap followed by its mask.
        w.Write(bit.Height * 2)
        w.Write(CShort(1))
        w.Write(CShort(32))
        ' Six zeroed 32-bit fields: no compression, image size, resolutions and colour counts left
        ' at zero.
        w.Write(New Byte(23) {})
        ' Rows bottom up, each pixel as B, G, R, A; the mask stays clear, so the alpha decides.
        For y As Integer = bit.Height - 1 To 0 Step -1
            For x As Integer = 0 To bit.Width - 1
                ' ToArgb gives 0xAARRGGBB, and BinaryWriter writes it little-endian, producing the
                ' B, G, R, A byte order.
                w.Write(bit.GetPixel(x, y).ToArgb())
            Next
        Next
        w.Write(New Byte(mask - 1) {})
        w.Close()
    End Sub

    ''' <summary>
    ''' Positions PictureBox1 within Panel1 and shows the image size in the status bar. Example: a
    ''' 400×300 panel and a 200×100 image pass the first two tests and end at panel origin + (100,
    ''' 100), centred. A 600×100 image skips the first test, and Max(0, -100) keeps X at the panel's
    ''' left edge.
    ''' </summary>
    Private Sub Ren()
        Dim placed As Boolean = False
        Me.StatusBarPanel1.Text = PictureBox1.Image.Size.Width.ToString + "×" + PictureBox1.Image.Size.Height.ToString
        If Panel1.Size.Width > PictureBox1.Image.Size.Width Then
            Me.PictureBox1.Location = New Point(Panel1.Location.X + (Panel1.Size.Width - PictureBox1.Image.Size.Width) \ 2, Panel1.Location.Y)
            placed = True
        End If
        If Panel1.Size.Height > PictureBox1.Image.Size.Height Then
            Me.PictureBox1.Location = New Point((Panel1.Location.X + Math.Max(0, (Panel1.Size.Width - PictureBox1.Image.Size.Width) \ 2)), (Panel1.Location.Y + (Panel1.Size.Height - PictureBox1.Image.Size.Height) \ 2))
            placed = True
        End If
        ' When the image is larger than the panel both ways, the box is pinned to (0, 0) so the
        ' panel can scroll over it.
        If Panel1.Size.Height < PictureBox1.Image.Size.Height And Panel1.Size.Width < PictureBox1.Image.Size.Width Then
            Me.PictureBox1.Location = New Point(0, 0)
            placed = True
        End If
        ' Reached when no test matched, for example an image exactly as wide as the panel but
        ' taller. The box is shrunk and set back to AutoSize so it re-fits the image at the
        ' origin.
        If placed = False Then
            Me.PictureBox1.SizeMode = PictureBoxSizeMode.Normal
            Me.PictureBox1.Size = New Size(0, 0)
            Me.PictureBox1.Location = New Point(0, 0)
            Me.PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize
        End If
        imagewidth = PictureBox1.Image.Size.Width
        imageheight = PictureBox1.Image.Size.Height
    End Sub
    ''' <summary>
    ''' Lighter version of Ren run on every form resize. It uses offsets from zero, without adding
    ''' Panel1.Location, and leaves the status bar and SizeMode untouched.
    ''' </summary>
    Private Sub Ren_sub()
        Dim placed As Boolean = False
        If Panel1.Size.Width > PictureBox1.Image.Size.Width Then
            Me.PictureBox1.Location = New Point((Panel1.Size.Width - PictureBox1.Image.Size.Width) \ 2, 0)
            placed = True
        End If
        If Panel1.Size.Height > PictureBox1.Image.Size.Height Then
            Me.PictureBox1.Location = New Point(Math.Max(0, (Panel1.Size.Width - PictureBox1.Image.Size.Width) \ 2), (Panel1.Size.Height - PictureBox1.Image.Size.Height) \ 2)
            placed = True
        End If
        If placed = False Then
            Me.PictureBox1.Location = New Point(0, 0)
        End If
        imagewidth = PictureBox1.Image.Size.Width
        imageheight = PictureBox1.Image.Size.Height
    End Sub
    ''' <summary>
    ''' Shows the path in files and that file's current length, so after a save it reports the size
    ''' of the newly written file.
    ''' </summary>
    Private Sub Ren_file()
        Me.StatusBarPanel2.Text = files
        Dim fileinfo As New System.IO.FileInfo(files)
        Me.StatusBarPanel3.Text = fileinfo.Length.ToString + "Byte"
    End Sub
    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        ' Hands a web address to the shell, which opens it in the default browser.
        System.Diagnostics.Process.Start("http://imagetool.example/")
    End Sub

    Private Sub Panel1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Panel1.DragEnter
        ' Only file drops are accepted; any other dragged data shows the no-drop effect and never
        ' reaches DragDrop.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub Panel1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Panel1.DragDrop
        Dim files() As String
        ' Only the first dropped path is used; other files in the same drop are ignored.
        files = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
        ' The new bitmap is decoded before the old image is disposed, so a file that fails to
        ' decode leaves the current image in place.
        tmpbit = New Bitmap(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(files(0))))
        If imageloaded Then
            PictureBox1.Image.Dispose()
        End If
        PictureBox1.Image = tmpbit
        Me.StatusBarPanel2.Text = files(0)
        ' Me.files is needed because the local array shadows the field of the same name.
        Me.files = files(0)
        Dim fileinfo As New System.IO.FileInfo(files(0))
        Me.StatusBarPanel3.Text = fileinfo.Length.ToString + "Byte"
        MenuItem2.Enabled = True
        MenuItem5.Enabled = True
        MenuItem6.Enabled = True
        imageloaded = True
        Me.PictureBox1.Cursor = Cursors.Cross
        Ren()
    End Sub

    ''' <summary>
    ''' Form3 reports the chosen quality through Label2's text. An empty label leaves jpegquality
    ''' unchanged, and text that is not an integer makes Convert.ToInt32 throw.
    ''' </summary>
    Private Sub MenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem24.Click
        Dim Form3 As New Form3
        Form3.ShowDialog()
        If Form3.Label2.Text <> "" Then
            Dim quality As Integer = Convert.ToInt32(Form3.Label2.Text)
            jpegquality = quality
            MenuItem24.Text = "JPEG品質設定[" + quality.ToString + "%](&A)"
        End If

    End Sub
    Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        gresize()
    End Sub
    ''' <summary>
    ''' Asks Form4 for a new size and redraws tmpbit into it. The shared size fields are set first
    ''' so they describe the current image while the dialog is open.
    ''' </summary>
    Private Sub gresize()
        Dim resizef As New Form4
        imagewidth = PictureBox1.Image.Size.Width
        imageheight = PictureBox1.Image.Size.Height
        resizef.ShowDialog()
        If Not (resizef.Label5.Text = "") And Not (resizef.Label6.Text = "") Then
            Dim wid As Integer = Convert.ToInt32(resizef.Label5.Text)
            Dim hei As Integer = Convert.ToInt32(resizef.Label6.Text)
            ' Zero or negative sizes skip the resize, because a Bitmap cannot be created with
            ' them.
            If wid > 0 And hei > 0 Then
                Dim newBmp As New Bitmap(wid, hei)
                Dim g As Graphics = Graphics.FromImage(newBmp)
                If resizequality = "High" Then
                    g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
                ElseIf resizequality = "Low" Then
                    g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.Low
                Else
                    ' Reached for "Bic" and for any other value of resizequality.
                    g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.Bicubic
                End If
                ' The draw must come before the Dispose below, because the old image disposed
                ' there is the same object as tmpbit.
                g.DrawImage(tmpbit, 0, 0, wid, hei)
                tmpbit = newBmp
                PictureBox1.Image.Dispose()
                PictureBox1.Image = tmpbit
                ' Saving to the temp BMP and reading the bytes back gives a bitmap independent of
                ' newBmp, so newBmp can be disposed after the box has switched to the copy.
                PictureBox1.Image.Save(temp, ImageFormat.Bmp)
                tmpbit = New Bitmap(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(temp)))
                PictureBox1.Image = tmpbit
                PictureBox1.Refresh()
                Ren()
                newBmp.Dispose()
                g.Dispose()
            End If
        End If
    End Sub
    'ICO用リサイズ
    Private Sub gresize2(ByVal wid As Integer, ByVal hei As Integer)
        Dim newBmp As New Bitmap(wid, hei)
        Dim g As Graphics = Graphics.FromImage(newBmp)
        g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic

        g.DrawImage(tmpbit, 0, 0, wid, hei)
        icobit = newBmp
        icobit.Save(temp, ImageFormat.Bmp)
        ' Reloaded from the temp file so newBmp can be disposed below; the caller disposes icobit
        ' after saving.
        icobit = New Bitmap(temp)
        Ren()
        newBmp.Dispose()
        g.Dispose()
    End Sub

    Private Sub Form1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If imageloaded Then
            ' Ren_sub reads PictureBox1.Image, which is Nothing until the first load, hence the
            ' guard.
            Ren_sub()
        End If
    End Sub

    ''' <summary>
    ''' Draws Form5's Label3 text in black at the top-left corner, then round-trips tmpbit through
    ''' the temp BMP as gresize does.
    ''' </summary>
    Private Sub MenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mojif As New Form5
        mojif.ShowDialog()
        If mojif.Label3.Text <> "" Then
            Dim g As Graphics = Graphics.FromImage(tmpbit)
            Dim f As Font = mojif.FontDialog1.Font
            g.DrawString(mojif.Label3.Text, f, System.Drawing.Brushes.Black, 0, 0)
            PictureBox1.Image = tmpbit
            PictureBox1.Image.Save(temp, ImageFormat.Bmp)
            tmpbit = New Bitmap(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(temp)))
            PictureBox1.Image = tmpbit
            f.Dispose()
            g.Dispose()
        End If
        mojif.Dispose()
    End Sub

    Private Sub Form1_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        If imageloaded Then
            PictureBox1.Image.Dispose()
        End If
        ' Removes the scratch file that GetTempFileName created when the class was first used.
        If System.IO.File.Exists(temp) Then
            System.IO.File.Delete(temp)
        End If
    End Sub
    'リサイズの方法をセットする関数
    Private Sub MenuItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem32.Click
        ' The three resize-method items behave as a radio group: each handler checks itself,
        ' unchecks the other two and sets resizequality.
        MenuItem33.Checked = False
        MenuItem32.Checked = True
        MenuItem31.Checked = False
        resizequality = "Bic"
    End Sub

    Private Sub MenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem31.Click
        MenuItem33.Checked = False
        MenuItem32.Checked = False
        MenuItem31.Checked = True
        resizequality = "High"
    End Sub

    Private Sub MenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem33.Click
        MenuItem33.Checked = True
        MenuItem32.Checked = False
        MenuItem31.Checked = False
        resizequality = "Low"
    End Sub

    Private Sub MenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem35.Click
        System.Diagnostics.Process.Start(curnt + "\convert.exe")
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        Me.Close()
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        ' The position comes from MousePosition converted into the box's client coordinates, and
        ' is not shown while moc is set.
        If imageloaded = True And moc = False Then
            Dim mousecord As Point = Me.PictureBox1.PointToClient(MousePosition)
            Me.StatusBarPanel4.Text = mousecord.X.ToString + "," + mousecord.Y.ToString
        End If
    End Sub

    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        If imageloaded = True And moc = False Then
            Me.StatusBarPanel4.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Toggles text-stamping mode, switching the picture cursor between the embedded cursor in
    ''' resp(0) and the cross. That resource name exists only after envset has run.
    ''' </summary>
    Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click
        If mojiire = False Then
            mojiire = True
            MenuItem28.Checked = True
            ToolBarButton6.Pushed = True
            PictureBox1.Cursor = New Cursor(myAssembly.GetManifestResourceStream(resp(0)))
        Else
            mojiire = False
            MenuItem28.Checked = False
            ToolBarButton6.Pushed = False
            PictureBox1.Cursor = Cursors.Cross
        End If
    End Sub

    ''' <summary>
    ''' Records the click point in the shared mox and moy before Form5 opens. In text mode the
    ''' returned text is drawn onto tmpbit with its top-left corner at that point.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If imageloaded = True Then
            Dim mousecord As Point = Me.PictureBox1.PointToClient(MousePosition)
            mox = mousecord.X
            moy = mousecord.Y
            If mojiire = True Then
                Dim mojii As New Form5
                mojii.ShowDialog()
                ' Form5 must set textentered, ftxt and tfnt. tfnt is disposed here, so each stamp needs
                ' a fresh font, and textentered is reset so the next dialog starts cleared.
                If textentered Then
                    ' The colour is read from Form5's ColorDialog after the dialog has closed, so
                    ' mojii must not be disposed until the draw is done.
                    Dim fcolor As Brush = New SolidBrush(mojii.ColorDialog1.Color)
                    Dim g As Graphics = Graphics.FromImage(tmpbit)
                    g.DrawString(ftxt, tfnt, fcolor, mox, moy)
                    PictureBox1.Image = tmpbit
                    fcolor.Dispose()
                    g.Dispose()
                    tfnt.Dispose()
                    textentered = False
                End If
                mojii.Dispose()
            End If
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Must run before any toolbar image or the text cursor is used, since both come from the
        ' resources it resolves.
        envset()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        ' The comparisons below ignore case; a name ending in ".jpeg" matches no branch and
        ' nothing is written.
        SaveFileDialog1.Filter = "BMP形式|*.bmp|PNG形式|*.png|GIF形式|*.gif|JPEG形式|*.jpg"
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.ShowDialog()
        If SaveFileDialog1.FileName <> "" Then
            ' Each extension test is separate, so only the branch whose extension matches writes a
            ' file. .ico is handled even though the filter does not offer it, when the name is
            ' typed in.
            If System.IO.Path.GetExtension(SaveFileDialog1.FileName).ToLowerInvariant() = ".png" Then
                PictureBox1.Image.Save(SaveFileDialog1.FileName, ImageFormat.Png)
                files = SaveFileDialog1.FileName
            End If
            If System.IO.Path.GetExtension(SaveFileDialog1.FileName).ToLowerInvariant() = ".gif" Then
                PictureBox1.Image.Save(SaveFileDialog1.FileName, ImageFormat.Gif)
                files = SaveFileDialog1.FileName
            End If
            If System.IO.Path.GetExtension(SaveFileDialog1.FileName).ToLowerInvariant() = ".bmp" Then
                PictureBox1.Image.Save(SaveFileDialog1.FileName, ImageFormat.Bmp)
                files = SaveFileDialog1.FileName
            End If
            If System.IO.Path.GetExtension(SaveFileDialog1.FileName).ToLowerInvariant() = ".ico" Then
                SaveIcon(PictureBox1.Image, SaveFileDialog1.FileName)
                files = SaveFileDialog1.FileName
            End If
            If System.IO.Path.GetExtension(SaveFileDialog1.FileName).ToLowerInvariant() = ".jpg" Then
                Dim jpgencpr As Imaging.EncoderParameters = New Imaging.EncoderParameters(1)
                ' Quality is a 64-bit encoder value; jpegquality is widened with CLng to match.
                Dim ciToJpeg As Imaging.EncoderParameter = New Imaging.EncoderParameter(Imaging.Encoder.Quality, CLng(jpegquality))
                jpgencpr.Param(0) = ciToJpeg
                Dim info As ImageCodecInfo = GetEncoderInfo("image/jpeg")
                ' JPEG is written from tmpbit with the quality setting, while the other formats
                ' save PictureBox1.Image, which is normally the same bitmap.
                tmpbit.Save(SaveFileDialog1.FileName, info, jpgencpr)
                files = SaveFileDialog1.FileName
            End If
        End If
        ' Runs even after a cancel, then reporting the file already named in files.
        Ren_file()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Buttons are told apart by their tooltip text, so each Case string must match the
        ' designer's tooltip exactly; any other button does nothing.
        Select Case e.Button.ToolTipText
            Case "ファイルを開く"
                openfile()
            Case "バージョン情報"
                Dim Form2 As New Form2
                Form2.ShowDialog()
                Form2.Dispose()
            Case "右90度回転"
                ' Unlike the menu handlers, the toolbar checks imageloaded before touching tmpbit.
                If imageloaded Then
                    tmpbit.RotateFlip(RotateFlipType.Rotate90FlipNone)
                    PictureBox1.Image = tmpbit
                    Ren()
                End If
            Case "反転（水平）"
                If imageloaded Then
                    tmpbit.RotateFlip(RotateFlipType.RotateNoneFlipX)
                    PictureBox1.Image = tmpbit
                    Ren()
                End If
            Case "反転（垂直）"
                If imageloaded Then
                    tmpbit.RotateFlip(RotateFlipType.RotateNoneFlipY)
                    PictureBox1.Image = tmpbit
                    Ren()
                End If
            Case "文字入れ"
                If mojiire = False Then
                    mojiire = True
                    MenuItem28.Checked = True
                    PictureBox1.Cursor = New Cursor(myAssembly.GetManifestResourceStream(resp(0)))
                Else
                    mojiire = False
                    MenuItem28.Checked = False
                    PictureBox1.Cursor = Cursors.Cross
                End If
            Case "リサイズ"
                If imageloaded Then
                    gresize()
                End If
            Case "まとめて変換"
                ' Same launch as MenuItem35: convert.exe from the directory captured at startup.
                System.Diagnostics.Process.Start(curnt + "\convert.exe")
        End Select
    End Sub

    Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click
        ' Builds a 16×16 copy in icobit before asking for a file name, so the copy is made even
        ' when the dialog is cancelled; it is disposed at the end either way.
        gresize2(16, 16)
        SaveFileDialog1.Filter = "ICO形式|*.ico"
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.ShowDialog()
        If SaveFileDialog1.FileName <> "" Then
            SaveIcon(icobit, SaveFileDialog1.FileName)
        End If
        ' files is not changed by icon exports, so this still shows the loaded image's path and
        ' size.
        Ren_file()
        icobit.Dispose()
    End Sub

    Private Sub MenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem26.Click
        ' Same flow as the 16×16 export, at 32×32.
        gresize2(32, 32)
        SaveFileDialog1.Filter = "ICO形式|*.ico"
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.ShowDialog()
        If SaveFileDialog1.FileName <> "" Then
            SaveIcon(icobit, SaveFileDialog1.FileName)
        End If
        Ren_file()
        icobit.Dispose()

    End Sub

    Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
        ' Same flow as the 16×16 export, at 64×64.
        gresize2(64, 64)
        SaveFileDialog1.Filter = "ICO形式|*.ico"
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.ShowDialog()
        If SaveFileDialog1.FileName <> "" Then
            SaveIcon(icobit, SaveFileDialog1.FileName)
        End If
        Ren_file()
        icobit.Dispose()
    End Sub

    Private Sub MenuItem29_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem29.Click
        ' Same flow as the 16×16 export, at 128×128.
        gresize2(128, 128)
        SaveFileDialog1.Filter = "ICO形式|*.ico"
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.ShowDialog()
        If SaveFileDialog1.FileName <> "" Then
            SaveIcon(icobit, SaveFileDialog1.FileName)
        End If
        Ren_file()
        icobit.Dispose()
    End Sub

    ''' <summary>
    ''' Saves tmpbit at its current size with no rescaling, and, unlike the fixed-size exports,
    ''' makes the saved icon the file shown in the status bar.
    ''' </summary>
    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        SaveFileDialog1.Filter = "ICO形式|*.ico"
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.ShowDialog()
        If SaveFileDialog1.FileName <> "" Then
            SaveIcon(tmpbit, SaveFileDialog1.FileName)
            files = SaveFileDialog1.FileName
        End If
        Ren_file()
    End Sub

    Private Sub MenuItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem37.Click
        Process.Start("http://imagetool.example/help/")
    End Sub
End Class
