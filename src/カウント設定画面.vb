Public Class カウント設定画面
    Public Property カウント数 As Integer
    ''' <summary>
    ''' Holds カウント数 as it was when the form loaded, so Cancel can hand the caller back its original
    ''' value.
    ''' </summary>
    Dim 元カウント数

    Private Sub カウント設定画面_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        元カウント数 = カウント数
        カウントテキスト.Text = カウント数
    End Sub

    Private Sub 決定_Click(sender As Object, e As EventArgs) Handles 決定.Click
        カウント数 = CInt(カウントテキスト.Text)
        Me.Close()
    End Sub


    Private Sub キャンセル_Click(sender As Object, e As EventArgs) Handles キャンセル.Click
        カウント数 = 元カウント数
        Me.Close()
    End Sub

    Private Sub カウント設定画面_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus like Tab: forward normally, backward when Shift is held, and
            ' wrapping past the last control.
            Me.SelectNextControl(Me.ActiveControl, Not (e.KeyData And Keys.Shift) = Keys.Shift, True, True, True)
        End If
    End Sub
    Private Sub カウントテキスト_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles カウントテキスト.KeyPress
        ' Keys outside 0–9 are swallowed except Tab and Backspace, so "-" or "." cannot be typed.
        If e.KeyChar < "0"c OrElse e.KeyChar > "9"c Then
            If e.KeyChar <> Microsoft.VisualBasic.ChrW(Keys.Tab) AndAlso e.KeyChar <> Microsoft.VisualBasic.ChrW(Keys.Back) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub カウントテキスト_Validated(sender As Object, e As EventArgs) Handles カウントテキスト.Validated
        ' Text that is not numeric, is negative or is past Integer's range falls back to "0".
        If Not IsNumeric(カウントテキスト.Text) OrElse CDbl(カウントテキスト.Text) < 0 OrElse CDbl(カウントテキスト.Text) > Integer.MaxValue Then カウントテキスト.Text = "0"
    End Sub

End Class
