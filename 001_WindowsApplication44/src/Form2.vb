Public Class Form2

    Public Sub New()
        MyBase.New()

        '初期設定
        InitializeComponent()
    End Sub
End Class
