''' <summary>
''' Lets the user choose which end action G_終了動作種別 holds, in a dialog placed at the mouse position.
''' Load checks the radio button that matches the current value, and any unknown or empty value
''' selects そのまま. Checking another button stores its constant and moves focus and the mouse pointer
''' to OK.
''' </summary>
Public Class Form終了時
    Private Sub Form終了時_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Formをマウス位置に配置(Me, RadioButtonそのまま)
        Select Case G_終了動作種別
            Case C_終了動作_閉じる : RadioButton閉じる.Checked = True
            Case C_終了動作_スタンバイ : RadioButtonスタンバイ.Checked = True
            Case C_終了動作_休止 : RadioButton休止状態.Checked = True
            Case C_終了動作_シャットダウン : RadioButtonシャットダウン.Checked = True
            Case Else : RadioButtonそのまま.Checked = True
        End Select
    End Sub

    Private Sub RadioButtonそのまま_Click(sender As Object, e As EventArgs) Handles RadioButtonそのまま.Click
        ' The focus test limits the reset to a real user click. The empty value maps back to そのまま
        ' through Case Else.
        If RadioButtonそのまま.Focused Then
            G_終了動作種別 = ""
        End If
    End Sub

    Private Sub RadioButton閉じる_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton閉じる.CheckedChanged
        If RadioButton閉じる.Checked Then Set動作種別(C_終了動作_閉じる)
    End Sub

    Private Sub RadioButtonスタンバイ_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonスタンバイ.CheckedChanged
        If RadioButtonスタンバイ.Checked Then Set動作種別(C_終了動作_スタンバイ)
    End Sub

    Private Sub RadioButton休止状態_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton休止状態.CheckedChanged
        If RadioButton休止状態.Checked Then Set動作種別(C_終了動作_休止)
    End Sub

    Private Sub RadioButtonシャットダウン_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonシャットダウン.CheckedChanged
        If RadioButtonシャットダウン.Checked Then Set動作種別(C_終了動作_シャットダウン)
    End Sub
    ''' <summary>
    ''' Setting Checked in Load also raises CheckedChanged, so this also runs at load and moves the
    ''' pointer to OK.
    ''' </summary>
    Private Sub Set動作種別(動作種別)
        G_終了動作種別 = 動作種別
        ButtonOK.Select()
        マウスカーソル位置指定(ButtonOK)
    End Sub
End Class
