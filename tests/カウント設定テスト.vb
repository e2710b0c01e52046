''' <summary>
''' Drives the count-entry dialog opened from the main window's menu and checks that 決定 sets the
''' count, キャンセル keeps it, bad input becomes zero and the context menu works only while a counter is
''' shown. 入力して arms 開いたら before the menu click, because the dialog is modal and the click does not
''' return until it closes.
''' </summary>
Public Class カウント設定テスト
    Inherits 画面テスト

    Private Sub 入力して(text As String, button As String)
        開いたら("カウント設定画面",
            Sub(w)
                Dim d = DirectCast(w, カウント設定画面)
                ' The dialog opens showing the current count.
                Assert.Equal(表示中().cnt.ToString(), d.カウントテキスト.Text)
                d.カウントテキスト.Text = text
                起こす(d.カウントテキスト, "Validated", EventArgs.Empty)
                DirectCast(If(button = "決定", d.決定, d.キャンセル), Button).PerformClick()
            End Sub)
        f.カウント設定ToolStripMenuItem.PerformClick()
        ' The main window is usable again once the dialog has closed.
        Assert.True(f.Enabled)
    End Sub

    <Fact>
    Public Sub 決定で数を置きキャンセルで戻す()
        起動()
        f.表示.PerformClick()
        入力して("42", "決定")
        Assert.Equal(42, 表示中().cnt)
        Assert.Equal("ボス042体撃破！", 表示文字列())
        入力して("7", "キャンセル")
        Assert.Equal(42, 表示中().cnt)
    End Sub

    <Fact>
    Public Sub 数字だけを受け空や負は0にする()
        起動()
        f.表示.PerformClick()
        入力して("", "決定")
        Assert.Equal(0, 表示中().cnt)
        入力して("-3", "決定")
        Assert.Equal(0, 表示中().cnt)
        入力して("99999999999", "決定")
        ' A number past the Integer range is also read as zero.
        Assert.Equal(0, 表示中().cnt)
        Using d As New カウント設定画面
            Dim 文字 As New KeyPressEventArgs("a"c), 数字 As New KeyPressEventArgs("5"c), 戻る As New KeyPressEventArgs(ChrW(Keys.Back))
            For Each e In {文字, 数字, 戻る}
                起こす(d.カウントテキスト, "KeyPress", e)
            Next
            ' Only the letter is swallowed; digits and Backspace pass through.
            Assert.Equal({True, False, False}, {文字.Handled, 数字.Handled, 戻る.Handled})
        End Using
    End Sub

    <Fact>
    Public Sub カウンター非表示ではメニューが無効()
        起動()
        f.右クリックメニュー.Show(f, Point.Empty)
        ' With no counter shown, the context menu is disabled.
        Assert.False(f.右クリックメニュー.Enabled)
        f.右クリックメニュー.Close()
        f.表示.PerformClick()
        f.右クリックメニュー.Show(f, Point.Empty)
        Assert.True(f.右クリックメニュー.Enabled)
        f.右クリックメニュー.Close()
    End Sub
End Class
