''' <summary>
''' Checks that the main opacity bar sets the counter's opacity at once, and that closing the
''' counter saves it as futoumeido.
''' </summary>
Public Class 不透明度テスト
    Inherits 画面テスト

    <Fact>
    Public Sub バーで不透明度が変わり閉で保存する()
        起動()
        f.表示.PerformClick()
        f.不透明度バー.Value = 40
        起こす(f.不透明度バー, "Scroll", EventArgs.Empty)
        Assert.Equal(0.4, 表示中().Opacity, 2)
        f.表示.PerformClick()
        Assert.Equal("40", ini値("DEFALT", "futoumeido"))
    End Sub
End Class
