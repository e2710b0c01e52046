' Runs a tally counter with several named counter types, each stored as its own section of
' ini\COUNTER.ini under the program folder, and plays sound clips through the Windows Media Player
' control. 表示 toggles between two states: opening reads the selected section into a fresh カウンター
' window, and closing writes it back. 設定 loads the same values, hands them to the 各種設定 form and
' hides this form; that form's CloseForm event runs 設定反映, which copies the values back and saves
' them. The three music lists (flag, path, weight) are parallel and are turned by 再生ファイル設定 into
' running totals, which プラス uses for a weighted random pick. The target clip replaces that pick
' when the count reaches 目標.
Imports System.IO

Public Class メイン
    Public Declare Function GetPrivateProfileInt Lib "kernel32" Alias "GetPrivateProfileIntA" (<MarshalAs(UnmanagedType.LPStr)> ByVal lpApplicationName As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpKeyName As String, ByVal nDefault As Integer, <MarshalAs(UnmanagedType.LPStr)> ByVal lpFileName As String) As Integer

    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (<MarshalAs(UnmanagedType.LPStr)> ByVal lpApplicationName As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpKeyName As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, <MarshalAs(UnmanagedType.LPStr)> ByVal lpFileName As String) As Integer

    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (<MarshalAs(UnmanagedType.LPStr)> ByVal lpApplicationName As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpKeyName As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpString As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Replaced whenever a section is opened or edited (179, 384, 554), so it always refers to the
    ''' counter window most recently built or handed back by 各種設定.
    ''' </summary>
    Private WithEvents m_カウンター As New カウンター
    ''' <summary>
    ''' A single settings form is reused for every edit, and its CloseForm event is handled by 設定反映.
    ''' </summary>
    Private WithEvents m_各種設定 As New 各種設定
    Dim m_カウント設定画面 As カウント設定画面
    Dim iniFileName As String
    Const DEF_VAL As Long = 1
    Const 基本幅 As Integer = 229
    Const 表示位置微調整 As Integer = 3
    ''' <summary>
    ''' Assigning Nothing to a Boolean yields False, so the target clip is off until a section's
    ''' mokuhyouflg is read.
    ''' </summary>
    Dim 目標使用フラグ As Boolean = Nothing
    Dim 目標 As Integer
    Dim 目標音楽ファイル As String
    ''' <summary>
    ''' Sum of the weights of all enabled clips and the upper bound of the draw in プラス; 再生ファイル設定
    ''' sets it.
    ''' </summary>
    Dim 最大値 As Integer
    ''' <summary>
    ''' Tracks which state 表示 is in: False means setup mode with the counter hidden, True means the
    ''' counter is shown and counting.
    ''' </summary>
    Dim カウンタ表示 As Boolean
    ''' <summary>
    ''' These three lists are indexed together, so entry i of each describes one clip: enabled flag,
    ''' file path and weight. Each is saved as one comma-joined key in the section.
    ''' </summary>
    Public Property 音楽使用リスト As List(Of Boolean)
    Public Property 音楽ファイルリスト As List(Of String)
    Public Property 音楽使用頻度リスト As List(Of Integer)
    ''' <summary>
    ''' Hold only the enabled clips, paired with ascending running totals of their weights. 再生ファイル設定
    ''' rebuilds both.
    ''' </summary>
    Dim 音楽ファイル名 As List(Of String)
    Dim 音楽ファイル使用頻度 As List(Of Integer)
    Dim aliasName As String = "MediaFile"


    ''' <summary>
    ''' Adds one to the count and redraws it, then picks a clip by weighted draw and loads it into
    ''' the player, unless this click reaches the goal.
    ''' </summary>
    Private Sub プラス_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles プラス.Click
        m_カウンター.cnt += 1
        m_カウンター.背景画表示領域.Refresh()
        Dim rnd As New Random
        Dim 乱数 As Integer
        ' Next's upper bound is exclusive, so 乱数 runs from 1 to 最大値 inclusive. With no enabled
        ' clip, 最大値 is 0 and 乱数 stays 0.
        If 最大値 > 0 Then
            乱数 = rnd.Next(1, 最大値 + 1)
        Else
            乱数 = 0
        End If
        ' Stays empty when there are no enabled clips, which skips the ordinary playback below.
        Dim 再生曲 As String = ""
        ' These lists exist only after 再生ファイル設定 has run, and プラス is enabled only after 表示 has
        ' called it. If every enabled weight is 0, 乱数 is 0 and the first clip matches, because 0
        ' <= 0.
        If 音楽ファイル名.Count > 0 Then
            再生曲 = ""
            ' Clip i is chosen when total(i-1) < 乱数 <= total(i), the first clip for 1 to total(0).
            ' With totals 2, 5 and 10, a draw of 1 to 2 picks the first clip and 3 to 5 the second.
            ' A draw past every earlier total (6 to 10) falls through to the last clip below.
            For i As Integer = 0 To 音楽ファイル名.Count - 2
                ' The totals only rise, so the first total that is not below the draw belongs to
                ' the clip whose band holds it. A clip with weight 0 shares its total with the
                ' clip before it and is never chosen here.
                If 乱数 <= 音楽ファイル使用頻度(i) Then
                    再生曲 = 音楽ファイル名(i)
                    Exit For
                End If
            Next
            If 再生曲 = "" Then
                再生曲 = 音楽ファイル名(音楽ファイル名.Count - 1)
            End If
        End If
        ' With the goal on, no ordinary clip is loaded when the new count equals 目標. On that click
        ' only the target clip below sets the URL.
        If 再生曲 <> "" AndAlso Not (目標使用フラグ AndAlso 目標 = m_カウンター.cnt) Then
            ' Load sets autoStart to True, so assigning the URL starts playback at once.
            AxWindowsMediaPlayer1.URL = 再生曲
        End If
        ' Checked after the ordinary clip, and autoStart is set again so that assigning the target
        ' URL plays it immediately.
        If 目標使用フラグ AndAlso 目標 = m_カウンター.cnt Then
            AxWindowsMediaPlayer1.settings.autoStart = True
            AxWindowsMediaPlayer1.URL = 目標音楽ファイル
        End If
    End Sub

    ''' <summary>
    ''' No lower bound is applied, so repeated clicks take the count below zero.
    ''' </summary>
    Private Sub マイナス_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles マイナス.Click
        m_カウンター.cnt -= 1
        m_カウンター.背景画表示領域.Refresh()
    End Sub

    ''' <summary>
    ''' Saves the open counter's section when this form goes away while the counter is still
    ''' showing, writing the same keys as closing through 表示.
    ''' </summary>
    Private Sub メイン_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Dim str As String = ""
        ' Joins the type names with commas and adds the last name without a trailing comma. Load
        ' always adds at least one name, because Split returns at least one element, so
        ' Items(Count - 1) exists.
        For intCnt As Integer = 0 To カウンタ種類.Items.Count - 2
            str = str & カウンタ種類.Items(intCnt) & ","
        Next
        str = str & カウンタ種類.Items(カウンタ種類.Items.Count - 1)
        If m_カウンター.Visible Then    ''2015/05/18 iniファイル設定するときにカウンター表示するのが原因のため、設定表示時に設定するのを停止 → 閉じるのみ設定する (表示時にも設定すると表示位置が保存したい位置と違うのが表示される)
            WritePrivateProfileString("メイン", "カウンタ種類", str, iniFileName)
            ' Every per-counter key goes under the section named by the selected type, which is
            ' the same section 表示 and 設定 read from.
            WritePrivateProfileString(カウンタ種類.SelectedItem, "count", m_カウンター.cnt.ToString, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "left", m_カウンター.Left.ToString, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "top", m_カウンター.Top.ToString, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "width", m_カウンター.Width.ToString, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "fontname", m_カウンター.カウントフォント.Name, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "fontsize", m_カウンター.カウントフォント.Size.ToString, iniFileName)
            ' The style is stored as text and read back with GetPrivateProfileInt, so it has to
            ' round-trip as an integer.
            WritePrivateProfileString(カウンタ種類.SelectedItem, "fontstyle", m_カウンター.カウントフォント.Style, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "fontcolor", m_カウンター.カラー.ToArgb.ToString, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "fuchicolor", m_カウンター.縁色.ToArgb.ToString, iniFileName)
            ' Booleans are written as their text form and parsed back with CType(..., Boolean)
            ' when the section is loaded.
            WritePrivateProfileString(カウンタ種類.SelectedItem, "fuchinashi", m_カウンター.縁無し, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "fuchihaba", m_カウンター.縁幅, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "color", m_カウンター.バックカラー.ToArgb.ToString, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "haikeitoumeiflg", m_カウンター.背景透明, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "tani", m_カウンター.単位, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "atama", m_カウンター.頭, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "mokuhyouflg", 目標使用フラグ.ToString, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "mokuhyou", 目標.ToString, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "musicFile", 目標音楽ファイル, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "format", m_カウンター.フォーマット, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "formatketa", m_カウンター.最大桁数, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "haikeiflg", m_カウンター.背景フラグ, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "haikeiga", m_カウンター.背景画, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "futoumeido", m_カウンター.不透明度.ToString, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "jidou", m_カウンター.大きさ自動設定, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "haba", m_カウンター.カウンター幅, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "takasa", m_カウンター.カウンター高さ, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "x", m_カウンター.カウンターX, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "y", m_カウンター.カウンターY, iniFileName)

            ' An empty list writes an empty value. On load, the empty-string check turns that back
            ' into an empty list instead of a list holding one blank entry.
            str = ""
            If 音楽使用リスト.Count > 0 Then
                For intCnt As Integer = 0 To 音楽使用リスト.Count - 2
                    str = str & 音楽使用リスト(intCnt).ToString & ","
                Next
                str = str & 音楽使用リスト(音楽使用リスト.Count - 1).ToString
            End If
            WritePrivateProfileString(カウンタ種類.SelectedItem, "音楽使用リスト", str, iniFileName)

            str = ""
            If 音楽ファイルリスト.Count > 0 Then
                For intCnt As Integer = 0 To 音楽ファイルリスト.Count - 2
                    str = str & 音楽ファイルリスト(intCnt) & ","
                Next
                str = str & 音楽ファイルリスト(音楽ファイルリスト.Count - 1)
            End If
            WritePrivateProfileString(カウンタ種類.SelectedItem, "音楽ファイルリスト", str, iniFileName)

            str = ""
            If 音楽使用頻度リスト.Count > 0 Then
                For intCnt As Integer = 0 To 音楽使用頻度リスト.Count - 2
                    str = str & 音楽使用頻度リスト(intCnt).ToString & ","
                Next
                str = str & 音楽使用頻度リスト(音楽使用頻度リスト.Count - 1).ToString
            End If
            WritePrivateProfileString(カウンタ種類.SelectedItem, "音楽使用頻度リスト", str, iniFileName)

        End If
    End Sub

    ''' <summary>
    ''' Creates the ini file if needed, puts the buttons into setup mode and fills the type list
    ''' from the メイン section.
    ''' </summary>
    Private Sub メイン_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AxWindowsMediaPlayer1.settings.autoStart = True

        ' The ini file always sits in an ini subfolder of the program's startup folder.
        iniFileName = Application.StartupPath & "\ini\COUNTER.ini"
        If File.Exists(iniFileName) = False Then
            Directory.CreateDirectory(Application.StartupPath & "\ini")
            ' File.Create returns an open stream, and closing it at once releases the file so the
            ' profile API calls can open it later.
            File.Create(iniFileName).Close()
        End If
        設定.Enabled = True
        追加.Enabled = True
        カウンタ種類.Enabled = True
        プラス.Enabled = False
        マイナス.Enabled = False
        リセット.Enabled = False
        ' The counter stays hidden until 表示 opens a section.
        m_カウンター.Visible = False

        ' Buffer for GetPrivateProfileString: the API copies the value into it followed by a null
        ' character, and the text before the first vbNullChar is the value. This reading pattern
        ' is used for every string key.
        Dim str As String = StrDup(1024, " "c)
        ' With no saved list, the default gives exactly one type named DEFALT, so the combo box
        ' always has an item at index 0.
        Call GetPrivateProfileString("メイン", "カウンタ種類", "DEFALT", str, str.Length, iniFileName)
        Dim カウンタ名 As String() = str.Substring(0, str.IndexOf(vbNullChar)).Split(","c) '区切り文字が,の場合

        For Each j As String In カウンタ名
            カウンタ種類.Items.Add(j)
        Next

        カウンタ種類.SelectedIndex = 0
        不透明度バー.Visible = False
        カウンタ表示 = False
    End Sub

    ''' <summary>
    ''' Toggles the counter. Opening registers any newly typed name, builds a new counter from the
    ''' section and shows it; closing saves every key to the section and returns to setup mode.
    ''' </summary>
    Private Sub 表示_Click(sender As Object, e As EventArgs) Handles 表示.Click
        If カウンタ表示 = False Then
            カウンタ種類追加()
            表示.Text = "閉"
            ' A new counter is made on each open, so nothing from the previously selected type
            ' carries over. The old one is disposed.
            m_カウンター.Dispose()
            ' The new counter is only shown after all of its properties below have been set.
            m_カウンター = New カウンター
            ' A section with no saved count starts at 1, unlike リセット, which sets 0.
            m_カウンター.cnt = GetPrivateProfileInt(カウンタ種類.SelectedItem, "count", 1, iniFileName)
            設定.Enabled = False
            追加.Enabled = False
            カウンタ種類.Enabled = False
            プラス.Enabled = True
            マイナス.Enabled = True
            リセット.Enabled = True

            Dim str As String = StrDup(1024, " "c)
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "fontname", "MS UI Gothic", str, str.Length, iniFileName)
            Dim fontname As String = str.Substring(0, str.IndexOf(vbNullChar))
            str = StrDup(1024, " "c)
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "fontsize", "24", str, str.Length, iniFileName)
            ' The size text is converted with CType, so a value that does not parse as a number
            ' throws here.
            Dim fontsize As Single = CType(str.Substring(0, str.IndexOf(vbNullChar)), Single)
            ' The default of 1 is FontStyle.Bold, used when the key is missing.
            Dim fontstyle As Integer = GetPrivateProfileInt(カウンタ種類.SelectedItem, "fontstyle", 1, iniFileName)
            m_カウンター.Left = GetPrivateProfileInt(カウンタ種類.SelectedItem, "left", 100, iniFileName)
            m_カウンター.Top = GetPrivateProfileInt(カウンタ種類.SelectedItem, "top", 100, iniFileName)
            m_カウンター.Width = GetPrivateProfileInt(カウンタ種類.SelectedItem, "width", 245, iniFileName)
            str = StrDup(1024, " "c)
            ' With the default of -1, every ARGB bit is set, which gives opaque white.
            m_カウンター.カラー = Color.FromArgb(GetPrivateProfileInt(カウンタ種類.SelectedItem, "fontcolor", -1, iniFileName))
            ' -16777216 is ARGB 0xFF000000, which is opaque black.
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "fuchicolor", "-16777216", str, str.Length, iniFileName)
            m_カウンター.縁色 = Color.FromArgb(CType(str.Substring(0, str.IndexOf(vbNullChar)), Integer))
            str = StrDup(1024, " "c)
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "fuchinashi", "False", str, str.Length, iniFileName)
            m_カウンター.縁無し = CType(str.Substring(0, str.IndexOf(vbNullChar)), Boolean)
            str = StrDup(1024, " "c)
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "fuchihaba", "3", str, str.Length, iniFileName)
            m_カウンター.縁幅 = CType(str.Substring(0, str.IndexOf(vbNullChar)), Double)
            str = StrDup(1024, " "c)
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "tani", "体撃破！", str, str.Length, iniFileName)
            m_カウンター.単位 = str.Substring(0, str.IndexOf(vbNullChar))
            str = StrDup(1024, " "c)
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "atama", "ボス", str, str.Length, iniFileName)
            m_カウンター.頭 = str.Substring(0, str.IndexOf(vbNullChar))
            str = StrDup(1024, " "c)
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "mokuhyouflg", "False", str, str.Length, iniFileName)
            目標使用フラグ = CType(str.Substring(0, str.IndexOf(vbNullChar)), Boolean)
            str = StrDup(1024, " "c)
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "mokuhyou", "0", str, str.Length, iniFileName)
            目標 = CType(str.Substring(0, str.IndexOf(vbNullChar)), Integer)
            str = StrDup(1024, " "c)
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "musicFile", "", str, str.Length, iniFileName)
            目標音楽ファイル = str.Substring(0, str.IndexOf(vbNullChar))
            str = StrDup(1024, " "c)
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "format", "1", str, str.Length, iniFileName)
            m_カウンター.フォーマット = CType(str.Substring(0, str.IndexOf(vbNullChar)), Integer)
            m_カウンター.最大桁数 = GetPrivateProfileInt(カウンタ種類.SelectedItem, "formatketa", 3, iniFileName)
            ' The font can only be built here, once the name, size and style have all been read.
            m_カウンター.カウントフォント = New Font(fontname, fontsize, CType(fontstyle, FontStyle))
            str = StrDup(1024, " "c)
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "color", "-12582848", str, str.Length, iniFileName)
            m_カウンター.バックカラー = Color.FromArgb(CType(str.Substring(0, str.IndexOf(vbNullChar)), Integer))
            str = StrDup(1024, " "c)
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "haikeitoumeiflg", "True", str, str.Length, iniFileName)
            m_カウンター.背景透明 = CType(str.Substring(0, str.IndexOf(vbNullChar)), Boolean)
            str = StrDup(1024, " "c)
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "haikeiflg", "False", str, str.Length, iniFileName)
            m_カウンター.背景フラグ = CType(str.Substring(0, str.IndexOf(vbNullChar)), Boolean)
            str = StrDup(1024, " "c)
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "jidou", "True", str, str.Length, iniFileName)
            m_カウンター.大きさ自動設定 = CType(str.Substring(0, str.IndexOf(vbNullChar)), Boolean)
            str = StrDup(1024, " "c)
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "haba", "245", str, str.Length, iniFileName)
            m_カウンター.カウンター幅 = CType(str.Substring(0, str.IndexOf(vbNullChar)), Integer)
            str = StrDup(1024, " "c)
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "takasa", "36", str, str.Length, iniFileName)
            m_カウンター.カウンター高さ = CType(str.Substring(0, str.IndexOf(vbNullChar)), Integer)
            str = StrDup(1024, " "c)
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "x", "3", str, str.Length, iniFileName)
            m_カウンター.カウンターX = CType(str.Substring(0, str.IndexOf(vbNullChar)), Integer)
            str = StrDup(1024, " "c)
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "y", "3", str, str.Length, iniFileName)
            m_カウンター.カウンターY = CType(str.Substring(0, str.IndexOf(vbNullChar)), Integer)
            str = StrDup(1024, " "c)
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "haikeiga", "", str, str.Length, iniFileName)
            m_カウンター.背景画 = str.Substring(0, str.IndexOf(vbNullChar))

            ' The bar's Value is set from this, so the stored opacity has to lie within the bar's
            ' Minimum to Maximum range or TrackBar throws.
            m_カウンター.不透明度 = GetPrivateProfileInt(カウンタ種類.SelectedItem, "futoumeido", 100, iniFileName)
            不透明度バー.Value = m_カウンター.不透明度

            音楽使用リスト = New List(Of Boolean)
            ' Each item is added as text and converted implicitly: "True"/"False" for the flags
            ' here and integers for the weights further down. A value of another form throws at
            ' Add.
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "音楽使用リスト", "", str, str.Length, iniFileName)
            Dim 音楽使用リスト_str As String = str.Substring(0, str.IndexOf(vbNullChar))
            Dim 音楽使用リスト_arr As String() = 音楽使用リスト_str.Split(","c)
            ' Split on an empty string returns one empty element, so only a non-empty value is
            ' split into entries.
            If 音楽使用リスト_str.Count > 0 Then
                For Each 項目 As String In 音楽使用リスト_arr
                    音楽使用リスト.Add(項目)
                Next
            End If

            音楽ファイルリスト = New List(Of String)
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "音楽ファイルリスト", "", str, str.Length, iniFileName)
            Dim 音楽ファイルリスト_str As String = str.Substring(0, str.IndexOf(vbNullChar))
            Dim 音楽ファイルリスト_arr As String() = 音楽ファイルリスト_str.Split(","c)
            If 音楽ファイルリスト_str.Count > 0 Then
                For Each 項目 As String In 音楽ファイルリスト_arr
                    音楽ファイルリスト.Add(項目)
                Next
            End If

            音楽使用頻度リスト = New List(Of Integer)
            Call GetPrivateProfileString(カウンタ種類.SelectedItem, "音楽使用頻度リスト", "", str, str.Length, iniFileName)
            Dim 音楽使用頻度リスト_str As String = str.Substring(0, str.IndexOf(vbNullChar))
            Dim 音楽使用頻度リスト_arr As String() = 音楽使用頻度リスト_str.Split(","c)
            If 音楽使用頻度リスト_str.Count > 0 Then
                For Each 項目 As String In 音楽使用頻度リスト_arr
                    音楽使用頻度リスト.Add(項目)
                Next
            End If

            不透明度バー.Visible = True
            再生ファイル設定()

            ' Opacity is applied before the counter becomes visible, so it first appears with the
            ' stored setting.
            m_カウンター.不透明度設定()
            m_カウンター.Visible = True
            カウンタ表示 = True
            ' Redraws the count area so the loaded count and style show right away.
            m_カウンター.背景画表示領域.Refresh()
        Else
            表示.Text = "開"
            ' Closing path: writes the type list and every per-counter key, then restores setup
            ' mode.
            Dim str As String = ""
            For intCnt As Integer = 0 To カウンタ種類.Items.Count - 2
                str = str & カウンタ種類.Items(intCnt) & ","
            Next
            str = str & カウンタ種類.Items(カウンタ種類.Items.Count - 1)
            ' The whole type list is rewritten on each close, so names added through カウンタ種類追加
            ' persist.
            WritePrivateProfileString("メイン", "カウンタ種類", str, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "count", m_カウンター.cnt.ToString, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "left", m_カウンター.Left.ToString, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "top", m_カウンター.Top.ToString, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "width", m_カウンター.Width.ToString, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "fontname", m_カウンター.カウントフォント.Name, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "fontsize", m_カウンター.カウントフォント.Size.ToString, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "fontstyle", m_カウンター.カウントフォント.Style, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "fontcolor", m_カウンター.カラー.ToArgb.ToString, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "fuchicolor", m_カウンター.縁色.ToArgb.ToString, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "fuchinashi", m_カウンター.縁無し, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "fuchihaba", m_カウンター.縁幅, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "color", m_カウンター.バックカラー.ToArgb.ToString, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "haikeitoumeiflg", m_カウンター.背景透明, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "tani", m_カウンター.単位, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "atama", m_カウンター.頭, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "mokuhyouflg", 目標使用フラグ.ToString, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "mokuhyou", 目標.ToString, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "musicFile", 目標音楽ファイル, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "format", m_カウンター.フォーマット, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "formatketa", m_カウンター.最大桁数, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "haikeiflg", m_カウンター.背景フラグ, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "jidou", m_カウンター.大きさ自動設定, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "haba", m_カウンター.カウンター幅, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "takasa", m_カウンター.カウンター高さ, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "x", m_カウンター.カウンターX, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "y", m_カウンター.カウンターY, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "haikeiga", m_カウンター.背景画, iniFileName)
            WritePrivateProfileString(カウンタ種類.SelectedItem, "futoumeido", m_カウンター.不透明度.ToString, iniFileName)
            str = ""
            If 音楽使用リスト.Count > 0 Then
                For intCnt As Integer = 0 To 音楽使用リスト.Count - 2
                    str = str & 音楽使用リスト(intCnt).ToString & ","
                Next
                str = str & 音楽使用リスト(音楽使用リスト.Count - 1).ToString
            End If
            WritePrivateProfileString(カウンタ種類.SelectedItem, "音楽使用リスト", str, iniFileName)

            str = ""
            If 音楽ファイルリスト.Count > 0 Then
                For intCnt As Integer = 0 To 音楽ファイルリスト.Count - 2
                    str = str & 音楽ファイルリスト(intCnt) & ","
                Next
                str = str & 音楽ファイルリスト(音楽ファイルリスト.Count - 1)
            End If
            WritePrivateProfileString(カウンタ種類.SelectedItem, "音楽ファイルリスト", str, iniFileName)

            str = ""
            If 音楽使用頻度リスト.Count > 0 Then
                For intCnt As Integer = 0 To 音楽使用頻度リスト.Count - 2
                    str = str & 音楽使用頻度リスト(intCnt).ToString & ","
                Next
                str = str & 音楽使用頻度リスト(音楽使用頻度リスト.Count - 1).ToString
            End If
            WritePrivateProfileString(カウンタ種類.SelectedItem, "音楽使用頻度リスト", str, iniFileName)

            ' The counter is only hidden here; the next open disposes it and builds a new one.
            m_カウンター.Visible = False
            カウンタ表示 = False
            設定.Enabled = True
            追加.Enabled = True
            カウンタ種類.Enabled = True
            プラス.Enabled = False
            マイナス.Enabled = False
            リセット.Enabled = False
            不透明度バー.Visible = False
        End If
        ' Repaints this form after the button and control states change.
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Registers the typed type name and its ini section without opening a counter.
    ''' </summary>
    Private Sub 追加_Click(sender As Object, e As EventArgs) Handles 追加.Click
        カウンタ種類追加()
    End Sub

    ''' <summary>
    ''' Resets the count to 0 and redraws it. Nothing is written to the ini file until the counter
    ''' is closed.
    ''' </summary>
    Private Sub リセット_Click(sender As Object, e As EventArgs) Handles リセット.Click
        m_カウンター.cnt = 0
        m_カウンター.背景画表示領域.Refresh()
    End Sub

    ''' <summary>
    ''' Loads the selected section the same way 表示 does, without showing the counter, then copies
    ''' every value into 各種設定 and switches to that form.
    ''' </summary>
    Private Sub 設定_Click(sender As Object, e As EventArgs) Handles 設定.Click
        カウンタ種類追加()
        ' The previous counter is discarded, so the settings form always starts from the values
        ' stored in the ini file.
        m_カウンター.Dispose()
        m_カウンター = New カウンター
        m_カウンター.cnt = GetPrivateProfileInt(カウンタ種類.SelectedItem, "count", 1, iniFileName)
        Dim str As String = StrDup(1024, " "c)
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "fontname", "MS UI Gothic", str, str.Length, iniFileName)
        Dim fontname As String = str.Substring(0, str.IndexOf(vbNullChar))
        str = StrDup(1024, " "c)
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "fontsize", "24", str, str.Length, iniFileName)
        Dim fontsize As Single = CType(str.Substring(0, str.IndexOf(vbNullChar)), Single)
        Dim fontstyle As Integer = GetPrivateProfileInt(カウンタ種類.SelectedItem, "fontstyle", 1, iniFileName)
        m_カウンター.Left = GetPrivateProfileInt(カウンタ種類.SelectedItem, "left", 100, iniFileName)
        m_カウンター.Top = GetPrivateProfileInt(カウンタ種類.SelectedItem, "top", 100, iniFileName)
        m_カウンター.Width = GetPrivateProfileInt(カウンタ種類.SelectedItem, "width", 245, iniFileName)
        str = StrDup(1024, " "c)
        m_カウンター.カラー = Color.FromArgb(GetPrivateProfileInt(カウンタ種類.SelectedItem, "fontcolor", -1, iniFileName))
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "fuchicolor", "-16777216", str, str.Length, iniFileName)
        m_カウンター.縁色 = Color.FromArgb(CType(str.Substring(0, str.IndexOf(vbNullChar)), Integer))
        str = StrDup(1024, " "c)
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "fuchinashi", "False", str, str.Length, iniFileName)
        m_カウンター.縁無し = CType(str.Substring(0, str.IndexOf(vbNullChar)), Boolean)
        str = StrDup(1024, " "c)
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "fuchihaba", "3", str, str.Length, iniFileName)
        m_カウンター.縁幅 = CType(str.Substring(0, str.IndexOf(vbNullChar)), Double)
        str = StrDup(1024, " "c)
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "tani", "体撃破！", str, str.Length, iniFileName)
        m_カウンター.単位 = str.Substring(0, str.IndexOf(vbNullChar))
        str = StrDup(1024, " "c)
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "atama", "ボス", str, str.Length, iniFileName)
        m_カウンター.頭 = str.Substring(0, str.IndexOf(vbNullChar))
        str = StrDup(1024, " "c)
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "mokuhyouflg", "False", str, str.Length, iniFileName)
        目標使用フラグ = CType(str.Substring(0, str.IndexOf(vbNullChar)), Boolean)
        str = StrDup(1024, " "c)
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "mokuhyou", "0", str, str.Length, iniFileName)
        目標 = CType(str.Substring(0, str.IndexOf(vbNullChar)), Integer)
        str = StrDup(1024, " "c)
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "musicFile", "", str, str.Length, iniFileName)
        目標音楽ファイル = str.Substring(0, str.IndexOf(vbNullChar))
        str = StrDup(1024, " "c)
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "format", "1", str, str.Length, iniFileName)
        m_カウンター.フォーマット = CType(str.Substring(0, str.IndexOf(vbNullChar)), Integer)
        m_カウンター.最大桁数 = GetPrivateProfileInt(カウンタ種類.SelectedItem, "formatketa", 3, iniFileName)
        m_カウンター.カウントフォント = New Font(fontname, fontsize, CType(fontstyle, FontStyle))
        str = StrDup(1024, " "c)
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "color", "-12582848", str, str.Length, iniFileName)
        m_カウンター.バックカラー = Color.FromArgb(CType(str.Substring(0, str.IndexOf(vbNullChar)), Integer))
        str = StrDup(1024, " "c)
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "haikeitoumeiflg", "True", str, str.Length, iniFileName)
        m_カウンター.背景透明 = CType(str.Substring(0, str.IndexOf(vbNullChar)), Boolean)
        str = StrDup(1024, " "c)
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "haikeiflg", "False", str, str.Length, iniFileName)
        m_カウンター.背景フラグ = CType(str.Substring(0, str.IndexOf(vbNullChar)), Boolean)
        str = StrDup(1024, " "c)
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "jidou", "True", str, str.Length, iniFileName)
        m_カウンター.大きさ自動設定 = CType(str.Substring(0, str.IndexOf(vbNullChar)), Boolean)
        str = StrDup(1024, " "c)
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "haba", "245", str, str.Length, iniFileName)
        m_カウンター.カウンター幅 = CType(str.Substring(0, str.IndexOf(vbNullChar)), Integer)
        str = StrDup(1024, " "c)
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "takasa", "36", str, str.Length, iniFileName)
        m_カウンター.カウンター高さ = CType(str.Substring(0, str.IndexOf(vbNullChar)), Integer)
        str = StrDup(1024, " "c)
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "x", "3", str, str.Length, iniFileName)
        m_カウンター.カウンターX = CType(str.Substring(0, str.IndexOf(vbNullChar)), Integer)
        str = StrDup(1024, " "c)
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "y", "3", str, str.Length, iniFileName)
        m_カウンター.カウンターY = CType(str.Substring(0, str.IndexOf(vbNullChar)), Integer)
        str = StrDup(1024, " "c)
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "haikeiga", "", str, str.Length, iniFileName)
        m_カウンター.背景画 = str.Substring(0, str.IndexOf(vbNullChar))

        m_カウンター.不透明度 = GetPrivateProfileInt(カウンタ種類.SelectedItem, "futoumeido", 100, iniFileName)
        ' Opacity is applied here because the counter is not shown in this path.
        m_カウンター.不透明度設定()
        不透明度バー.Value = m_カウンター.不透明度

        音楽使用リスト = New List(Of Boolean)
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "音楽使用リスト", "", str, str.Length, iniFileName)
        Dim 音楽使用リスト_str As String = str.Substring(0, str.IndexOf(vbNullChar))
        Dim 音楽使用リスト_arr As String() = 音楽使用リスト_str.Split(","c)
        If 音楽使用リスト_str.Count > 0 Then
            For Each 項目 As String In 音楽使用リスト_arr
                音楽使用リスト.Add(項目)
            Next
        End If

        音楽ファイルリスト = New List(Of String)
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "音楽ファイルリスト", "", str, str.Length, iniFileName)
        Dim 音楽ファイルリスト_str As String = str.Substring(0, str.IndexOf(vbNullChar))
        Dim 音楽ファイルリスト_arr As String() = 音楽ファイルリスト_str.Split(","c)
        If 音楽ファイルリスト_str.Count > 0 Then
            For Each 項目 As String In 音楽ファイルリスト_arr
                音楽ファイルリスト.Add(項目)
            Next
        End If

        音楽使用頻度リスト = New List(Of Integer)
        Call GetPrivateProfileString(カウンタ種類.SelectedItem, "音楽使用頻度リスト", "", str, str.Length, iniFileName)
        Dim 音楽使用頻度リスト_str As String = str.Substring(0, str.IndexOf(vbNullChar))
        Dim 音楽使用頻度リスト_arr As String() = 音楽使用頻度リスト_str.Split(","c)
        If 音楽使用頻度リスト_str.Count > 0 Then
            For Each 項目 As String In 音楽使用頻度リスト_arr
                音楽使用頻度リスト.Add(項目)
            Next
        End If

        不透明度バー.Visible = True
        再生ファイル設定()
        ' The counter object itself is passed along with copies of its values; 設定反映 takes the
        ' counter back from 各種設定.カウンター.
        m_各種設定.カウンター = m_カウンター
        m_各種設定.単位 = m_カウンター.単位
        m_各種設定.頭 = m_カウンター.頭
        m_各種設定.フォーマット = m_カウンター.フォーマット
        m_各種設定.最大桁数 = m_カウンター.最大桁数
        m_各種設定.背景フラグ = m_カウンター.背景フラグ
        m_各種設定.背景画 = m_カウンター.背景画
        m_各種設定.縁色 = m_カウンター.縁色
        m_各種設定.縁幅 = m_カウンター.縁幅
        m_各種設定.バックカラー = m_カウンター.バックカラー
        m_各種設定.フォント = m_カウンター.カウントフォント
        m_各種設定.前カラー = m_カウンター.カラー
        m_各種設定.音楽使用リスト = 音楽使用リスト
        m_各種設定.音楽ファイルリスト = 音楽ファイルリスト
        m_各種設定.音楽使用頻度リスト = 音楽使用頻度リスト
        m_各種設定.目標使用フラグ = 目標使用フラグ
        m_各種設定.目標 = 目標
        m_各種設定.目標音楽ファイル = 目標音楽ファイル
        m_各種設定.不透明度 = m_カウンター.不透明度
        m_各種設定.背景透明フラグ.Checked = m_カウンター.背景透明
        m_各種設定.大きさ自動設定 = m_カウンター.大きさ自動設定
        m_各種設定.カウンター幅 = m_カウンター.カウンター幅
        m_各種設定.カウンター高さ = m_カウンター.カウンター高さ
        m_各種設定.カウンターX = m_カウンター.カウンターX
        m_各種設定.カウンターY = m_カウンター.カウンターY

        ' The settings form always opens on its first tab.
        m_各種設定.設定タブ.SelectedIndex = 0
        m_各種設定.Show()
        ' This form stays hidden until 各種設定 raises CloseForm, which runs 設定反映 and calls Me.Show at
        ' the end.
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Runs on 各種設定.CloseForm. It copies every edited value back, rebuilds the clip table, saves
    ''' the whole section and returns to setup mode.
    ''' </summary>
    Private Sub 設定反映() Handles m_各種設定.CloseForm
        m_カウンター.単位 = m_各種設定.単位
        m_カウンター.頭 = m_各種設定.頭
        m_カウンター.フォーマット = m_各種設定.フォーマット
        m_カウンター.最大桁数 = m_各種設定.最大桁数
        m_カウンター.背景画 = m_各種設定.背景画
        m_カウンター.背景フラグ = m_各種設定.背景フラグ
        m_カウンター.縁色 = m_各種設定.縁色
        m_カウンター.縁幅 = m_各種設定.縁幅
        m_カウンター.バックカラー = m_各種設定.バックカラー
        m_カウンター.カウントフォント = m_各種設定.フォント
        m_カウンター.カラー = m_各種設定.前カラー
        m_カウンター.大きさ自動設定 = m_各種設定.大きさ自動設定
        m_カウンター.カウンター幅 = m_各種設定.カウンター幅
        m_カウンター.カウンター高さ = m_各種設定.カウンター高さ
        m_カウンター.カウンターX = m_各種設定.カウンターX
        m_カウンター.カウンターY = m_各種設定.カウンターY
        音楽使用リスト = m_各種設定.音楽使用リスト
        音楽ファイルリスト = m_各種設定.音楽ファイルリスト
        音楽使用頻度リスト = m_各種設定.音楽使用頻度リスト
        音楽ファイル名 = New List(Of String)
        音楽ファイル使用頻度 = New List(Of Integer)
        ' The clip tables were just emptied, so with no music entries プラス finds no enabled clip
        ' and plays no ordinary clip.
        If 音楽使用リスト.Count > 0 Then
            再生ファイル設定()
        End If
        目標使用フラグ = m_各種設定.目標使用フラグ
        目標音楽ファイル = m_各種設定.目標音楽ファイル
        目標 = m_各種設定.目標
        ' The transparency flag is read straight from the settings form's checkbox, not from a
        ' property.
        m_カウンター.背景透明 = m_各種設定.背景透明フラグ.Checked
        m_カウンター.不透明度 = m_各種設定.不透明度
        m_カウンター.縁無し = m_各種設定.縁無し
        不透明度バー.Value = m_カウンター.不透明度
        m_カウンター.不透明度設定()

        ' From here on m_カウンター is whatever counter 各種設定 holds, and that is the object whose values
        ' are saved below and later disposed.
        m_カウンター = m_各種設定.カウンター
        m_カウンター.Visible = False
        ' The same save sequence as closing through 表示, so the edited section is written before
        ' control returns to this form.
        Dim str As String = ""
        For intCnt As Integer = 0 To カウンタ種類.Items.Count - 2
            str = str & カウンタ種類.Items(intCnt) & ","
        Next
        str = str & カウンタ種類.Items(カウンタ種類.Items.Count - 1)
        WritePrivateProfileString("メイン", "カウンタ種類", str, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "count", m_カウンター.cnt.ToString, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "left", m_カウンター.Left.ToString, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "top", m_カウンター.Top.ToString, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "width", m_カウンター.Width.ToString, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "fontname", m_カウンター.カウントフォント.Name, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "fontsize", m_カウンター.カウントフォント.Size.ToString, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "fontstyle", m_カウンター.カウントフォント.Style, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "fontcolor", m_カウンター.カラー.ToArgb.ToString, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "fuchicolor", m_カウンター.縁色.ToArgb.ToString, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "fuchinashi", m_カウンター.縁無し, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "fuchihaba", m_カウンター.縁幅, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "color", m_カウンター.バックカラー.ToArgb.ToString, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "haikeitoumeiflg", m_カウンター.背景透明, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "tani", m_カウンター.単位, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "atama", m_カウンター.頭, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "mokuhyouflg", 目標使用フラグ.ToString, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "mokuhyou", 目標.ToString, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "musicFile", 目標音楽ファイル, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "format", m_カウンター.フォーマット, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "formatketa", m_カウンター.最大桁数, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "haikeiflg", m_カウンター.背景フラグ, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "haikeiga", m_カウンター.背景画, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "futoumeido", m_カウンター.不透明度.ToString, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "jidou", m_カウンター.大きさ自動設定, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "haba", m_カウンター.カウンター幅, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "takasa", m_カウンター.カウンター高さ, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "x", m_カウンター.カウンターX, iniFileName)
        WritePrivateProfileString(カウンタ種類.SelectedItem, "y", m_カウンター.カウンターY, iniFileName)
        str = ""
        If 音楽使用リスト.Count > 0 Then
            For intCnt As Integer = 0 To 音楽使用リスト.Count - 2
                str = str & 音楽使用リスト(intCnt).ToString & ","
            Next
            str = str & 音楽使用リスト(音楽使用リスト.Count - 1).ToString
        End If
        WritePrivateProfileString(カウンタ種類.SelectedItem, "音楽使用リスト", str, iniFileName)

        str = ""
        If 音楽ファイルリスト.Count > 0 Then
            For intCnt As Integer = 0 To 音楽ファイルリスト.Count - 2
                str = str & 音楽ファイルリスト(intCnt) & ","
            Next
            str = str & 音楽ファイルリスト(音楽ファイルリスト.Count - 1)
        End If
        WritePrivateProfileString(カウンタ種類.SelectedItem, "音楽ファイルリスト", str, iniFileName)

        str = ""
        If 音楽使用頻度リスト.Count > 0 Then
            For intCnt As Integer = 0 To 音楽使用頻度リスト.Count - 2
                str = str & 音楽使用頻度リスト(intCnt).ToString & ","
            Next
            str = str & 音楽使用頻度リスト(音楽使用頻度リスト.Count - 1).ToString
        End If
        WritePrivateProfileString(カウンタ種類.SelectedItem, "音楽使用頻度リスト", str, iniFileName)

        m_カウンター.Visible = False
        カウンタ表示 = False
        設定.Enabled = True
        追加.Enabled = True
        カウンタ種類.Enabled = True
        プラス.Enabled = False
        マイナス.Enabled = False
        リセット.Enabled = False
        不透明度バー.Visible = False

        ' Shows this form again after 設定 hid it.
        Me.Show()
    End Sub
    ''' <summary>
    ''' Adds the typed type name when it is non-empty and not yet listed, selects it, and appends a
    ''' matching section header to the ini file so the section exists before any keys are written.
    ''' </summary>
    Private Sub カウンタ種類追加()
        If カウンタ種類.Text <> "" Then
            For intCnt As Integer = 0 To カウンタ種類.Items.Count - 1
                ' The comparison is exact and case-sensitive against each item's text.
                If カウンタ種類.Text = カウンタ種類.Items(intCnt).ToString Then
                    Exit Sub  ''カウンターのタイプ重複してるものは登録しない
                End If
            Next
            カウンタ種類.Items.Add(カウンタ種類.Text)
            カウンタ種類.SelectedItem = カウンタ種類.Text
            ' Appends the header in Shift_JIS so the section name matches the ANSI encoding that
            ' the ...A profile functions use on a Japanese-locale system.
            Dim sw As New StreamWriter(iniFileName, True, System.Text.Encoding.GetEncoding("shift_jis"))
            sw.Write("[" & カウンタ種類.Text & "]" & vbCrLf)
            sw.Close()
        End If
    End Sub
    ''' <summary>
    ''' Lets the count be typed in directly through a modal dialog started from the right-click
    ''' menu.
    ''' </summary>
    Private Sub カウント設定_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles カウント設定ToolStripMenuItem.Click

        m_カウント設定画面 = New カウント設定画面
        m_カウント設定画面.カウント数 = m_カウンター.cnt
        ' ShowDialog blocks until the dialog closes, so the edited count is read only after the
        ' user is done.
        m_カウント設定画面.ShowDialog()
        m_カウンター.cnt = m_カウント設定画面.カウント数
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' after its value has been read.
        m_カウント設定画面.Dispose()
        m_カウンター.背景画表示領域.Refresh()
    End Sub
    
    ''' <summary>
    ''' Enables the right-click menu only while the counter is visible, so the count dialog is
    ''' offered only when there is a shown counter to edit.
    ''' </summary>
    Private Sub 右クリックメニュー_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles 右クリックメニュー.Opening
        If Not m_カウンター.Visible Then
            右クリックメニュー.Enabled = False
            Exit Sub
        Else
            右クリックメニュー.Enabled = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the enabled-clip tables. For example, flags True, False, True with weights 2, 4, 3
    ''' give the names of clips 0 and 2, totals 2 and 5, and 最大値 5, so draws 1 to 2 pick clip 0 and
    ''' 3 to 5 pick clip 2.
    ''' </summary>
    Private Sub 再生ファイル設定()
        最大値 = 0
        音楽ファイル名 = New List(Of String)
        音楽ファイル使用頻度 = New List(Of Integer)
        ' Index i is read from all three lists, so the file and weight lists must have at least as
        ' many entries as the flag list.
        For i As Integer = 0 To 音楽使用リスト.Count - 1
            If 音楽使用リスト(i) = True Then
                音楽ファイル名.Add(音楽ファイルリスト(i))
                最大値 = 最大値 + 音楽使用頻度リスト(i)
                音楽ファイル使用頻度.Add(最大値)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Applies the opacity live while the bar is dragged. The value is saved with the section when
    ''' the counter is closed.
    ''' </summary>
    Private Sub 不透明度バー_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 不透明度バー.Scroll
        m_カウンター.不透明度 = 不透明度バー.Value
        m_カウンター.不透明度設定()
    End Sub
End Class
