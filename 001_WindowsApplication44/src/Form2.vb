Public Class Form2

    Public Sub New()
        MyBase.New()

        '初期設定
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The name and version are those of the main window's caption.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Label1.Text = Application.OpenForms(0).Text
    End Sub
End Class
