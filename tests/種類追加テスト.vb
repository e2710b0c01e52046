''' <summary>
''' Checks how counter types join the list. 追加 adds and selects a new name and writes its section,
''' but ignores a repeated or empty name; 表示 and 設定 add a typed name first.
''' </summary>
Public Class 種類追加テスト
    Inherits 画面テスト

    <Fact>
    Public Sub 追加は新しい名前だけを加えて選ぶ()
        起動()
        f.カウンタ種類.Text = "ボス"
        f.追加.PerformClick()
        Assert.Equal({"DEFALT", "ボス"}, f.カウンタ種類.Items.Cast(Of String))
        Assert.Equal("ボス", f.カウンタ種類.SelectedItem)
        Assert.Contains("[ボス]" & vbCrLf, ini内容())
        f.カウンタ種類.Text = "ボス"
        f.追加.PerformClick()
        f.カウンタ種類.Text = ""
        f.追加.PerformClick()
        ' The repeated name and the empty name leave only DEFALT and ボス.
        Assert.Equal(2, f.カウンタ種類.Items.Count)
    End Sub

    <Fact>
    Public Sub 開と設定も先に追加する()
        起動()
        f.カウンタ種類.Text = "ザコ"
        f.表示.PerformClick()
        Assert.Equal("ザコ", f.カウンタ種類.SelectedItem)
        f.表示.PerformClick()
        f.カウンタ種類.Text = "中ボス"
        f.設定.PerformClick()
        Assert.Equal({"DEFALT", "ザコ", "中ボス"}, f.カウンタ種類.Items.Cast(Of String))
        Assert.Equal("中ボス", f.カウンタ種類.SelectedItem)
    End Sub
End Class
