''' <summary>
''' Checks which sound plus plays, read back from the player's URL.
''' </summary>
Public Class 音テスト
    Inherits 画面テスト

    ''' <summary>
    ''' c.wav is off and b.wav has weight 0, so only a.wav can be chosen; from count 5, the third
    ''' plus reaches target 8.
    ''' </summary>
    Private Const 音の設定 As String = "[メイン]
カウンタ種類=ボス
[ボス]
count=5
音楽使用リスト=False,True,True
音楽ファイルリスト=c.wav,a.wav,b.wav
音楽使用頻度リスト=9,1,0
mokuhyouflg=True
mokuhyou=8
musicFile=goal.wav
"

    <Fact>
    Public Sub プラスは重みで選んだ使用中の音を鳴らす()
        起動(音の設定)
        f.表示.PerformClick()
        For i = 1 To 2
            f.プラス.PerformClick()
            Assert.Equal("a.wav", f.AxWindowsMediaPlayer1.URL)
        Next
    End Sub

    <Fact>
    Public Sub 目標の数だけ目標の音に代わる()
        起動(音の設定)
        f.表示.PerformClick()
        f.プラス.PerformClick()
        f.プラス.PerformClick()
        f.プラス.PerformClick()
        Assert.Equal("goal.wav", f.AxWindowsMediaPlayer1.URL)
        f.プラス.PerformClick()
        Assert.Equal("a.wav", f.AxWindowsMediaPlayer1.URL)
    End Sub
End Class
