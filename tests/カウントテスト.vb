''' <summary>
''' Checks that plus, minus and reset each repaint the shown counter at once, and that the count can
''' go below zero.
''' </summary>
Public Class カウントテスト
    Inherits 画面テスト

    <Fact>
    Public Sub 増減とリセットがすぐ描き直される()
        起動()
        f.表示.PerformClick()
        Dim 描画 = 0
        AddHandler 表示中().背景画表示領域.Paint, Sub() 描画 += 1
        f.プラス.PerformClick()
        Assert.Equal(1, 描画)
        Assert.Equal("ボス002体撃破！", 表示文字列())
        For i = 1 To 3
            f.マイナス.PerformClick()
        Next
        ' Starting from 1, plus gives 2 and three minus clicks give -1; reset then shows 000.
        Assert.Equal(-1, 表示中().cnt)
        f.リセット.PerformClick()
        Assert.Equal("ボス000体撃破！", 表示文字列())
        Assert.Equal(5, 描画)
    End Sub
End Class
