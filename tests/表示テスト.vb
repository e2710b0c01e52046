''' <summary>
''' Starts メイン from prepared ini text and checks what opening and closing a counter does. This
''' covers the text drawn from atama, tani, count, format and formatketa, which controls are usable
''' in each state, and the full set of keys written on close. It also covers the defaults of a type
''' with no keys, and how the window size follows a fixed size, auto size or a background image.
''' </summary>
Public Class 表示テスト
    Inherits 画面テスト

    ''' <summary>
    ''' Selects ボス and gives it head No., unit 人, format 1 with 3 digits and count 7; the tests
    ''' replace or append lines.
    ''' </summary>
    Private Const ボスの設定 As String = "[メイン]
カウンタ種類=ボス
[ボス]
atama=No.
tani=人
format=1
formatketa=3
count=7
"

    <Fact>
    Public Sub 開で表示し閉で全項目を書く()
        起動(ボスの設定)
        f.表示.PerformClick()
        Assert.True(表示中().Visible)
        Assert.Equal("No.007人", 表示文字列())
        Assert.Equal("閉", f.表示.Text)
        Assert.True(f.プラス.Enabled AndAlso f.マイナス.Enabled AndAlso f.リセット.Enabled AndAlso f.不透明度バー.Visible)
        ' While a counter is shown, the type list, 追加 and 設定 are locked.
        Assert.False(f.カウンタ種類.Enabled OrElse f.追加.Enabled OrElse f.設定.Enabled)

        f.表示.PerformClick()
        Assert.False(表示中().Visible)
        Assert.Equal("開", f.表示.Text)
        Assert.True(f.カウンタ種類.Enabled AndAlso f.追加.Enabled AndAlso f.設定.Enabled)
        Assert.False(f.プラス.Enabled OrElse f.不透明度バー.Visible)
        ' Closing writes every key, including those absent from the starting ini.
        For Each key In {"count", "left", "top", "width", "fontname", "fontsize", "fontstyle", "fontcolor", "fuchicolor",
                         "fuchinashi", "fuchihaba", "color", "haikeitoumeiflg", "tani", "atama", "mokuhyouflg", "mokuhyou",
                         "musicFile", "format", "formatketa", "haikeiflg", "jidou", "haba", "takasa", "x", "y", "haikeiga",
                         "futoumeido", "音楽使用リスト", "音楽ファイルリスト", "音楽使用頻度リスト"}
            Assert.NotNull(ini値("ボス", key))
        Next
        Assert.Equal("7", ini値("ボス", "count"))
        Assert.Equal("人", ini値("ボス", "tani"))
    End Sub

    <Fact>
    Public Sub 項目の無い種類は既定値で開く()
        起動()
        f.表示.PerformClick()
        ' A type with no keys opens at count 1 with 3 zero-padded digits, opacity 100 and position
        ' 100,100.
        Assert.Equal("ボス001体撃破！", 表示文字列())
        Assert.Equal(100, 表示中().不透明度)
        Assert.Equal(New Point(100, 100), 表示中().Location)
    End Sub

    ''' <summary>
    ''' Count 7 with 4 digits: format 1 pads with zeros, 2 pads with spaces, and 3 leaves the number
    ''' bare.
    ''' </summary>
    <Theory>
    <InlineData(1, 4, "No.0007人")>
    <InlineData(2, 4, "No.   7人")>
    <InlineData(3, 4, "No.7人")>
    Public Sub フォーマットと桁数(format As Integer, digits As Integer, expected As String)
        起動(ボスの設定.Replace("format=1", "format=" & format).Replace("formatketa=3", "formatketa=" & digits))
        f.表示.PerformClick()
        Assert.Equal(expected, 表示文字列())
    End Sub

    <Fact>
    Public Sub 自動調整は文字の大きさに合わせ画像は画像の大きさになる()
        起動(ボスの設定 & "jidou=False
haba=150
takasa=40
")
        f.表示.PerformClick()
        Assert.Equal(New Size(150, 40), 表示中().Size)
        表示中().大きさ自動設定 = True
        表示中().頭 = "長い長い頭"
        表示中().Refresh()
        Application.DoEvents()
        Dim 自動 = 表示中().Size
        ' Auto size measures the longer text, so the fixed 150 x 40 no longer holds.
        Assert.NotEqual(New Size(150, 40), 自動)
        表示中().背景画 = 一時ファイル()
        表示中().背景フラグ = True
        表示中().Refresh()
        Application.DoEvents()
        ' With a background image, the window takes the 61 x 23 size of the image.
        Assert.Equal(New Size(61, 23), 表示中().Size)
    End Sub
End Class
