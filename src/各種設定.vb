' A settings window for a counter display. Each time it becomes visible it copies the current
' properties into the 元… snapshot fields and into its controls. While the user edits, control
' handlers raise the private 変化あり event; 値変化反映 then copies control text back into the properties
' and raises 値変化, and 各種設定_値変化 pushes every property onto the attached カウンター and refreshes it.
' Opacity takes its own route through 不透明度変化. 決定 commits the controls and キャンセル restores the
' snapshot; both raise CloseForm and hide the form, and 変化対応フラグ mutes 値変化反映 while the controls are
' being filled.
Option Explicit On
Public Class 各種設定
    ''' <summary>
    ''' Raised from the opacity bar and opacity text handlers; 各種設定_不透明度変化 forwards the value to
    ''' カウンター.
    ''' </summary>
    Public Event 不透明度変化()
    ''' <summary>
    ''' Raised only by 値変化反映, after the properties have been refreshed from the controls, so
    ''' 各種設定_値変化 always pushes current values to the counter.
    ''' </summary>
    Public Event 値変化()
    ''' <summary>
    ''' Raised by both 決定 and キャンセル just before the form hides itself.
    ''' </summary>
    Public Event CloseForm()
    ''' <summary>
    ''' Column indexes of dgv再生音楽リスト: ファイルフル holds the full path, ファイル only the displayed file name,
    ''' and 決定 reads back only 使用, ファイルフル and 頻度.
    ''' </summary>
    Public Enum 編集列
        使用 = 0
        ファイルフル = 1
        ファイル = 2
        頻度 = 3
    End Enum
    ''' <summary>
    ''' While False, 値変化反映 ignores 変化あり; the show handler clears it before filling the controls and
    ''' sets it True at its end.
    ''' </summary>
    Private 変化対応フラグ As Boolean
    ''' <summary>
    ''' Internal change signal raised by many control handlers; its handler is 値変化反映.
    ''' </summary>
    Private Event 変化あり()
    ''' <summary>
    ''' The 元… fields are the snapshot taken each time the form is shown, written back to the
    ''' properties by キャンセル.
    ''' </summary>
    Private 元単位 As String
    Private 元頭 As String
    Private 元フォーマット As Integer
    Private 元最大桁数 As Integer
    Private 元背景フラグ As Boolean
    Private 元背景画 As String
    Private 元縁色 As System.Drawing.Color
    Private 元バックカラー As System.Drawing.Color
    Private 元フォント As System.Drawing.Font
    Private 元前カラー As System.Drawing.Color
    Private 元音楽使用リスト As List(Of Boolean)
    Private 元音楽ファイルリスト As List(Of String)
    Private 元音楽使用頻度リスト As List(Of Integer)
    Private 元目標使用フラグ As Boolean
    Private 元目標 As Integer
    Private 元目標音楽ファイル As String
    Private 元不透明度 As Integer
    Private 元カウンター幅 As Integer
    Private 元カウンター高さ As Integer
    Private 元カウンターX As Integer
    Private 元カウンターY As Integer
    Private 元縁無し As Boolean
    Private 元縁幅 As Double
    Private 元大きさ自動設定 As Boolean
    Private 元背景透明 As Boolean
    ''' <summary>
    ''' Declared WithEvents so the counter's 変更 event reaches _カウンター_変更.
    ''' </summary>
    Private WithEvents _カウンター As カウンター
    ''' <summary>
    ''' Commits the controls into the properties: a missing background or target file is reported
    ''' and its checkbox unticked before the flag is read, so the flag is saved False while the path
    ''' text is still stored.
    ''' </summary>
    Private Sub 決定_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 決定.Click
        Me.カウンター.Visible = False
        Me.単位 = 単位テキスト.Text
        Me.頭 = 頭テキスト.Text
        ' Select Case True takes the first checked radio; if none is checked, フォーマット keeps its old
        ' value.
        Select Case True
            Case フォーマット１ラジオ.Checked
                Me.フォーマット = 1
            Case フォーマット２ラジオ.Checked
                Me.フォーマット = 2
            Case フォーマット３ラジオ.Checked
                Me.フォーマット = 3
        End Select
        ' Empty digit text is refilled from the property rather than converted, so 最大桁数 stays
        ' unchanged in that case.
        If (最大桁数テキスト.Text = "") Then
            最大桁数テキスト.Text = 最大桁数
        Else
            Me.最大桁数 = CInt(最大桁数テキスト.Text)
        End If
        If Me.背景フラグチェック.Checked AndAlso Not (System.IO.File.Exists(Me.背景画テキスト.Text)) Then
            MessageBox.Show("画像ファイル" & Me.背景画テキスト.Text & "がありません背景画を無効にします", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.背景フラグチェック.Checked = False
        End If
        Me.背景フラグ = 背景フラグチェック.Checked
        Me.縁無し = Me.縁無しチェック.Checked
        Me.縁幅 = CDbl(Me.縁幅テキスト.Text)
        Me.背景画 = Me.背景画テキスト.Text
        ' The three lists are rebuilt from the grid rows in display order, so index i in each list
        ' describes the same row.
        Me.音楽使用リスト.Clear()
        Me.音楽ファイルリスト.Clear()
        Me.音楽使用頻度リスト.Clear()
        If Me.dgv再生音楽リスト.Rows.Count > 0 Then
            For i As Integer = 0 To Me.dgv再生音楽リスト.Rows.Count - 1 Step 1
                Me.音楽使用リスト.Add(CBool(Me.dgv再生音楽リスト.Rows.Item(i).Cells(編集列.使用).Value))
                Me.音楽ファイルリスト.Add(CStr(Me.dgv再生音楽リスト.Rows.Item(i).Cells(編集列.ファイルフル).Value))
                Me.音楽使用頻度リスト.Add(CInt(Me.dgv再生音楽リスト.Rows.Item(i).Cells(編集列.頻度).Value))
            Next
        End If
        If (Me.目標使用フラグチェック.Checked AndAlso Not (System.IO.File.Exists(Me.目標音楽テキスト.Text))) Then
            MessageBox.Show("音楽ファイル" & Me.目標音楽テキスト.Text & "がありません目標を無効にします", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.目標使用フラグチェック.Checked = False
        End If
        Me.目標使用フラグ = Me.目標使用フラグチェック.Checked
        ' 目標テキスト_Validated turns empty or out-of-range text into "0", so this conversion gets a
        ' number.
        Me.目標 = CInt(Me.目標テキスト.Text)
        Me.目標音楽ファイル = 目標音楽テキスト.Text
        ' Each IsNumeric guard keeps the previous value when its text box holds non-numeric text.
        If IsNumeric(Me.不透明度テキスト.Text) Then
            Me.不透明度 = CInt(Me.不透明度テキスト.Text)
        End If
        Me.大きさ自動設定 = Me.自動調整チェック.Checked

        If IsNumeric(Me.幅テキスト.Text) Then
            カウンター幅 = CInt(Me.幅テキスト.Text)
        End If
        If IsNumeric(Me.高さテキスト.Text) Then
            カウンター高さ = CInt(Me.高さテキスト.Text)
        End If
        If IsNumeric(Me.Xテキスト.Text) Then
            カウンターX = CInt(Me.Xテキスト.Text)
        End If
        If IsNumeric(Me.Yテキスト.Text) Then
            カウンターY = CInt(Me.Yテキスト.Text)
        End If
        RaiseEvent CloseForm()
        ' Hiding raises VisibleChanged; the show handler then only sets 変化対応フラグ back to True.
        Me.Hide()

    End Sub
    ''' <summary>
    ''' Handles Load and VisibleChanged, so this reruns every time the hidden form is shown again
    ''' and retakes the snapshot from the properties at that moment.
    ''' </summary>
    Private Sub 各種設定_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load, MyClass.VisibleChanged
        If Not (Me.Visible) Then
            '閉じる時Hide
        Else
            ' The counter is shown so that edits made here are visible on it live.
            Me.カウンター.Show()
            ' Setting Text and Checked below fires handlers that raise 変化あり; with the flag off,
            ' 値変化反映 does not write half-filled controls back.
            Me.変化対応フラグ = False
            Me.元単位 = Me.単位
            Me.単位テキスト.Text = Me.単位
            Me.元頭 = Me.頭
            Me.頭テキスト.Text = Me.頭
            Me.元フォーマット = Me.フォーマット
            ' -1 is treated like 1; any other unlisted value leaves the radios as they were.
            Select Case Me.フォーマット
                Case -1, 1
                    Me.フォーマット１ラジオ.Checked = True
                Case 2
                    Me.フォーマット２ラジオ.Checked = True
                Case 3
                    Me.フォーマット３ラジオ.Checked = True
            End Select
            Me.元最大桁数 = Me.最大桁数
            Me.背景画テキスト.Text = Me.背景画
            Me.元背景画 = Me.背景画
            Me.背景フラグチェック.Checked = Me.背景フラグ
            Me.元背景フラグ = Me.背景フラグ
            Me.縁無しチェック.Checked = Me.縁無し
            Me.元縁無し = Me.縁無し
            Me.縁幅テキスト.Text = Me.縁幅.ToString()
            Me.元縁幅 = Me.縁幅
            Me.最大桁数テキスト.Text = Me.最大桁数
            Me.元縁色 = Me.縁色
            Me.元バックカラー = Me.バックカラー
            ' The transparent-background setting has no property, so its snapshot comes straight
            ' from the checkbox.
            Me.元背景透明 = Me.背景透明フラグ.Checked
            Me.元フォント = Me.フォント
            Me.元前カラー = Me.前カラー
            フォーマット表示例()
            プレビュー画面.Refresh()
            Me.背景画テキスト.Enabled = Me.背景フラグチェック.Checked
            Me.参照ボタン.Enabled = Me.背景フラグチェック.Checked
            Me.画像注意ラベル.Visible = Me.背景フラグチェック.Checked
            Me.画像注意ラベル２.Visible = Me.背景フラグチェック.Checked
            Me.画像の場合ラベル.Visible = Me.背景フラグチェック.Checked

            Me.元音楽使用リスト = Me.音楽使用リスト
            Me.元音楽使用頻度リスト = Me.音楽使用頻度リスト
            Me.元音楽ファイルリスト = Me.音楽ファイルリスト
            Me.元目標使用フラグ = Me.目標使用フラグ
            Me.元目標 = Me.目標
            Me.元目標音楽ファイル = Me.目標音楽ファイル
            Me.元不透明度 = Me.不透明度
            Me.不透明度テキスト.Text = Me.不透明度
            Me.不透明度バー.Value = Me.不透明度
            Me.目標使用フラグチェック.Checked = Me.目標使用フラグ
            Me.目標テキスト.Text = Me.目標
            Me.目標音楽テキスト.Text = Me.目標音楽ファイル
            Me.目標テキスト.Enabled = Me.目標使用フラグチェック.Checked
            Me.目標参照ボタン.Enabled = Me.目標使用フラグチェック.Checked
            ' The grid is rebuilt by index from the three lists, so the file and frequency lists
            ' must be at least as long as 音楽使用リスト.
            Me.dgv再生音楽リスト.Rows.Clear()
            If (Me.音楽使用リスト.Count > 0) Then
                For i As Integer = 0 To Me.音楽使用リスト.Count - 1 Step 1
                    Me.dgv再生音楽リスト.Rows.Add()
                    Me.dgv再生音楽リスト.Rows.Item(Me.dgv再生音楽リスト.Rows.Count - 1).Cells(編集列.使用).Value = Me.音楽使用リスト.Item(i)
                    Me.dgv再生音楽リスト.Rows.Item(Me.dgv再生音楽リスト.Rows.Count - 1).Cells(編集列.ファイルフル).Value = Me.音楽ファイルリスト.Item(i)
                    Me.dgv再生音楽リスト.Rows.Item(Me.dgv再生音楽リスト.Rows.Count - 1).Cells(編集列.ファイル).Value = System.IO.Path.GetFileName(Me.音楽ファイルリスト.Item(i))
                    Me.dgv再生音楽リスト.Rows.Item(Me.dgv再生音楽リスト.Rows.Count - 1).Cells(編集列.頻度).Value = Me.音楽使用頻度リスト.Item(i)
                Next
                ' Edit and delete are enabled only when rows exist; the frequency box is reset to
                ' "1" in both branches.
                Me.編集ボタン.Enabled = True
                Me.編集キャンセルボタン.Enabled = False
                Me.削除ボタン.Enabled = True
                Me.使用頻度テキスト.Text = "1"
            Else
                Me.編集ボタン.Enabled = False
                Me.編集キャンセルボタン.Enabled = False
                Me.削除ボタン.Enabled = False
                Me.使用頻度テキスト.Text = "1"
            End If
            Me.自動調整チェック.Checked = Me.大きさ自動設定
            Me.元大きさ自動設定 = Me.大きさ自動設定
            Me.幅テキスト.Text = Me.カウンター幅.ToString()
            Me.高さテキスト.Text = Me.カウンター高さ.ToString()
            Me.Xテキスト.Text = Me.カウンターX.ToString()
            Me.Yテキスト.Text = Me.カウンターY.ToString()
            Me.元カウンター幅 = Me.カウンター幅
            Me.元カウンター高さ = Me.カウンター高さ
            Me.元カウンターX = Me.カウンターX
            Me.元カウンターY = Me.カウンターY
        End If
        ' Runs on hide as well as show, leaving live updates enabled.
        Me.変化対応フラグ = True
    End Sub
    ''' <summary>
    ''' The setting values the caller reads and writes; while the form is open, 値変化反映 keeps them in
    ''' step with the controls.
    ''' </summary>
    Public Property 単位 As String
    Public Property 頭 As String
    Public Property フォーマット As Integer
    Public Property 最大桁数 As Integer
    Public Property 背景フラグ As Boolean
    Public Property 背景画 As String
    Public Property 縁色 As System.Drawing.Color
    Public Property バックカラー As System.Drawing.Color
    Public Property フォント As System.Drawing.Font
    Public Property 前カラー As System.Drawing.Color
    Public Property 音楽使用リスト As List(Of Boolean)
    Public Property 音楽ファイルリスト As List(Of String)
    Public Property 音楽使用頻度リスト As List(Of Integer)
    Public Property 目標使用フラグ As Boolean
    Public Property 目標 As Integer
    Public Property 目標音楽ファイル As String
    Public Property 不透明度 As Integer
    Public Property カウンター幅 As Integer
    Public Property カウンター高さ As Integer
    Public Property カウンターX As Integer
    Public Property カウンターY As Integer
    Public Property 縁無し As Boolean
    Public Property 縁幅 As Double
    Public Property 大きさ自動設定 As Boolean
    ''' <summary>
    ''' Assigning through this property sets the WithEvents field, which attaches the 変更 handler to
    ''' the new counter.
    ''' </summary>
    Public Property カウンター() As カウンター
        Get
            Return _カウンター
        End Get
        Set(ByVal vNewValue As カウンター)
            _カウンター = vNewValue
        End Set
    End Property
    ''' <summary>
    ''' Restores the snapshot taken when the form was shown and hides the counter; 設定反映 then gives
    ''' it the restored values.
    ''' </summary>
    Private Sub キャンセル_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles キャンセル.Click
        ' Restored first: its CheckedChanged copies the controls into the properties, which the lines
        ' below then restore.
        Me.背景透明フラグ.Checked = Me.元背景透明
        Me.単位 = Me.元単位
        Me.頭 = Me.元頭
        Me.フォーマット = Me.元フォーマット
        Me.最大桁数 = Me.元最大桁数
        Me.背景フラグ = Me.元背景フラグ
        Me.背景画 = Me.元背景画
        Me.縁色 = Me.元縁色
        Me.バックカラー = Me.元バックカラー
        Me.縁無し = Me.元縁無し
        Me.縁幅 = Me.元縁幅
        Me.フォント = Me.元フォント
        Me.前カラー = Me.元前カラー
        Me.音楽使用リスト = Me.元音楽使用リスト
        Me.音楽使用頻度リスト = Me.元音楽使用頻度リスト
        Me.音楽ファイルリスト = Me.元音楽ファイルリスト
        Me.目標使用フラグ = Me.元目標使用フラグ
        Me.目標 = Me.元目標
        Me.目標音楽ファイル = Me.元目標音楽ファイル
        Me.不透明度 = Me.元不透明度
        Me.大きさ自動設定 = Me.元大きさ自動設定
        Me.カウンター幅 = Me.元カウンター幅
        Me.カウンター高さ = Me.元カウンター高さ
        Me.カウンターX = Me.元カウンターX
        Me.カウンターY = Me.元カウンターY
        Me.カウンター.Visible = False
        RaiseEvent CloseForm()
        Me.Hide()
    End Sub
    ''' <summary>
    ''' No upper bound; the text change also reaches 色々変更あり through TextChanged, which raises 変化あり.
    ''' </summary>
    Private Sub プラスボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles プラスボタン.Click
        Me.最大桁数テキスト.Text = CInt(Me.最大桁数テキスト.Text) + 1
        フォーマット表示例()
    End Sub

    ''' <summary>
    ''' The digit count never drops below 1, so the sample builders always get a repeat count of
    ''' zero or more: 1 gives "「1」".
    ''' </summary>
    Private Sub マイナスボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles マイナスボタン.Click
        If CInt(Me.最大桁数テキスト.Text) > 1 Then
            Me.最大桁数テキスト.Text = CInt(Me.最大桁数テキスト.Text) - 1
            フォーマット表示例()
        End If
    End Sub
    ''' <summary>
    ''' The dialog opens at the snapshot path 元背景画, not the current text; the counter is hidden
    ''' while the dialog is open.
    ''' </summary>
    Private Sub 参照ボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 参照ボタン.Click
        Me.カウンター.Visible = False
        Me.画像ファイル参照.FileName = Me.元背景画
        If (Me.画像ファイル参照.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Me.背景画テキスト.Text = Me.画像ファイル参照.FileName
            Me.Refresh()
        End If
        Me.カウンター.Show()
    End Sub
    ''' <summary>
    ''' This event is also handled by 色々変更あり, so each toggle raises 変化あり twice.
    ''' </summary>
    Private Sub 背景フラグチェック_CheckedChanged(sender As Object, e As System.EventArgs) Handles 背景フラグチェック.CheckedChanged
        Me.背景画テキスト.Enabled = Me.背景フラグチェック.Checked
        Me.参照ボタン.Enabled = Me.背景フラグチェック.Checked
        Me.画像の場合ラベル.Visible = Me.背景フラグチェック.Checked
        Me.画像注意ラベル.Visible = Me.背景フラグチェック.Checked
        Me.画像注意ラベル２.Visible = Me.背景フラグチェック.Checked
        RaiseEvent 変化あり()
    End Sub
    ''' <summary>
    ''' Builds the sample label from the digit text: with 4 digits, format 1 gives "「0001」", format
    ''' 2 gives "「   1」" (three spaces), and format 3 always gives "「1」".
    ''' </summary>
    Private Sub フォーマット表示例()
        If (Me.最大桁数テキスト.Text = "") Then
            Me.最大桁数テキスト.Text = Me.最大桁数
        End If
        Select Case True
            Case フォーマット１ラジオ.Checked
                Me.フォーマットラベル.Text = "「" & New String("0"c, CInt(Me.最大桁数テキスト.Text) - 1) & "1」"
            Case フォーマット２ラジオ.Checked
                Me.フォーマットラベル.Text = "「" & New String(" "c, CInt(Me.最大桁数テキスト.Text) - 1) & "1」"
            Case フォーマット３ラジオ.Checked
                Me.フォーマットラベル.Text = "「1」"
        End Select
    End Sub

    ''' <summary>
    ''' The dialog's custom colours are kept as an XML Integer array in CustomColor.dat, a relative
    ''' path shared with 背景色設定ボタン_Click; the file is loaded if present and rewritten only when OK is
    ''' chosen.
    ''' </summary>
    Private Sub 縁色設定_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 縁色設定ボタン.Click
        Me.カウンター.Visible = False
        Dim colorDlg As New ColorDialog()
        Dim strFilePath As String = "CustomColor.dat"
        Dim xmlSerializer As New System.Xml.Serialization.XmlSerializer(GetType(Integer()))
        Dim fs As System.IO.FileStream
        If (System.IO.File.Exists(strFilePath) = True) Then
            fs = New System.IO.FileStream(strFilePath, System.IO.FileMode.Open)
            colorDlg.CustomColors = DirectCast(xmlSerializer.Deserialize(fs), Integer())
            fs.Close()
        End If
        ' 縁色 has no control of its own; the property is changed directly and reaches the counter
        ' through 変化あり.
        colorDlg.Color = 縁色
        colorDlg.AllowFullOpen = True
        colorDlg.SolidColorOnly = False
        If colorDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            縁色 = colorDlg.Color
            xmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(Integer()))
            fs = New System.IO.FileStream(strFilePath, System.IO.FileMode.Create)
            xmlSerializer.Serialize(fs, colorDlg.CustomColors)
            fs.Close()
        End If
        colorDlg.Dispose()
        colorDlg = Nothing
        Me.カウンター.Visible = True
        プレビュー画面.Refresh()
        RaiseEvent 変化あり()
    End Sub

    ''' <summary>
    ''' Font sizes are limited to 10–40 points; フォント and 前カラー change only on OK, but 変化あり is raised
    ''' either way.
    ''' </summary>
    Private Sub フォント設定_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles フォント設定ボタン.Click
        Me.カウンター.Visible = False
        Dim fontDlg As New FontDialog()

        fontDlg.Font = フォント
        fontDlg.Color = 前カラー
        fontDlg.MaxSize = 40
        fontDlg.MinSize = 10
        fontDlg.FontMustExist = True
        fontDlg.AllowVerticalFonts = False
        fontDlg.ShowColor = True
        fontDlg.ShowEffects = True
        fontDlg.FixedPitchOnly = False
        fontDlg.AllowVectorFonts = True
        If (fontDlg.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            フォント = fontDlg.Font
            前カラー = fontDlg.Color
        End If
        fontDlg.Dispose()

        fontDlg = Nothing
        プレビュー画面.Refresh()
        Me.カウンター.Visible = True
        RaiseEvent 変化あり()
    End Sub

    ''' <summary>
    ''' Only fills the path box; 追加ボタン_Click adds it to the grid.
    ''' </summary>
    Private Sub 音声参照ボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 音声参照ボタン.Click
        ファンファーレ指定.FileName = 音楽ファイルテキスト.Text
        If (ファンファーレ指定.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            音楽ファイルテキスト.Text = ファンファーレ指定.FileName
        End If
    End Sub

    ''' <summary>
    ''' Appends an enabled row only when the file exists; its frequency comes from 使用頻度テキスト, which
    ''' the Validated handler keeps non-empty.
    ''' </summary>
    Private Sub 追加ボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 追加ボタン.Click
        If System.IO.File.Exists(音楽ファイルテキスト.Text) = True Then
            Me.dgv再生音楽リスト.Rows.Add()
            Me.dgv再生音楽リスト.Rows.Item(Me.dgv再生音楽リスト.Rows.Count - 1).Cells(編集列.使用).Value = True
            Me.dgv再生音楽リスト.Rows.Item(Me.dgv再生音楽リスト.Rows.Count - 1).Cells(編集列.ファイルフル).Value = 音楽ファイルテキスト.Text
            Me.dgv再生音楽リスト.Rows.Item(Me.dgv再生音楽リスト.Rows.Count - 1).Cells(編集列.ファイル).Value = System.IO.Path.GetFileName(音楽ファイルテキスト.Text)
            Me.dgv再生音楽リスト.Rows.Item(Me.dgv再生音楽リスト.Rows.Count - 1).Cells(編集列.頻度).Value = CInt(Me.使用頻度テキスト.Text)
            Me.削除ボタン.Enabled = True
            Me.編集ボタン.Enabled = True
            Me.編集キャンセルボタン.Enabled = True
        Else
            MessageBox.Show("音楽ファイルを指定してください", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Removes every selected row and disables the list buttons once the grid is empty.
    ''' </summary>
    Private Sub 削除ボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 削除ボタン.Click
        If Not (Me.dgv再生音楽リスト.SelectedRows.Count > 0) Then Exit Sub
        For Each row As DataGridViewRow In Me.dgv再生音楽リスト.SelectedRows
            Me.dgv再生音楽リスト.Rows.Remove(row)
        Next
        If (Me.dgv再生音楽リスト.Rows.Count = 0) Then
            Me.削除ボタン.Enabled = False
            Me.編集ボタン.Enabled = False
            Me.編集キャンセルボタン.Enabled = False
        End If
    End Sub

    Private Sub 編集ボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 編集ボタン.Click

    End Sub

    Private Sub 編集キャンセルボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 編集キャンセルボタン.Click

    End Sub

    ''' <summary>
    ''' The dialog starts at the playlist path box's file, and the choice goes to the target music
    ''' box.
    ''' </summary>
    Private Sub 目標参照ボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 目標参照ボタン.Click
        ファンファーレ指定.FileName = 音楽ファイルテキスト.Text
        If (ファンファーレ指定.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            目標音楽テキスト.Text = ファンファーレ指定.FileName
        End If
    End Sub

    ''' <summary>
    ''' Empty text becomes "1" before the range check, so CDbl is never given an empty string here.
    ''' </summary>
    Private Sub 使用頻度テキスト_Validated(sender As System.Object, e As System.EventArgs) Handles 使用頻度テキスト.Validated
        If (Me.使用頻度テキスト.Text = "") Then
            Me.使用頻度テキスト.Text = "1"
        End If
        ' Zero is accepted; only empty, negative or past Integer's range text is replaced with 1.
        If (CDbl(Me.使用頻度テキスト.Text) < 0 OrElse CDbl(Me.使用頻度テキスト.Text) > Integer.MaxValue) Then
            Me.使用頻度テキスト.Text = "1"
        End If
    End Sub
    ''' <summary>
    ''' Empty text becomes "0" before the range check, mirroring the frequency handler.
    ''' </summary>
    Private Sub 目標テキスト_Validated(sender As System.Object, e As System.EventArgs) Handles 目標テキスト.Validated
        If (Me.目標テキスト.Text = "") Then
            Me.目標テキスト.Text = "0"
        End If
        ' The goal is never negative nor past Integer's range, so 決定 can always convert it.
        If (CDbl(Me.目標テキスト.Text) < 0 OrElse CDbl(Me.目標テキスト.Text) > Integer.MaxValue) Then
            Me.目標テキスト.Text = "0"
        End If
    End Sub
    Private Sub 目標使用フラグチェック_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles 目標使用フラグチェック.CheckedChanged
        Me.目標テキスト.Enabled = Me.目標使用フラグチェック.Checked
        Me.目標参照ボタン.Enabled = Me.目標使用フラグチェック.Checked
    End Sub

    ''' <summary>
    ''' Enter moves focus like Tab; the forward argument is False when Shift is held, so Shift+Enter
    ''' moves backwards.
    ''' </summary>
    Private Sub 各種設定_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyClass.KeyDown
        If e.KeyCode = Keys.Enter Then
            'Shiftを押している時は逆順
            '自動的に押されたことにする
            Me.SelectNextControl(Me.ActiveControl, _
                ((e.KeyData And Keys.Shift) <> Keys.Shift), True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Only digits, Tab and Backspace get through when typed, so a minus sign or decimal point
    ''' cannot be keyed into these boxes.
    ''' </summary>
    Private Sub 目標テキスト_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 目標テキスト.KeyPress, _
        高さテキスト.KeyPress, Yテキスト.KeyPress, 使用頻度テキスト.KeyPress, _
        Xテキスト.KeyPress, 幅テキスト.KeyPress, 不透明度テキスト.KeyPress
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso _
            (e.KeyChar <> ControlChars.Tab AndAlso e.KeyChar <> ControlChars.Back) Then

            '入力が数字でなかったため、イベントをキャンセル
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Setting the text also runs 不透明度テキスト_TextChanged, so each scroll raises 不透明度変化 twice with the
    ''' same value.
    ''' </summary>
    Private Sub 不透明度バー_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 不透明度バー.Scroll
        Me.不透明度テキスト.Text = Me.不透明度バー.Value
        Me.不透明度 = Me.不透明度バー.Value
        RaiseEvent 不透明度変化()
    End Sub

    ''' <summary>
    ''' Clamps to 0–100: typing "150" sets the text to "100", which re-enters this handler, and then
    ''' the bar and property become 100.
    ''' </summary>
    Private Sub 不透明度テキスト_TextChanged(sender As System.Object, e As System.EventArgs) Handles 不透明度テキスト.TextChanged
        If IsNumeric(Me.不透明度テキスト.Text) Then
            Select Case CInt(Me.不透明度テキスト.Text)
                Case Is < 0
                    Me.不透明度テキスト.Text = "0"
                Case Is > 100
                    Me.不透明度テキスト.Text = "100"
            End Select
            Me.不透明度バー.Value = CInt(Me.不透明度テキスト.Text)
            Me.不透明度 = Me.不透明度バー.Value
            RaiseEvent 不透明度変化()
        End If
    End Sub

    ''' <summary>
    ''' Double-click restores full opacity; the text change raises 不透明度変化, so the counter also
    ''' returns to 100.
    ''' </summary>
    Private Sub 各種設定_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyClass.DoubleClick
        Me.不透明度テキスト.Text = 100
        Me.不透明度バー.Value = 100
        Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' One handler for many controls, dispatched on the late-bound sender name; a radio switch
    ''' fires CheckedChanged on both the old and the new radio, so it runs twice.
    ''' </summary>
    Private Sub 色々変更あり(sender As System.Object, e As System.EventArgs) _
        Handles 最大桁数テキスト.TextChanged, _
            フォーマット２ラジオ.CheckedChanged, フォーマット３ラジオ.CheckedChanged, _
            背景画テキスト.TextChanged, 背景フラグチェック.CheckedChanged, _
            頭テキスト.TextChanged, 単位テキスト.TextChanged, _
            フォーマット１ラジオ.CheckedChanged, 背景透明フラグ.CheckedChanged, 縁無しチェック.CheckedChanged

        Select Case sender.name
            ' The transparency box sets 背景フラグ from the background checkbox and repaints the
            ' preview.
            Case "背景透明フラグ"
                Me.背景フラグ = 背景フラグチェック.Checked
                プレビュー画面.Refresh()
            Case "縁無しチェック"
                Me.縁無し = 縁無しチェック.Checked
                プレビュー画面.Refresh()
            Case "フォーマット１ラジオ", "フォーマット２ラジオ", "フォーマット３ラジオ"
                フォーマット表示例()
        End Select
        RaiseEvent 変化あり()
    End Sub
    ''' <summary>
    ''' Copies every text control into the properties, then raises 値変化 so the counter gets them.
    ''' </summary>
    Private Sub 値変化反映() Handles Me.変化あり
        If (Me.変化対応フラグ) Then
            Me.単位 = Me.単位テキスト.Text
            Me.頭 = Me.頭テキスト.Text
            Select Case True
                Case フォーマット１ラジオ.Checked
                    Me.フォーマット = 1
                Case フォーマット２ラジオ.Checked
                    Me.フォーマット = 2
                Case フォーマット３ラジオ.Checked
                    Me.フォーマット = 3
            End Select
            Me.最大桁数 = CInt(Me.最大桁数テキスト.Text)
            ' Clearing the text for a missing file fires 背景画テキスト.TextChanged, which re-enters this
            ' handler through 色々変更あり with the empty path.
            If ((Me.背景フラグチェック.Checked) AndAlso (Me.背景画テキスト.Text <> "") AndAlso Not (System.IO.File.Exists(Me.背景画テキスト.Text))) Then
                Me.背景画テキスト.Text = ""
            End If
            Me.背景フラグ = 背景フラグチェック.Checked
            Me.背景画 = Me.背景画テキスト.Text
            ' The width text is converted to Double implicitly.
            Me.縁幅 = Me.縁幅テキスト.Text
            If IsNumeric(Me.幅テキスト.Text) Then
                カウンター幅 = CInt(Me.幅テキスト.Text)
            End If
            If IsNumeric(Me.高さテキスト.Text) Then
                カウンター高さ = CInt(Me.高さテキスト.Text)
            End If
            If IsNumeric(Me.Xテキスト.Text) Then
                カウンターX = CInt(Me.Xテキスト.Text)
            End If
            If IsNumeric(Me.Yテキスト.Text) Then
                カウンターY = CInt(Me.Yテキスト.Text)
            End If
            RaiseEvent 値変化()
        End If
    End Sub
    ''' <summary>
    ''' The sample is 頭テキスト, then the formatted digits, then the 単位 property, which 値変化反映 keeps in
    ''' step with 単位テキスト.
    ''' </summary>
    Private Sub プレビュー画面_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles プレビュー画面.Paint
        Dim textBuf As String = ""
        Select Case True
            Case フォーマット１ラジオ.Checked
                textBuf = New String("0"c, CInt(Me.最大桁数テキスト.Text) - 1) & "1"
            Case フォーマット２ラジオ.Checked
                textBuf = New String(" "c, CInt(Me.最大桁数テキスト.Text) - 1) & "1"
            Case フォーマット３ラジオ.Checked
                textBuf = "1"
        End Select
        textBuf = Me.頭テキスト.Text & textBuf & Me.単位
        ' Smoothing and compositing are saved here and restored after drawing, because the
        ' Graphics object belongs to the paint event.
        Dim oldSmoothMode As System.Drawing.Drawing2D.SmoothingMode = e.Graphics.SmoothingMode
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        Dim oldComp As System.Drawing.Drawing2D.CompositingQuality = e.Graphics.CompositingQuality
        e.Graphics.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

        ' The text becomes a path at (3,3) at the font's point size; the outline is drawn first,
        ' and the fill with 前カラー is painted over it.
        Dim gr As New System.Drawing.Drawing2D.GraphicsPath
        gr.AddString(textBuf, _
            Me.フォント.FontFamily, Me.フォント.Style, _
            Me.フォント.SizeInPoints, _
            New System.Drawing.Point(3, 3), _
            System.Drawing.StringFormat.GenericDefault)
        Dim pen As New System.Drawing.Pen(Me.縁色, CSng(Me.縁幅))
        If Not (Me.縁無し) Then
            e.Graphics.DrawPath(pen, gr)
        End If
        Dim brush As System.Drawing.Brush = New System.Drawing.SolidBrush(Me.前カラー)
        ' Measured with a width limit of 428; every repaint overwrites カウンター幅 and カウンター高さ with
        ' this measured size.
        Dim sf As System.Drawing.SizeF = e.Graphics.MeasureString(textBuf, _
            Me.フォント, 428)
        Me.カウンター幅 = sf.Width
        Me.カウンター高さ = sf.Height
        e.Graphics.FillPath(brush, gr)
        pen.Dispose()
        brush.Dispose()
        gr.Dispose()
        e.Graphics.SmoothingMode = oldSmoothMode
        e.Graphics.CompositingQuality = oldComp

        ' The background is taken from the form when transparency is on, otherwise from バックカラー.
        If (背景透明フラグ.Checked = True) Then
            プレビュー画面.BackColor = Me.BackColor
        Else
            プレビュー画面.BackColor = Me.バックカラー
        End If
    End Sub

    ''' <summary>
    ''' Same custom-colour file flow as the border colour, but wrapped in Try: any error is shown in
    ''' full and the dialog is disposed in Finally.
    ''' </summary>
    Private Sub 背景色設定ボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 背景色設定ボタン.Click
        Me.カウンター.Visible = False
        Dim colorDlg As New ColorDialog()
        Dim strFilePath As String = "CustomColor.dat"
        Dim xmlSerializer As New System.Xml.Serialization.XmlSerializer(GetType(Integer()))
        Try
            Dim fs As System.IO.FileStream
            If (System.IO.File.Exists(strFilePath) = True) Then
                fs = New System.IO.FileStream(strFilePath, System.IO.FileMode.Open)
                colorDlg.CustomColors = DirectCast(xmlSerializer.Deserialize(fs), Integer())
                fs.Close()
            End If
            colorDlg.Color = Me.バックカラー
            colorDlg.AllowFullOpen = True
            colorDlg.SolidColorOnly = False
            If colorDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                バックカラー = colorDlg.Color
                xmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(Integer()))
                fs = New System.IO.FileStream(strFilePath, System.IO.FileMode.Create)
                xmlSerializer.Serialize(fs, colorDlg.CustomColors)
                fs.Close()
            End If
            プレビュー画面.Refresh()
            Me.Refresh()
            Me.カウンター.Visible = True
            RaiseEvent 変化あり()
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            colorDlg.Dispose()
            colorDlg = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Pushes the opacity and has the counter apply it.
    ''' </summary>
    Private Sub 各種設定_不透明度変化() Handles Me.不透明度変化
        Me.カウンター.不透明度 = Me.不透明度
        Me.カウンター.不透明度設定()
    End Sub
    ''' <summary>
    ''' Copies every display setting onto the counter, taking transparency from the checkbox, then
    ''' repaints it.
    ''' </summary>
    Private Sub 各種設定_値変化() Handles Me.値変化
        Me.カウンター.単位 = Me.単位
        Me.カウンター.頭 = Me.頭
        Me.カウンター.フォーマット = Me.フォーマット
        Me.カウンター.最大桁数 = Me.最大桁数
        Me.カウンター.背景画 = Me.背景画
        Me.カウンター.背景フラグ = Me.背景フラグ
        Me.カウンター.縁色 = Me.縁色
        Me.カウンター.バックカラー = Me.バックカラー
        Me.カウンター.カウントフォント = Me.フォント
        Me.カウンター.カラー = Me.前カラー
        Me.カウンター.背景透明 = Me.背景透明フラグ.Checked
        Me.カウンター.バックカラー = Me.バックカラー
        Me.カウンター.縁無し = Me.縁無し
        Me.カウンター.縁幅 = Me.縁幅
        Me.カウンター.カウンター幅 = Me.カウンター幅
        Me.カウンター.カウンター高さ = Me.カウンター高さ
        Me.カウンター.大きさ自動設定 = Me.大きさ自動設定
        Me.カウンター.カウンターX = Me.カウンターX
        Me.カウンター.カウンターY = Me.カウンターY
        Me.カウンター.Refresh()
    End Sub

    ''' <summary>
    ''' Steps by 0.5 up to 7.0: 6.5 becomes 7, and 7 or more becomes "7.0"; this box is not in
    ''' 色々変更あり's list, so the button raises 変化あり itself.
    ''' </summary>
    Private Sub 縁幅プラスボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 縁幅プラスボタン.Click
        If CDbl(縁幅テキスト.Text) >= 7 Then
            Me.縁幅テキスト.Text = "7.0"
        Else
            Me.縁幅テキスト.Text = (CDbl(Me.縁幅テキスト.Text) + 0.5)
        End If
        プレビュー画面.Refresh()
        RaiseEvent 変化あり()
    End Sub

    ''' <summary>
    ''' Steps down by 0.5 with a floor of 0.5: 1 becomes 0.5, and 0.5 or less stays "0.5".
    ''' </summary>
    Private Sub 縁幅マイナスボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 縁幅マイナスボタン.Click
        If CDbl(縁幅テキスト.Text) <= 0.5 Then
            Me.縁幅テキスト.Text = "0.5"
        Else
            Me.縁幅テキスト.Text = (CDbl(Me.縁幅テキスト.Text) - 0.5)
        End If
        プレビュー画面.Refresh()
        RaiseEvent 変化あり()
    End Sub

    ''' <summary>
    ''' Unbounded ±1 steps; 幅テキスト_TextChanged also raises 変化あり, so each click raises it twice.
    ''' </summary>
    Private Sub 幅プラスボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 幅プラスボタン.Click
        Me.幅テキスト.Text = (CInt(Me.幅テキスト.Text) + 1).ToString()
        RaiseEvent 変化あり()
    End Sub

    Private Sub 幅マイナスボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 幅マイナスボタン.Click
        Me.幅テキスト.Text = (CInt(Me.幅テキスト.Text) - 1).ToString()
        RaiseEvent 変化あり()
    End Sub

    Private Sub 高さプラスボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 高さプラスボタン.Click
        Me.高さテキスト.Text = CInt(Me.高さテキスト.Text) + 1
        RaiseEvent 変化あり()
    End Sub

    Private Sub 高さマイナスボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 高さマイナスボタン.Click
        Me.高さテキスト.Text = CInt(Me.高さテキスト.Text) - 1
        RaiseEvent 変化あり()
    End Sub

    ''' <summary>
    ''' Non-numeric text is replaced with "1" instead of being stepped; the Y buttons follow the
    ''' same rule.
    ''' </summary>
    Private Sub Xプラスボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Xプラスボタン.Click
        If IsNumeric(Me.Xテキスト.Text) Then
            Me.Xテキスト.Text = CInt(Me.Xテキスト.Text) + 1
        Else
            Me.Xテキスト.Text = "1"
        End If
        RaiseEvent 変化あり()
    End Sub

    Private Sub Xマイナスボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Xマイナスボタン.Click
        If IsNumeric(Me.Xテキスト.Text) Then
            Me.Xテキスト.Text = CInt(Me.Xテキスト.Text) - 1
        Else
            Me.Xテキスト.Text = "1"
        End If
        RaiseEvent 変化あり()
    End Sub

    Private Sub Yプラスボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Yプラスボタン.Click
        If IsNumeric(Me.Yテキスト.Text) Then
            Me.Yテキスト.Text = CInt(Me.Yテキスト.Text) + 1
        Else
            Me.Yテキスト.Text = "1"
        End If
        RaiseEvent 変化あり()
    End Sub

    Private Sub Yマイナスボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Yマイナスボタン.Click
        If IsNumeric(Me.Yテキスト.Text) Then
            Me.Yテキスト.Text = CInt(Me.Yテキスト.Text) - 1
        Else
            Me.Yテキスト.Text = "1"
        End If
        RaiseEvent 変化あり()
    End Sub

    ''' <summary>
    ''' Stores the auto-size flag immediately, then raises 変化あり.
    ''' </summary>
    Private Sub 自動調整チェック_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 自動調整チェック.CheckedChanged
        Me.大きさ自動設定 = Me.自動調整チェック.Checked
        RaiseEvent 変化あり()
    End Sub
    ''' <summary>
    ''' Copies the counter's actual size into the boxes and properties; the text changes then raise
    ''' 変化あり through 幅テキスト_TextChanged.
    ''' </summary>
    Private Sub _カウンター_変更() Handles _カウンター.変更
        幅テキスト.Text = Me.カウンター.Width
        高さテキスト.Text = Me.カウンター.Height
        Me.カウンター幅 = Me.カウンター.Width
        Me.カウンター高さ = Me.カウンター.Height
    End Sub

    ''' <summary>
    ''' Only numeric text raises 変化あり, so a half-typed or empty box does not reach 値変化反映.
    ''' </summary>
    Private Sub 幅テキスト_TextChanged(sender As System.Object, e As System.EventArgs) _
        Handles 幅テキスト.TextChanged, 高さテキスト.TextChanged, Xテキスト.TextChanged, Yテキスト.TextChanged
        If IsNumeric(sender.text) Then
            RaiseEvent 変化あり()
        End If
    End Sub

    ''' <summary>
    ''' Clears the image and turns the background off before raising 変化あり.
    ''' </summary>
    Private Sub 画像リセット_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 画像リセット.Click
        背景画テキスト.Text = ""
        背景フラグチェック.Checked = False
        RaiseEvent 変化あり()
    End Sub

    ''' <summary>
    ''' Clears the target sound; no 変化あり is raised, because target settings are not pushed to the
    ''' counter.
    ''' </summary>
    Private Sub サウンドリセットボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles サウンドリセットボタン.Click
        目標音楽テキスト.Text = ""
        目標使用フラグチェック.Checked = False
    End Sub

    ''' <summary>
    ''' Resets the position to (3,3); the TextChanged handlers raise 変化あり for each box.
    ''' </summary>
    Private Sub 表示位置リセットボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 表示位置リセットボタン.Click
        Xテキスト.Text = "3"
        Yテキスト.Text = "3"
    End Sub

    ''' <summary>
    ''' Non-numeric text keeps focus in its box until it is corrected.
    ''' </summary>
    Private Sub 幅テキスト_Validated(sender As System.Object, e As System.EventArgs) _
        Handles 幅テキスト.Validated, 高さテキスト.Validated, Xテキスト.Validated, Yテキスト.Validated, 不透明度テキスト.Validated
        If Not IsNumeric(sender.text) Then
            DirectCast(sender, System.Windows.Forms.TextBox).Focus()
        End If
    End Sub
End Class
