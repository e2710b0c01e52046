''' <summary>
''' Checks that a first start writes ini\COUNTER.ini, lists and selects only DEFALT, and leaves
''' plus, minus and reset off.
''' </summary>
Public Class 起動テスト
    Inherits 画面テスト

    <Fact>
    Public Sub 起動するとiniを作りDEFALTを選ぶ()
        起動()
        Assert.True(File.Exists(iniファイル))
        Assert.Equal({"DEFALT"}, f.カウンタ種類.Items.Cast(Of String))
        Assert.Equal(0, f.カウンタ種類.SelectedIndex)
        Assert.False(f.プラス.Enabled OrElse f.マイナス.Enabled OrElse f.リセット.Enabled)
        Assert.True(f.表示.Enabled AndAlso f.追加.Enabled AndAlso f.設定.Enabled)
    End Sub
End Class
