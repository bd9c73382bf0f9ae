''' <summary>
''' On load, passes this form and TextBox1 to Formをマウス位置に配置.
''' </summary>
Public Class Form設定集合の名前変更
    Private Sub Form設定集合の名前変更_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Formをマウス位置に配置(Me, TextBox1)
    End Sub

End Class
