''' <summary>
''' Builds a custom message dialog. The constructor sets the buttons' labels, visibility and results
''' from a MessageBoxButtons value and stores the message. Load then resizes the form to fit the
''' text and positions it. Buttons turn black under the mouse and gray otherwise.
''' </summary>
Public Class Form_MsgBox
    Public Sub New(ByVal msg As String, ByVal title As String, ByVal mbb As MessageBoxButtons)
        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        Call Me.InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Select Case mbb
            ' OKCancel keeps the designer's buttons unchanged.
            Case MessageBoxButtons.OKCancel
            Case MessageBoxButtons.OK
                Me.ButtonCancel.Visible = False
                ' Centres the lone OK button on the form's width before Load resizes anything.
                Me.ButtonOK.Location = New Point(Me.Width * 0.5 - Me.ButtonOK.Width * 0.5, Me.ButtonOK.Location.Y)

            Case MessageBoxButtons.YesNo
                Me.ButtonOK.Text = "Yes"
                Me.ButtonCancel.Text = "No"
                Me.ButtonOK.DialogResult = DialogResult.Yes
                Me.ButtonCancel.DialogResult = DialogResult.No
        End Select
        Me.Text = title
        ' The full-width space indents the text; Load strips it with Mid before measuring.
        Me.TextboxMsg.Text = "　" & msg
    End Sub
    Private Sub Form_MsgBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.width計算(Mid(Me.TextboxMsg.Text, 2))
        Formをマウス位置に配置(Me, Me.ButtonOK)
    End Sub
    Private Sub width計算(ByVal txt As String)
        Dim fo = Me.TextboxMsg.Font
        Dim ss = Split(txt, vbNewLine)
        Dim w = 0
        Dim h = 0
        For Each s In ss
            ' Each line is padded with a full-width space; heights add up, and width keeps the
            ' widest line.
            Dim sz = TextRenderer.MeasureText(s & "　", fo)
            h += sz.Height
            w = Math.Max(w, sz.Width)
        Next
        Dim dh = h + 16 - Me.TextboxMsg.Height
        Dim dw = w - Me.TextboxMsg.Width
        ' Example: a 300-wide textbox with a widest line of 360 gives dw 60, so the form grows by
        ' 60 and both buttons shift right by 30. The width never shrinks.
        If dw > 0 Then
            Me.Width += dw
            Dim center = New Size(dw * 0.5, 0)
            Me.ButtonCancel.Location += center
            Me.ButtonOK.Location += center
        End If
        ' Height can grow or shrink.
        Me.Height += dh
    End Sub

    Private Sub ButtonCancel_MouseEnter(sender As Object, e As EventArgs) Handles ButtonCancel.MouseEnter
        Me.ButtonCancel.ForeColor = Color.Black
    End Sub

    Private Sub ButtonCancel_MouseLeave(sender As Object, e As EventArgs) Handles ButtonCancel.MouseLeave
        Me.ButtonCancel.ForeColor = Color.Gray
    End Sub

    Private Sub ButtonOK_MouseEnter(sender As Object, e As EventArgs) Handles ButtonOK.MouseEnter
        Me.ButtonOK.ForeColor = Color.Black
    End Sub

    Private Sub ButtonOK_MouseLeave(sender As Object, e As EventArgs) Handles ButtonOK.MouseLeave
        Me.ButtonOK.ForeColor = Color.Gray
    End Sub
End Class
