Public Class Form3

    Public Sub New()
        MyBase.New()

        '初期設定
        InitializeComponent()
    End Sub

    Private Sub Form3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TrackBar1.Value = Form1.jpegquality
    End Sub

    Private Sub TrackBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.ValueChanged
        Label1.Text = TrackBar1.Value.ToString & "%"
    End Sub

    ''' <summary>
    ''' Label2 stays empty on Cancel, which Form1 reads as no change.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Label2.Text = TrackBar1.Value.ToString
        Me.Close()
    End Sub
End Class
