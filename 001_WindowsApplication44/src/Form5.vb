''' <summary>
''' Collects a text stamp for Form1. Button1 and Button2 only show the font and color dialogs.
''' Button3 hands the typed text and a copy of the chosen font to Form1, sets textentered, and then
''' closes.
''' </summary>
Public Class Form5

    Public Sub New()
        MyBase.New()

        '初期設定
        InitializeComponent()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        FontDialog1.ShowDialog()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ColorDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Form1 disposes tfnt after drawing, so it gets a copy, never FontDialog1.Font itself.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Label3.Text = TextBox1.Text
        ' Empty text leaves ftxt, tfnt and textentered on Form1 unchanged, so a click with nothing
        ' typed draws nothing. Label3 still gets the empty text.
        If TextBox1.Text <> "" Then
            Form1.ftxt = TextBox1.Text
            Form1.tfnt = New Font(FontDialog1.Font, FontDialog1.Font.Style)
            Form1.textentered = True
        End If
        Me.Close()
    End Sub
End Class
