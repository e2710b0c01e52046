''' <summary>
''' Checks that closing メイン saves every type and that a new メイン restores them: the type list, ボス's
''' count, and ザコ's count and window position.
''' </summary>
Public Class 終了テスト
    Inherits 画面テスト

    <Fact>
    Public Sub 閉じると書き次の起動で全種類を戻す()
        起動()
        f.カウンタ種類.Text = "ボス"
        f.表示.PerformClick()
        f.プラス.PerformClick()
        ' From the default 1, two plus clicks give 3.
        f.プラス.PerformClick()
        f.表示.PerformClick()
        f.カウンタ種類.Text = "ザコ"
        f.表示.PerformClick()
        f.リセット.PerformClick()
        表示中().Location = New Point(30, 40)
        f.Close()

        f = New メイン
        f.Show()
        Assert.Equal({"DEFALT", "ボス", "ザコ"}, f.カウンタ種類.Items.Cast(Of String))
        f.カウンタ種類.SelectedItem = "ボス"
        f.表示.PerformClick()
        Assert.Equal("ボス003体撃破！", 表示文字列())
        f.表示.PerformClick()
        f.カウンタ種類.SelectedItem = "ザコ"
        f.表示.PerformClick()
        Assert.Equal(0, 表示中().cnt)
        ' The position set while ザコ was shown survives the restart.
        Assert.Equal(New Point(30, 40), 表示中().Location)
    End Sub
End Class
