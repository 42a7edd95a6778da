' Batch-converts image files dropped onto ListBox3 into the format chosen in ListBox1, optionally
' scaling them by the factor chosen in ListBox2, and writes them to the folder in TextBox2. The
' selection handlers only record settings in fields (save, gsize, jpegquality, resizequality,
' prefix). Button2_Click reads those fields for every file in the list, resizes through the temp
' BMP file when needed, and then picks an encoder from save. The dispo flag is shared between the
' preview handler and the conversion loop so that the image PictureBox1 is showing gets disposed
' before it is replaced.
Imports System.IO
Imports System.Text.RegularExpressions

Public Class Form1

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' Holds ListBox1's text. It is used both as the extension passed to Path.ChangeExtension and
    ''' to pick the encoder, and only "png", "jpg", "gif" or "bmp" produce an output file.
    ''' </summary>
    Private save As String = String.Empty
    ''' <summary>
    ''' Used only for the status bar label; the actual scaling is driven by gsize.
    ''' </summary>
    Private zoom As String = String.Empty
    ''' <summary>
    ''' prefix stays Nothing until CheckBox1 changes; &amp; treats Nothing as an empty string, so
    ''' no prefix is added.
    ''' </summary>
    Private prefix As String
    Private ls As String
    ''' <summary>
    ''' Scale code: 1 means unchanged, 2 doubles, 3 halves and 4 takes a third. Only values above 1
    ''' enter the resize branch.
    ''' </summary>
    Private gsize As Integer
    ''' <summary>
    ''' Passed as the JPEG encoder Quality. It stays 70 until the TrackBar is scrolled.
    ''' </summary>
    Private jpegquality As Integer = 70
    Private resizequality As String = "High"

    Private savef As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
    ''' <summary>
    ''' GetTempFileName creates an empty file when the form is built. Each resize overwrites it with
    ''' a BMP, and Form1_Closed deletes it.
    ''' </summary>
    Private temp As String = Path.GetTempFileName
    ''' <summary>
    ''' Becomes True once a preview has been loaded, telling both the preview handler and Button2
    ''' that PictureBox1.Image can be disposed before it is replaced.
    ''' </summary>
    Private dispo As Boolean = False
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '初期値
        Me.ListBox1.SelectedIndex = 0
        ' Setting these indexes raises the SelectedIndexChanged handlers, so save, zoom and gsize
        ' have values before any conversion runs.
        Me.ListBox2.SelectedIndex = 0
        Me.TextBox2.Text = savef
    End Sub

    Private Sub Form1_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If File.Exists(temp) Then
            '前回の一時ファイルを削除
            File.Delete(temp)
        End If
    End Sub
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        '変換形式
        save = ListBox1.Text
        statusreload()
    End Sub
    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        '倍率
        If ListBox2.SelectedIndex = 0 Then
            zoom = "1X"
            gsize = 1
        ElseIf ListBox2.SelectedIndex = 1 Then
            zoom = "2X"
            gsize = 2
        ElseIf ListBox2.SelectedIndex = 2 Then
            zoom = "1/2"
            gsize = 3
        ElseIf ListBox2.SelectedIndex = 3 Then
            zoom = "1/3"
            gsize = 4
        End If
        statusreload()
    End Sub
    '倍率などのステータス更新
    Private Sub statusreload()
        ' With zoom "2X" and save "png", the panel reads "2X - png形式".
        StatusBarPanel1.Text = zoom & " - " & save & "形式"
    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        ' TextBox1 is only a display; conversion reads jpegquality.
        TextBox1.Text = TrackBar1.Value.ToString & "%"
        jpegquality = TrackBar1.Value
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Only TextBox2 is updated. Button2 reads TextBox2 at conversion time, so later hand edits
        ' also count.
        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            TextBox2.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Setting Effect to None for non-file data keeps DragDrop from firing for text or other
    ''' formats.
    ''' </summary>
    Private Sub ListBox3_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox3.DragEnter

        'ドラッグされているものがファイルかどうか調べる
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            'ファイルの場合はコピー
            e.Effect = DragDropEffects.Copy
        Else
            'ファイル以外は受け付けない
            e.Effect = DragDropEffects.None
        End If

    End Sub

    Private Sub ListBox3_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox3.DragDrop

        'ドロップされたすべてのファイル名を取得する
        Dim fileName As String() = _
            CType(e.Data.GetData(DataFormats.FileDrop, True), String())

        '複数のファイルをドロップした時の対策
        Dim count As Integer 'ドロップのカウント
        ' The regex is case-insensitive and anchored at the end, so "A.JPG" passes and "a.jpg.txt"
        ' does not. Non-matching paths are skipped silently, and dropping the same file twice adds
        ' it twice.
        For count = 0 To fileName.Length() - 1
            '画像のみを読み込むようにする
            If Regex.IsMatch(fileName(count), "\.(bmp|jpg|gif|bmp|jpeg|png)$", RegexOptions.IgnoreCase) Then
                ' This text is overwritten two lines later, so only "検出完了" stays visible.
                Me.StatusBarPanel2.Text = "画像検出：" & fileName(count)
                Me.ListBox3.Items.Add(fileName(count))
                Me.StatusBarPanel2.Text = "検出完了"
            End If
        Next
        Me.ListBox3.Refresh()

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim select_count As Integer
        select_count = ListBox3.Items.Count 'リストの全体数取得
        If select_count = 0 Then
            '変換項目がない場合
            Me.StatusBarPanel1.Text = "エラー"
            Me.StatusBarPanel2.Text = "変換するファイルが登録されていません"
            Exit Sub
        End If
        For i2 As Integer = 0 To ListBox3.Items.Count - 1
            ' Decremented before each file, so with 3 files the status shows "[あと2]", then
            ' "[あと1]", then "[あと0]".
            select_count = select_count - 1
            '変換を行う
            Me.ListBox3.SetSelected(i2, True)
            Dim loadfile As String = Me.ListBox3.Text
            ' メモリ上のコピーから読み込み、元ファイルに上書き保存できるようにする
            Dim bitmp As System.Drawing.Bitmap = _
            New System.Drawing.Bitmap(New MemoryStream(File.ReadAllBytes(loadfile)))
            Dim sname As String = Path.GetFileName(loadfile) '先頭追加ファイル名
            Dim savepath As String '保存先のパス
            If System.IO.Directory.Exists(TextBox2.Text) Then
                '指定ディレクトリが存在していた場合
                savepath = Path.Combine(TextBox2.Text, prefix & sname)
            Else
                '指定ディレクトリが存在しない場合は作成する
                Directory.CreateDirectory(TextBox2.Text)
                savepath = Path.Combine(TextBox2.Text, prefix & sname)
            End If

            ' 元画像をPictureBoxに表示(選択で読み込んだプレビューは解放)
            If dispo = True Then
                PictureBox1.Image.Dispose()
            End If
            PictureBox1.Image = bitmp

            ' Replaces the extension. For example, "C:\out\sphoto.bmp" with save "png" becomes
            ' "C:\out\sphoto.png".
            Dim savefile As String = Path.ChangeExtension(savepath, save) '拡張子変換
            ' 新しい大きさの画像を作成する
            If gsize > 1 Then
                'リサイズを行う
                Me.StatusBarPanel1.Text = "リサイズ中"
                Me.StatusBarPanel2.Text = "[あと" & select_count.ToString & "]" & loadfile & "をリサイズ中"
                Dim baseimage As System.Drawing.Bitmap = bitmp
                Dim newh As Integer
                Dim neww As Integer
                ' Int floors the division, so 641x480 at 1/3 becomes 213x160. A side shorter than
                ' the divisor becomes 0, which the Bitmap constructor rejects.
                If gsize = 2 Then
                    neww = baseimage.Size.Width * 2
                    newh = baseimage.Size.Height * 2
                ElseIf gsize = 3 Then
                    neww = Int(baseimage.Size.Width / 2)
                    newh = Int(baseimage.Size.Height / 2)
                ElseIf gsize = 4 Then
                    neww = Int(baseimage.Size.Width / 3)
                    newh = Int(baseimage.Size.Height / 3)
                End If
                Me.StatusBarPanel2.Text = "リサイズ中(1/3) " & baseimage.Size.Width.ToString() & "x" & baseimage.Size.Height.ToString() & " -> " & neww.ToString() & "x" & newh.ToString()
                Dim newimage As New System.Drawing.Bitmap(neww, newh)
                Dim g As Graphics = Graphics.FromImage(newimage)

                '画質選択
                If resizequality = "High" Then
                    g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                ElseIf resizequality = "Low" Then
                    g.InterpolationMode = Drawing2D.InterpolationMode.Low
                Else
                    g.InterpolationMode = Drawing2D.InterpolationMode.Bicubic
                End If

                ' 新しい大きさで描画する
                Me.StatusBarPanel2.Text = "リサイズ中(2/3) " & baseimage.Size.Width.ToString() & "x" & baseimage.Size.Height.ToString() & " -> " & neww.ToString() & "x" & newh.ToString()
                ' Draws the full source scaled into newimage, using the interpolation mode chosen
                ' above.
                g.DrawImage(bitmp, 0, 0, neww, newh)

                ' ファイルに書き出す	' BMPにする
                newimage.Save(temp, System.Drawing.Imaging.ImageFormat.Bmp)
                Me.StatusBarPanel2.Text = "リサイズ中(3/3) " & baseimage.Size.Width.ToString() & "x" & baseimage.Size.Height.ToString() & " -> " & neww.ToString() & "x" & newh.ToString()
                ' Reloads the temp BMP and copies it into a new Bitmap, so the stream and temp
                ' file can be closed and reused for the next file.
                Dim fs As New FileStream(temp, FileMode.Open, FileAccess.Read)
                Dim fsimage As System.Drawing.Image = System.Drawing.Bitmap.FromStream(fs)
                bitmp = New System.Drawing.Bitmap(fsimage) ' Bitmapオブジェクトにする
                fsimage.Dispose()
                fs.Close()
                ' リソースを解放する
                g.Dispose()
                newimage.Dispose()
                baseimage.Dispose()

            End If
            PictureBox1.Image = bitmp
            ' Any other value of save writes nothing, yet the file still counts as converted.
            If save = "png" Then
                bitmp.Save(savefile, System.Drawing.Imaging.ImageFormat.Png)
            ElseIf save = "jpg" Then
                '品質パラメータと品質を残す・・みたいな記述だろう(詳細不明)
                Dim ep As New System.Drawing.Imaging.EncoderParameters(1)
                ' Quality is given as a Long through CLng, which is the value type GDI+ expects
                ' for this parameter.
                Dim ep0 As New System.Drawing.Imaging.EncoderParameter( _
            System.Drawing.Imaging.Encoder.Quality, CLng(jpegquality))
                ep.Param(0) = ep0

                ' Looks up the JPEG codec by MIME type, because the quality overload of Save needs
                ' an ImageCodecInfo rather than an ImageFormat.
                Dim info As System.Drawing.Imaging.ImageCodecInfo = _
            GetEncoderInfo("image/jpeg")
                bitmp.Save(savefile, info, ep)
            ElseIf save = "gif" Then
                bitmp.Save(savefile, System.Drawing.Imaging.ImageFormat.Gif)
            ElseIf save = "bmp" Then
                bitmp.Save(savefile, System.Drawing.Imaging.ImageFormat.Bmp)
            End If
            ' Written after the save, and replaced by the completion text once the loop ends.
            Me.StatusBarPanel1.Text = "変換中"
            Me.StatusBarPanel2.Text = "[あと" & select_count.ToString & "]" & loadfile & "を変換中"
        Next
        Me.StatusBarPanel1.Text = "変換完了"
        Me.StatusBarPanel2.Text = "全てのファイルを変換しました"
        ' Clearing the list raises SelectedIndexChanged with index -1, which the preview handler's
        ' early exit absorbs.
        Me.ListBox3.Items.Clear()
    End Sub
    ''' <summary>
    ''' Scans the installed GDI+ encoders linearly and returns the first whose MimeType matches
    ''' exactly, or Nothing when none does.
    ''' </summary>
    Private Shared Function GetEncoderInfo(ByVal mimeType As String) As System.Drawing.Imaging.ImageCodecInfo
        Dim encoders As System.Drawing.Imaging.ImageCodecInfo()
        encoders = System.Drawing.Imaging.ImageCodecInfo.GetImageEncoders()
        For Each info As System.Drawing.Imaging.ImageCodecInfo In encoders
            If info.MimeType = mimeType Then
                Return info
            End If
        Next
        Return Nothing '該当するイメージコーデックが見つからなかった時
    End Function

    Private Sub ListBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.SelectedIndexChanged
        '選択したファイルのプレビュー
        If Me.ListBox3.SelectedIndex < 0 Then
            Exit Sub
        End If
        If dispo = True Then
            PictureBox1.Image.Dispose()
        End If
        ' Loading from the path keeps the file open until this Bitmap is disposed, which happens
        ' on the next preview or in Button2.
        Dim preview As System.Drawing.Bitmap = _
        New System.Drawing.Bitmap(Me.ListBox3.Text)
        Me.PictureBox1.Image = preview
        PictureBox1.Refresh()
        dispo = True
    End Sub
    '品質
    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        ' Only "High" and "Low" are tested in Button2, and any other string falls back to Bicubic.
        resizequality = "High"
    End Sub

    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        resizequality = "Bicubic"
    End Sub

    Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        resizequality = "Low"
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Switches the destination to the user's My Pictures folder.
        TextBox2.Text = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyPictures)
    End Sub

    ''' <summary>
    ''' The prefix is placed before the file name, so "photo.jpg" is saved as "sphoto.&lt;ext&gt;".
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            prefix = "s"
        Else
            prefix = ""
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CheckBox1.Checked Then
            ls = "s"
        Else
            ls = ""
        End If
    End Sub
End Class
