''' <summary>
''' Opens the settings window from メイン and checks each tab. While it is open, メイン hides and the
''' counter stays visible as a live preview. 決定 writes the edited values to the DEFALT section and
''' returns to メイン, while キャンセル writes back the values held when the window opened. Font, colour and
''' message windows are answered by 開いたら timers, which are armed before the click that opens them.
''' The tab index given to 設定を開く chooses the page under test.
''' </summary>
Public Class 各種設定テスト
    Inherits 画面テスト

    Private s As 各種設定

    Private Sub 設定を開く(Optional tab As Integer = 0)
        起動()
        f.設定.PerformClick()
        ' Pending messages are run so the settings window is up before its field is read from メイン.
        Application.DoEvents()
        s = 設定画面()
        s.設定タブ.SelectedIndex = tab
    End Sub

    <Fact>
    Public Sub 設定中はカウンターが見本になり決定で保存してメインに戻る()
        設定を開く()
        Assert.True(s.Visible AndAlso 表示中().Visible)
        Assert.False(f.Visible)
        s.頭テキスト.Text = "No."
        s.単位テキスト.Text = "人"
        ' The default count 1 with format 1 and 3 digits gives 001 between the new head and unit.
        Assert.Equal("No.001人", 表示文字列())
        s.決定.PerformClick()
        Assert.True(f.Visible)
        Assert.False(s.Visible OrElse 表示中().Visible)
        Assert.Equal("No.", ini値("DEFALT", "atama"))
        Assert.Equal("人", ini値("DEFALT", "tani"))
    End Sub

    <Fact>
    Public Sub 表示設定の桁数とフォーマット()
        設定を開く()
        ' Plus raises the digit count from 3 to 4, so format 1 pads 1 to 0001.
        s.プラスボタン.PerformClick()
        Assert.Equal("「0001」", s.フォーマットラベル.Text)
        Assert.Equal("ボス0001体撃破！", 表示文字列())
        s.フォーマット２ラジオ.Checked = True
        ' Format 2 pads with spaces to the same four places.
        Assert.Equal("「   1」", s.フォーマットラベル.Text)
        Assert.Equal("ボス   1体撃破！", 表示文字列())
        s.フォーマット３ラジオ.Checked = True
        ' Four minus clicks from 4 stop at 1, so the digit count never falls below one.
        For i = 1 To 4
            s.マイナスボタン.PerformClick()
        Next
        Assert.Equal("1", s.最大桁数テキスト.Text)
        Assert.Equal("「1」", s.フォーマットラベル.Text)
        s.決定.PerformClick()
        Assert.Equal({"3", "1"}, {ini値("DEFALT", "format"), ini値("DEFALT", "formatketa")})
    End Sub

    <Fact>
    Public Sub フォントと色のダイアログ()
        設定を開く(1)
        開いたら("DialogForm", Sub(w)
                                   ' The size list is found by its entry 36; that entry is
                                   ' selected and OK is pressed.
                                   Dim 大きさ = 子(w).OfType(Of ListBox).First(Function(l) l.Items.Cast(Of Object).Any(Function(i) i.ToString() = "36"))
                                   大きさ.SelectedItem = 大きさ.Items.Cast(Of Object).First(Function(i) i.ToString() = "36")
                                   押す(w, "OK")
                               End Sub)
        s.フォント設定ボタン.PerformClick()
        Assert.Equal(36, 表示中().カウントフォント.Size)
        For Each ボタン In {s.縁色設定ボタン, s.背景色設定ボタン}
            白を選ぶ(ボタン)
            ' Adding a custom colour writes CustomColor.dat, which the base constructor deletes
            ' before each test.
            Assert.True(File.Exists("CustomColor.dat"))
        Next
        ' Only the RGB bits are compared; alpha is masked off.
        Dim 白 = Color.White.ToArgb() And &HFFFFFF
        Assert.Equal({白, 白}, {表示中().縁色.ToArgb() And &HFFFFFF, 表示中().バックカラー.ToArgb() And &HFFFFFF})
    End Sub

    ''' <summary>Picks white in the colour dialog that ボタン opens.</summary>
    Private Sub 白を選ぶ(ボタン As Button)
        開いたら("DialogForm", Sub(w)
                                   ' The first colour swatch, found by its type name, is clicked,
                                   ' added to the custom colours and confirmed.
                                   Dim 色 = 子(w).OfType(Of Control).First(Function(c) c.GetType().Name = "SmallColorControl")
                                   起こす(色, "Click", EventArgs.Empty)
                                   押す(w, "Add To Custom Colors")
                                   押す(w, "OK")
                               End Sub)
        ボタン.PerformClick()
    End Sub

    <Fact>
    Public Sub 縁と背景()
        設定を開く(1)
        s.縁無しチェック.Checked = True
        Assert.True(表示中().縁無し)
        s.縁幅テキスト.Text = "6.5"
        ' From 6.5, plus reaches 7.0, and a further plus stays at 7.0.
        s.縁幅プラスボタン.PerformClick()
        Assert.Equal(7.0, 表示中().縁幅)
        s.縁幅プラスボタン.PerformClick()
        Assert.Equal("7.0", s.縁幅テキスト.Text)
        s.縁幅テキスト.Text = "0.5"
        ' 0.5 is the lower limit, so minus leaves it unchanged.
        s.縁幅マイナスボタン.PerformClick()
        Assert.Equal("0.5", s.縁幅テキスト.Text)
        ' Toggling from whatever state it started in, the counter follows the checkbox.
        s.背景透明フラグ.Checked = Not s.背景透明フラグ.Checked
        Assert.Equal(s.背景透明フラグ.Checked, 表示中().背景透明)
        Dim 画像 = 一時ファイル()
        s.背景フラグチェック.Checked = True
        s.背景画テキスト.Text = 画像
        Assert.True(表示中().背景フラグ)
        Assert.Equal(画像, 表示中().背景画)
        ' Image reset clears both the flag and the path.
        s.画像リセット.PerformClick()
        Assert.False(表示中().背景フラグ OrElse s.背景フラグチェック.Checked)
        Assert.Equal("", 表示中().背景画)
    End Sub

    <Fact>
    Public Sub 不透明度の欄とバーとダブルクリック()
        設定を開く(1)
        s.不透明度テキスト.Text = "30"
        ' Typing 30 moves the bar and sets the counter's opacity to 0.3.
        Assert.Equal(30, s.不透明度バー.Value)
        Assert.Equal(0.3, 表示中().Opacity, 2)
        s.不透明度テキスト.Text = "150"
        ' A value over 100 is cut back to 100.
        Assert.Equal("100", s.不透明度テキスト.Text)
        s.不透明度バー.Value = 50
        起こす(s.不透明度バー, "Scroll", EventArgs.Empty)
        Assert.Equal("50", s.不透明度テキスト.Text)
        Assert.Equal(0.5, 表示中().Opacity, 2)
        ' Double-clicking the settings window restores full opacity on it and on the counter.
        s.Opacity = 0.5
        起こす(s, "DoubleClick", EventArgs.Empty)
        Assert.Equal(1.0, s.Opacity, 2)
        Assert.Equal(1.0, 表示中().Opacity, 2)
    End Sub

    <Fact>
    Public Sub 表示調整の幅高さと位置()
        設定を開く(2)
        s.自動調整チェック.Checked = False
        s.幅テキスト.Text = ""
        打つ(s.幅テキスト, "99999999999")
        ' Of eleven nines typed one by one, only nine are kept.
        Assert.Equal("999999999", s.幅テキスト.Text)
        s.幅テキスト.Text = "200"
        s.高さテキスト.Text = "50"
        s.幅プラスボタン.PerformClick()
        s.高さマイナスボタン.PerformClick()
        Application.DoEvents()
        ' With auto size off, 200 plus one and 50 minus one size the window to 201 x 49; the size
        ' is applied in the counter's paint, hence DoEvents.
        Assert.Equal(New Size(201, 49), 表示中().Size)
        s.Xプラスボタン.PerformClick()
        s.Yマイナスボタン.PerformClick()
        ' The text position starts at 3,3: X plus gives 4, Y minus gives 2, and reset returns to
        ' 3,3.
        Assert.Equal({4, 2}, {表示中().カウンターX, 表示中().カウンターY})
        s.表示位置リセットボタン.PerformClick()
        Assert.Equal({3, 3}, {表示中().カウンターX, 表示中().カウンターY})
        s.決定.PerformClick()
        Assert.Equal({"False", "201", "49"}, {ini値("DEFALT", "jidou"), ini値("DEFALT", "haba"), ini値("DEFALT", "takasa")})
    End Sub

    <Fact>
    Public Sub 音声の追加と削除()
        設定を開く(3)
        Dim 音1 = 一時ファイル(), 音2 = 一時ファイル()
        s.音楽ファイルテキスト.Text = 音1
        s.追加ボタン.PerformClick()
        s.音楽ファイルテキスト.Text = 音2
        s.使用頻度テキスト.Text = "99999999999"
        起こす(s.使用頻度テキスト, "Validated", EventArgs.Empty)
        ' A frequency out of range is replaced with 1.
        Assert.Equal("1", s.使用頻度テキスト.Text)
        s.使用頻度テキスト.Text = "2"
        s.追加ボタン.PerformClick()
        Dim 文言 = ""
        開いたら("MessageBoxForm", Sub(w)
                                       文言 = w.Text
                                       w.Close()
                                   End Sub)
        s.音楽ファイルテキスト.Text = 音1 & ".無し"
        s.追加ボタン.PerformClick()
        ' Adding a file that does not exist shows a message box titled エラー, which the timer
        ' closes.
        Assert.Equal("エラー", 文言)
        s.dgv再生音楽リスト.Rows(0).Selected = True
        s.削除ボタン.PerformClick()
        s.dgv再生音楽リスト.Rows(0).Cells(0).Value = False
        s.決定.PerformClick()
        ' After the first row is deleted and the remaining row is unticked, the saved lists hold
        ' only 音2, with use False and frequency 2.
        Assert.Equal({"False", 音2, "2"}, {ini値("DEFALT", "音楽使用リスト"), ini値("DEFALT", "音楽ファイルリスト"), ini値("DEFALT", "音楽使用頻度リスト")})
    End Sub

    <Fact>
    Public Sub 目標の設定とリセット()
        設定を開く(4)
        Dim 音 = 一時ファイル()
        s.目標使用フラグチェック.Checked = True
        s.目標テキスト.Text = "99999999999"
        起こす(s.目標テキスト, "Validated", EventArgs.Empty)
        ' A target out of range becomes 0.
        Assert.Equal("0", s.目標テキスト.Text)
        s.目標テキスト.Text = "10"
        s.目標音楽テキスト.Text = 音
        s.決定.PerformClick()
        Assert.Equal({"True", "10", 音}, {ini値("DEFALT", "mokuhyouflg"), ini値("DEFALT", "mokuhyou"), ini値("DEFALT", "musicFile")})
        f.設定.PerformClick()
        s.設定タブ.SelectedIndex = 4
        ' Reopening the window reads the saved target sound back.
        Assert.Equal(音, s.目標音楽テキスト.Text)
        s.サウンドリセットボタン.PerformClick()
        ' Sound reset turns the target off and empties its file.
        Assert.False(s.目標使用フラグチェック.Checked)
        Assert.Equal("", s.目標音楽テキスト.Text)
    End Sub

    <Fact>
    Public Sub 決定で無い画像と目標音は無効にする()
        設定を開く(1)
        s.背景フラグチェック.Checked = True
        s.背景画テキスト.Text = ""
        s.目標使用フラグチェック.Checked = True
        s.目標音楽テキスト.Text = "無い.wav"
        Dim 文言 As New List(Of String)
        ' The handler re-arms itself once so that both error boxes are closed: one for the empty
        ' image path and one for the missing target sound.
        Dim 閉じる As Action(Of Form) = Sub(w)
                                          文言.Add(w.Text)
                                          w.Close()
                                          If 文言.Count < 2 Then 開いたら("MessageBoxForm", 閉じる)
                                      End Sub
        開いたら("MessageBoxForm", 閉じる)
        s.決定.PerformClick()
        Assert.Equal({"エラー", "エラー"}, 文言)
        ' Both features are saved as off.
        Assert.Equal({"False", "False"}, {ini値("DEFALT", "haikeiflg"), ini値("DEFALT", "mokuhyouflg")})
    End Sub

    <Fact>
    Public Sub キャンセルは開いた時の値に戻して書く()
        設定を開く(1)
        s.頭テキスト.Text = "No."
        s.フォーマット３ラジオ.Checked = True
        s.不透明度テキスト.Text = "30"
        s.縁無しチェック.Checked = True
        s.背景透明フラグ.Checked = False
        白を選ぶ(s.背景色設定ボタン)
        s.キャンセル.PerformClick()
        Assert.True(f.Visible)
        ' キャンセル writes the values from when the window opened: head ボス, format 1, opacity 100,
        ' border on, and the original colour and transparency.
        Assert.Equal({"ボス", "1", "100", "False"}, {ini値("DEFALT", "atama"), ini値("DEFALT", "format"), ini値("DEFALT", "futoumeido"), ini値("DEFALT", "fuchinashi")})
        Assert.Equal({"-12582848", "True"}, {ini値("DEFALT", "color"), ini値("DEFALT", "haikeitoumeiflg")})
    End Sub
End Class
