Public Class Form4

    Public Sub New()
        MyBase.New()

        '初期設定
        InitializeComponent()
    End Sub

    Private Sub Form4_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Label2.Text = Form1.imagewidth.ToString + "×" + Form1.imageheight.ToString
        NumericUpDown1.Value = Form1.imagewidth
        NumericUpDown2.Value = Form1.imageheight
    End Sub

    ''' <summary>
    ''' Label5 and Label6 stay empty on Cancel, which Form1 reads as no change.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Label5.Text = CInt(NumericUpDown1.Value).ToString
        Label6.Text = CInt(NumericUpDown2.Value).ToString
        Me.Close()
    End Sub
End Class
