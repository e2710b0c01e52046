<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 各種設定
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.単位テキスト = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.決定 = New System.Windows.Forms.Button()
        Me.キャンセル = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.頭テキスト = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.フォーマット３ラジオ = New System.Windows.Forms.RadioButton()
        Me.フォーマット２ラジオ = New System.Windows.Forms.RadioButton()
        Me.フォーマット１ラジオ = New System.Windows.Forms.RadioButton()
        Me.マイナスボタン = New System.Windows.Forms.Button()
        Me.プラスボタン = New System.Windows.Forms.Button()
        Me.最大桁数テキスト = New System.Windows.Forms.TextBox()
        Me.画像ファイル参照 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.設定タブ = New System.Windows.Forms.TabControl()
        Me.表示設定タブ = New System.Windows.Forms.TabPage()
        Me.フォーマットラベル = New System.Windows.Forms.Label()
        Me.フォント設定タブ = New System.Windows.Forms.TabPage()
        Me.画像リセット = New System.Windows.Forms.Button()
        Me.縁幅マイナスボタン = New System.Windows.Forms.Button()
        Me.縁幅プラスボタン = New System.Windows.Forms.Button()
        Me.縁幅テキスト = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.縁無しチェック = New System.Windows.Forms.CheckBox()
        Me.参照ボタン = New System.Windows.Forms.Button()
        Me.背景フラグチェック = New System.Windows.Forms.CheckBox()
        Me.背景画テキスト = New System.Windows.Forms.TextBox()
        Me.背景色設定ボタン = New System.Windows.Forms.Button()
        Me.背景透明フラグ = New System.Windows.Forms.CheckBox()
        Me.プレビュー画面 = New System.Windows.Forms.PictureBox()
        Me.不透明度バー = New System.Windows.Forms.TrackBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.不透明度テキスト = New System.Windows.Forms.TextBox()
        Me.画像注意ラベル２ = New System.Windows.Forms.Label()
        Me.画像注意ラベル = New System.Windows.Forms.Label()
        Me.フォント設定ボタン = New System.Windows.Forms.Button()
        Me.縁色設定ボタン = New System.Windows.Forms.Button()
        Me.表示調整タブ = New System.Windows.Forms.TabPage()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Yマイナスボタン = New System.Windows.Forms.Button()
        Me.Yプラスボタン = New System.Windows.Forms.Button()
        Me.Yテキスト = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Xマイナスボタン = New System.Windows.Forms.Button()
        Me.Xプラスボタン = New System.Windows.Forms.Button()
        Me.Xテキスト = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.画像の場合ラベル = New System.Windows.Forms.Label()
        Me.自動調整チェック = New System.Windows.Forms.CheckBox()
        Me.高さマイナスボタン = New System.Windows.Forms.Button()
        Me.高さプラスボタン = New System.Windows.Forms.Button()
        Me.高さテキスト = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.幅マイナスボタン = New System.Windows.Forms.Button()
        Me.幅プラスボタン = New System.Windows.Forms.Button()
        Me.幅テキスト = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.音声設定タブ = New System.Windows.Forms.TabPage()
        Me.編集キャンセルボタン = New System.Windows.Forms.Button()
        Me.編集ボタン = New System.Windows.Forms.Button()
        Me.削除ボタン = New System.Windows.Forms.Button()
        Me.追加ボタン = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.使用頻度テキスト = New System.Windows.Forms.TextBox()
        Me.音声参照ボタン = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.音楽ファイルテキスト = New System.Windows.Forms.TextBox()
        Me.dgv再生音楽リスト = New System.Windows.Forms.DataGridView()
        Me.使用 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.音楽ファイル名フルパス = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.音楽ファイル名 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.再生の出やすさ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.目標設定タブ = New System.Windows.Forms.TabPage()
        Me.サウンドリセットボタン = New System.Windows.Forms.Button()
        Me.目標使用フラグチェック = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.目標参照ボタン = New System.Windows.Forms.Button()
        Me.目標音楽テキスト = New System.Windows.Forms.TextBox()
        Me.目標テキスト = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ファンファーレ指定 = New System.Windows.Forms.OpenFileDialog()
        Me.表示位置リセットボタン = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout
        Me.設定タブ.SuspendLayout
        Me.表示設定タブ.SuspendLayout
        Me.フォント設定タブ.SuspendLayout
        CType(Me.プレビュー画面,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.不透明度バー,System.ComponentModel.ISupportInitialize).BeginInit
        Me.表示調整タブ.SuspendLayout
        Me.音声設定タブ.SuspendLayout
        CType(Me.dgv再生音楽リスト,System.ComponentModel.ISupportInitialize).BeginInit
        Me.目標設定タブ.SuspendLayout
        Me.SuspendLayout
        '
        '単位テキスト
        '
        Me.単位テキスト.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.単位テキスト.Location = New System.Drawing.Point(20, 138)
        Me.単位テキスト.Name = "単位テキスト"
        Me.単位テキスト.Size = New System.Drawing.Size(214, 39)
        Me.単位テキスト.TabIndex = 3
        Me.単位テキスト.TabStop = false
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(226, 21)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "単位を入力してください。"
        '
        '決定
        '
        Me.決定.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.決定.Location = New System.Drawing.Point(227, 457)
        Me.決定.Name = "決定"
        Me.決定.Size = New System.Drawing.Size(122, 31)
        Me.決定.TabIndex = 27
        Me.決定.TabStop = false
        Me.決定.Text = "決定"
        Me.決定.UseVisualStyleBackColor = true
        '
        'キャンセル
        '
        Me.キャンセル.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.キャンセル.Location = New System.Drawing.Point(355, 457)
        Me.キャンセル.Name = "キャンセル"
        Me.キャンセル.Size = New System.Drawing.Size(122, 31)
        Me.キャンセル.TabIndex = 28
        Me.キャンセル.TabStop = false
        Me.キャンセル.Text = "キャンセル"
        Me.キャンセル.UseVisualStyleBackColor = true
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(204, 21)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "頭を入力してください。"
        '
        '頭テキスト
        '
        Me.頭テキスト.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.頭テキスト.Location = New System.Drawing.Point(20, 55)
        Me.頭テキスト.Name = "頭テキスト"
        Me.頭テキスト.Size = New System.Drawing.Size(214, 39)
        Me.頭テキスト.TabIndex = 2
        Me.頭テキスト.TabStop = false
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 190)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 21)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "最大桁数"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.フォーマット３ラジオ)
        Me.GroupBox1.Controls.Add(Me.フォーマット２ラジオ)
        Me.GroupBox1.Controls.Add(Me.フォーマット１ラジオ)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(248, 21)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(203, 162)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "フォーマット"
        '
        'フォーマット３ラジオ
        '
        Me.フォーマット３ラジオ.AutoSize = true
        Me.フォーマット３ラジオ.Location = New System.Drawing.Point(18, 112)
        Me.フォーマット３ラジオ.Name = "フォーマット３ラジオ"
        Me.フォーマット３ラジオ.Size = New System.Drawing.Size(137, 25)
        Me.フォーマット３ラジオ.TabIndex = 12
        Me.フォーマット３ラジオ.Text = "フォーマット３"
        Me.フォーマット３ラジオ.UseVisualStyleBackColor = true
        '
        'フォーマット２ラジオ
        '
        Me.フォーマット２ラジオ.AutoSize = true
        Me.フォーマット２ラジオ.Location = New System.Drawing.Point(18, 77)
        Me.フォーマット２ラジオ.Name = "フォーマット２ラジオ"
        Me.フォーマット２ラジオ.Size = New System.Drawing.Size(137, 25)
        Me.フォーマット２ラジオ.TabIndex = 11
        Me.フォーマット２ラジオ.Text = "フォーマット２"
        Me.フォーマット２ラジオ.UseVisualStyleBackColor = true
        '
        'フォーマット１ラジオ
        '
        Me.フォーマット１ラジオ.AutoSize = true
        Me.フォーマット１ラジオ.Location = New System.Drawing.Point(18, 36)
        Me.フォーマット１ラジオ.Name = "フォーマット１ラジオ"
        Me.フォーマット１ラジオ.Size = New System.Drawing.Size(137, 25)
        Me.フォーマット１ラジオ.TabIndex = 10
        Me.フォーマット１ラジオ.Text = "フォーマット１"
        Me.フォーマット１ラジオ.UseVisualStyleBackColor = true
        '
        'マイナスボタン
        '
        Me.マイナスボタン.Location = New System.Drawing.Point(149, 219)
        Me.マイナスボタン.Name = "マイナスボタン"
        Me.マイナスボタン.Size = New System.Drawing.Size(44, 24)
        Me.マイナスボタン.TabIndex = 5
        Me.マイナスボタン.TabStop = false
        Me.マイナスボタン.Text = "-"
        Me.マイナスボタン.UseVisualStyleBackColor = true
        '
        'プラスボタン
        '
        Me.プラスボタン.Location = New System.Drawing.Point(95, 219)
        Me.プラスボタン.Name = "プラスボタン"
        Me.プラスボタン.Size = New System.Drawing.Size(44, 24)
        Me.プラスボタン.TabIndex = 4
        Me.プラスボタン.TabStop = false
        Me.プラスボタン.Text = "+"
        Me.プラスボタン.UseVisualStyleBackColor = true
        '
        '最大桁数テキスト
        '
        Me.最大桁数テキスト.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.最大桁数テキスト.Location = New System.Drawing.Point(20, 214)
        Me.最大桁数テキスト.Name = "最大桁数テキスト"
        Me.最大桁数テキスト.ReadOnly = true
        Me.最大桁数テキスト.Size = New System.Drawing.Size(45, 28)
        Me.最大桁数テキスト.TabIndex = 8
        Me.最大桁数テキスト.TabStop = false
        Me.最大桁数テキスト.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '画像ファイル参照
        '
        Me.画像ファイル参照.Filter = "画像ファイル|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
        '
        '設定タブ
        '
        Me.設定タブ.Controls.Add(Me.表示設定タブ)
        Me.設定タブ.Controls.Add(Me.フォント設定タブ)
        Me.設定タブ.Controls.Add(Me.表示調整タブ)
        Me.設定タブ.Controls.Add(Me.音声設定タブ)
        Me.設定タブ.Controls.Add(Me.目標設定タブ)
        Me.設定タブ.Location = New System.Drawing.Point(12, 12)
        Me.設定タブ.Name = "設定タブ"
        Me.設定タブ.SelectedIndex = 0
        Me.設定タブ.Size = New System.Drawing.Size(472, 430)
        Me.設定タブ.TabIndex = 1
        Me.設定タブ.TabStop = false
        '
        '表示設定タブ
        '
        Me.表示設定タブ.BackColor = System.Drawing.SystemColors.Control
        Me.表示設定タブ.Controls.Add(Me.フォーマットラベル)
        Me.表示設定タブ.Controls.Add(Me.Label2)
        Me.表示設定タブ.Controls.Add(Me.単位テキスト)
        Me.表示設定タブ.Controls.Add(Me.マイナスボタン)
        Me.表示設定タブ.Controls.Add(Me.プラスボタン)
        Me.表示設定タブ.Controls.Add(Me.Label1)
        Me.表示設定タブ.Controls.Add(Me.最大桁数テキスト)
        Me.表示設定タブ.Controls.Add(Me.Label3)
        Me.表示設定タブ.Controls.Add(Me.頭テキスト)
        Me.表示設定タブ.Controls.Add(Me.GroupBox1)
        Me.表示設定タブ.Location = New System.Drawing.Point(4, 22)
        Me.表示設定タブ.Name = "表示設定タブ"
        Me.表示設定タブ.Padding = New System.Windows.Forms.Padding(3)
        Me.表示設定タブ.Size = New System.Drawing.Size(464, 404)
        Me.表示設定タブ.TabIndex = 0
        Me.表示設定タブ.Text = "表示設定"
        '
        'フォーマットラベル
        '
        Me.フォーマットラベル.AutoSize = true
        Me.フォーマットラベル.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.フォーマットラベル.Location = New System.Drawing.Point(244, 199)
        Me.フォーマットラベル.Name = "フォーマットラベル"
        Me.フォーマットラベル.Size = New System.Drawing.Size(0, 21)
        Me.フォーマットラベル.TabIndex = 13
        '
        'フォント設定タブ
        '
        Me.フォント設定タブ.BackColor = System.Drawing.SystemColors.Control
        Me.フォント設定タブ.Controls.Add(Me.画像リセット)
        Me.フォント設定タブ.Controls.Add(Me.縁幅マイナスボタン)
        Me.フォント設定タブ.Controls.Add(Me.縁幅プラスボタン)
        Me.フォント設定タブ.Controls.Add(Me.縁幅テキスト)
        Me.フォント設定タブ.Controls.Add(Me.Label9)
        Me.フォント設定タブ.Controls.Add(Me.縁無しチェック)
        Me.フォント設定タブ.Controls.Add(Me.参照ボタン)
        Me.フォント設定タブ.Controls.Add(Me.背景フラグチェック)
        Me.フォント設定タブ.Controls.Add(Me.背景画テキスト)
        Me.フォント設定タブ.Controls.Add(Me.背景色設定ボタン)
        Me.フォント設定タブ.Controls.Add(Me.背景透明フラグ)
        Me.フォント設定タブ.Controls.Add(Me.プレビュー画面)
        Me.フォント設定タブ.Controls.Add(Me.不透明度バー)
        Me.フォント設定タブ.Controls.Add(Me.Label6)
        Me.フォント設定タブ.Controls.Add(Me.不透明度テキスト)
        Me.フォント設定タブ.Controls.Add(Me.画像注意ラベル２)
        Me.フォント設定タブ.Controls.Add(Me.画像注意ラベル)
        Me.フォント設定タブ.Controls.Add(Me.フォント設定ボタン)
        Me.フォント設定タブ.Controls.Add(Me.縁色設定ボタン)
        Me.フォント設定タブ.Location = New System.Drawing.Point(4, 22)
        Me.フォント設定タブ.Name = "フォント設定タブ"
        Me.フォント設定タブ.Padding = New System.Windows.Forms.Padding(3)
        Me.フォント設定タブ.Size = New System.Drawing.Size(464, 404)
        Me.フォント設定タブ.TabIndex = 1
        Me.フォント設定タブ.Text = "フォント設定"
        '
        '画像リセット
        '
        Me.画像リセット.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.画像リセット.Location = New System.Drawing.Point(378, 288)
        Me.画像リセット.Name = "画像リセット"
        Me.画像リセット.Size = New System.Drawing.Size(80, 39)
        Me.画像リセット.TabIndex = 36
        Me.画像リセット.TabStop = false
        Me.画像リセット.Text = "リセット"
        Me.画像リセット.UseVisualStyleBackColor = true
        '
        '縁幅マイナスボタン
        '
        Me.縁幅マイナスボタン.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.縁幅マイナスボタン.Location = New System.Drawing.Point(407, 127)
        Me.縁幅マイナスボタン.Name = "縁幅マイナスボタン"
        Me.縁幅マイナスボタン.Size = New System.Drawing.Size(33, 39)
        Me.縁幅マイナスボタン.TabIndex = 35
        Me.縁幅マイナスボタン.TabStop = false
        Me.縁幅マイナスボタン.Text = "－"
        Me.縁幅マイナスボタン.UseVisualStyleBackColor = true
        '
        '縁幅プラスボタン
        '
        Me.縁幅プラスボタン.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.縁幅プラスボタン.Location = New System.Drawing.Point(369, 127)
        Me.縁幅プラスボタン.Name = "縁幅プラスボタン"
        Me.縁幅プラスボタン.Size = New System.Drawing.Size(33, 39)
        Me.縁幅プラスボタン.TabIndex = 34
        Me.縁幅プラスボタン.TabStop = false
        Me.縁幅プラスボタン.Text = "＋"
        Me.縁幅プラスボタン.UseVisualStyleBackColor = true
        '
        '縁幅テキスト
        '
        Me.縁幅テキスト.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.縁幅テキスト.Location = New System.Drawing.Point(311, 129)
        Me.縁幅テキスト.Name = "縁幅テキスト"
        Me.縁幅テキスト.ReadOnly = true
        Me.縁幅テキスト.Size = New System.Drawing.Size(52, 39)
        Me.縁幅テキスト.TabIndex = 33
        Me.縁幅テキスト.TabStop = false
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label9.Location = New System.Drawing.Point(251, 136)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 21)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "縁幅"
        '
        '縁無しチェック
        '
        Me.縁無しチェック.AutoSize = true
        Me.縁無しチェック.Location = New System.Drawing.Point(188, 143)
        Me.縁無しチェック.Name = "縁無しチェック"
        Me.縁無しチェック.Size = New System.Drawing.Size(57, 16)
        Me.縁無しチェック.TabIndex = 30
        Me.縁無しチェック.TabStop = false
        Me.縁無しチェック.Text = "縁無し"
        Me.縁無しチェック.UseVisualStyleBackColor = true
        '
        '参照ボタン
        '
        Me.参照ボタン.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.参照ボタン.Location = New System.Drawing.Point(294, 288)
        Me.参照ボタン.Name = "参照ボタン"
        Me.参照ボタン.Size = New System.Drawing.Size(80, 39)
        Me.参照ボタン.TabIndex = 29
        Me.参照ボタン.TabStop = false
        Me.参照ボタン.Text = "参照"
        Me.参照ボタン.UseVisualStyleBackColor = true
        '
        '背景フラグチェック
        '
        Me.背景フラグチェック.AutoSize = true
        Me.背景フラグチェック.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.背景フラグチェック.Location = New System.Drawing.Point(6, 257)
        Me.背景フラグチェック.Name = "背景フラグチェック"
        Me.背景フラグチェック.Size = New System.Drawing.Size(179, 25)
        Me.背景フラグチェック.TabIndex = 27
        Me.背景フラグチェック.TabStop = false
        Me.背景フラグチェック.Text = "画像ファイル使用"
        Me.背景フラグチェック.UseVisualStyleBackColor = true
        '
        '背景画テキスト
        '
        Me.背景画テキスト.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.背景画テキスト.Location = New System.Drawing.Point(6, 288)
        Me.背景画テキスト.Name = "背景画テキスト"
        Me.背景画テキスト.Size = New System.Drawing.Size(282, 39)
        Me.背景画テキスト.TabIndex = 28
        Me.背景画テキスト.TabStop = false
        '
        '背景色設定ボタン
        '
        Me.背景色設定ボタン.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.背景色設定ボタン.Location = New System.Drawing.Point(6, 127)
        Me.背景色設定ボタン.Name = "背景色設定ボタン"
        Me.背景色設定ボタン.Size = New System.Drawing.Size(155, 39)
        Me.背景色設定ボタン.TabIndex = 26
        Me.背景色設定ボタン.TabStop = false
        Me.背景色設定ボタン.Text = "背景色設定"
        Me.背景色設定ボタン.UseVisualStyleBackColor = true
        '
        '背景透明フラグ
        '
        Me.背景透明フラグ.AutoSize = true
        Me.背景透明フラグ.Location = New System.Drawing.Point(6, 105)
        Me.背景透明フラグ.Name = "背景透明フラグ"
        Me.背景透明フラグ.Size = New System.Drawing.Size(72, 16)
        Me.背景透明フラグ.TabIndex = 25
        Me.背景透明フラグ.TabStop = false
        Me.背景透明フラグ.Text = "背景透明"
        Me.背景透明フラグ.UseVisualStyleBackColor = true
        '
        'プレビュー画面
        '
        Me.プレビュー画面.Location = New System.Drawing.Point(188, 19)
        Me.プレビュー画面.Name = "プレビュー画面"
        Me.プレビュー画面.Size = New System.Drawing.Size(272, 86)
        Me.プレビュー画面.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.プレビュー画面.TabIndex = 23
        Me.プレビュー画面.TabStop = false
        '
        '不透明度バー
        '
        Me.不透明度バー.Location = New System.Drawing.Point(228, 340)
        Me.不透明度バー.Maximum = 100
        Me.不透明度バー.Name = "不透明度バー"
        Me.不透明度バー.Size = New System.Drawing.Size(212, 45)
        Me.不透明度バー.TabIndex = 22
        Me.不透明度バー.TabStop = false
        Me.不透明度バー.Value = 20
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 340)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 21)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "不透明度"
        '
        '不透明度テキスト
        '
        Me.不透明度テキスト.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.不透明度テキスト.Location = New System.Drawing.Point(106, 333)
        Me.不透明度テキスト.Name = "不透明度テキスト"
        Me.不透明度テキスト.Size = New System.Drawing.Size(93, 39)
        Me.不透明度テキスト.TabIndex = 20
        Me.不透明度テキスト.TabStop = false
        '
        '画像注意ラベル２
        '
        Me.画像注意ラベル２.AutoSize = true
        Me.画像注意ラベル２.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.画像注意ラベル２.Location = New System.Drawing.Point(17, 211)
        Me.画像注意ラベル２.Name = "画像注意ラベル２"
        Me.画像注意ラベル２.Size = New System.Drawing.Size(423, 21)
        Me.画像注意ラベル２.TabIndex = 19
        Me.画像注意ラベル２.Text = "背景色は反映されません。＜設定はされます＞"
        '
        '画像注意ラベル
        '
        Me.画像注意ラベル.AutoSize = true
        Me.画像注意ラベル.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.画像注意ラベル.Location = New System.Drawing.Point(17, 179)
        Me.画像注意ラベル.Name = "画像注意ラベル"
        Me.画像注意ラベル.Size = New System.Drawing.Size(296, 21)
        Me.画像注意ラベル.TabIndex = 18
        Me.画像注意ラベル.Text = "背景画像が有効になっています。"
        '
        'フォント設定ボタン
        '
        Me.フォント設定ボタン.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.フォント設定ボタン.Location = New System.Drawing.Point(6, 15)
        Me.フォント設定ボタン.Name = "フォント設定ボタン"
        Me.フォント設定ボタン.Size = New System.Drawing.Size(155, 39)
        Me.フォント設定ボタン.TabIndex = 12
        Me.フォント設定ボタン.TabStop = false
        Me.フォント設定ボタン.Text = "フォント設定"
        Me.フォント設定ボタン.UseVisualStyleBackColor = true
        '
        '縁色設定ボタン
        '
        Me.縁色設定ボタン.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.縁色設定ボタン.Location = New System.Drawing.Point(6, 60)
        Me.縁色設定ボタン.Name = "縁色設定ボタン"
        Me.縁色設定ボタン.Size = New System.Drawing.Size(155, 39)
        Me.縁色設定ボタン.TabIndex = 13
        Me.縁色設定ボタン.TabStop = false
        Me.縁色設定ボタン.Text = "縁色設定"
        Me.縁色設定ボタン.UseVisualStyleBackColor = true
        '
        '表示調整タブ
        '
        Me.表示調整タブ.BackColor = System.Drawing.SystemColors.Control
        Me.表示調整タブ.Controls.Add(Me.表示位置リセットボタン)
        Me.表示調整タブ.Controls.Add(Me.Label14)
        Me.表示調整タブ.Controls.Add(Me.Yマイナスボタン)
        Me.表示調整タブ.Controls.Add(Me.Yプラスボタン)
        Me.表示調整タブ.Controls.Add(Me.Yテキスト)
        Me.表示調整タブ.Controls.Add(Me.Label12)
        Me.表示調整タブ.Controls.Add(Me.Xマイナスボタン)
        Me.表示調整タブ.Controls.Add(Me.Xプラスボタン)
        Me.表示調整タブ.Controls.Add(Me.Xテキスト)
        Me.表示調整タブ.Controls.Add(Me.Label13)
        Me.表示調整タブ.Controls.Add(Me.画像の場合ラベル)
        Me.表示調整タブ.Controls.Add(Me.自動調整チェック)
        Me.表示調整タブ.Controls.Add(Me.高さマイナスボタン)
        Me.表示調整タブ.Controls.Add(Me.高さプラスボタン)
        Me.表示調整タブ.Controls.Add(Me.高さテキスト)
        Me.表示調整タブ.Controls.Add(Me.Label11)
        Me.表示調整タブ.Controls.Add(Me.幅マイナスボタン)
        Me.表示調整タブ.Controls.Add(Me.幅プラスボタン)
        Me.表示調整タブ.Controls.Add(Me.幅テキスト)
        Me.表示調整タブ.Controls.Add(Me.Label10)
        Me.表示調整タブ.Location = New System.Drawing.Point(4, 22)
        Me.表示調整タブ.Name = "表示調整タブ"
        Me.表示調整タブ.Padding = New System.Windows.Forms.Padding(3)
        Me.表示調整タブ.Size = New System.Drawing.Size(464, 404)
        Me.表示調整タブ.TabIndex = 4
        Me.表示調整タブ.Text = "表示調整"
        '
        'Label14
        '
        Me.Label14.AutoSize = true
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label14.Location = New System.Drawing.Point(15, 108)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(98, 21)
        Me.Label14.TabIndex = 54
        Me.Label14.Text = "表示位置"
        '
        'Yマイナスボタン
        '
        Me.Yマイナスボタン.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Yマイナスボタン.Location = New System.Drawing.Point(419, 142)
        Me.Yマイナスボタン.Name = "Yマイナスボタン"
        Me.Yマイナスボタン.Size = New System.Drawing.Size(33, 39)
        Me.Yマイナスボタン.TabIndex = 53
        Me.Yマイナスボタン.TabStop = false
        Me.Yマイナスボタン.Text = "－"
        Me.Yマイナスボタン.UseVisualStyleBackColor = true
        '
        'Yプラスボタン
        '
        Me.Yプラスボタン.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Yプラスボタン.Location = New System.Drawing.Point(380, 142)
        Me.Yプラスボタン.Name = "Yプラスボタン"
        Me.Yプラスボタン.Size = New System.Drawing.Size(33, 39)
        Me.Yプラスボタン.TabIndex = 52
        Me.Yプラスボタン.TabStop = false
        Me.Yプラスボタン.Text = "＋"
        Me.Yプラスボタン.UseVisualStyleBackColor = true
        '
        'Yテキスト
        '
        Me.Yテキスト.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Yテキスト.Location = New System.Drawing.Point(287, 144)
        Me.Yテキスト.MaxLength = 9
        Me.Yテキスト.Name = "Yテキスト"
        Me.Yテキスト.Size = New System.Drawing.Size(87, 39)
        Me.Yテキスト.TabIndex = 51
        Me.Yテキスト.TabStop = false
        Me.Yテキスト.Text = "3"
        '
        'Label12
        '
        Me.Label12.AutoSize = true
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label12.Location = New System.Drawing.Point(233, 151)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 21)
        Me.Label12.TabIndex = 50
        Me.Label12.Text = "Y"
        '
        'Xマイナスボタン
        '
        Me.Xマイナスボタン.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Xマイナスボタン.Location = New System.Drawing.Point(185, 142)
        Me.Xマイナスボタン.Name = "Xマイナスボタン"
        Me.Xマイナスボタン.Size = New System.Drawing.Size(33, 39)
        Me.Xマイナスボタン.TabIndex = 49
        Me.Xマイナスボタン.TabStop = false
        Me.Xマイナスボタン.Text = "－"
        Me.Xマイナスボタン.UseVisualStyleBackColor = true
        '
        'Xプラスボタン
        '
        Me.Xプラスボタン.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Xプラスボタン.Location = New System.Drawing.Point(146, 142)
        Me.Xプラスボタン.Name = "Xプラスボタン"
        Me.Xプラスボタン.Size = New System.Drawing.Size(33, 39)
        Me.Xプラスボタン.TabIndex = 48
        Me.Xプラスボタン.TabStop = false
        Me.Xプラスボタン.Text = "＋"
        Me.Xプラスボタン.UseVisualStyleBackColor = true
        '
        'Xテキスト
        '
        Me.Xテキスト.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Xテキスト.Location = New System.Drawing.Point(53, 144)
        Me.Xテキスト.MaxLength = 9
        Me.Xテキスト.Name = "Xテキスト"
        Me.Xテキスト.Size = New System.Drawing.Size(87, 39)
        Me.Xテキスト.TabIndex = 47
        Me.Xテキスト.TabStop = false
        Me.Xテキスト.Text = "3"
        '
        'Label13
        '
        Me.Label13.AutoSize = true
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label13.Location = New System.Drawing.Point(15, 151)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 21)
        Me.Label13.TabIndex = 46
        Me.Label13.Text = "X"
        '
        '画像の場合ラベル
        '
        Me.画像の場合ラベル.AutoSize = true
        Me.画像の場合ラベル.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.画像の場合ラベル.Location = New System.Drawing.Point(92, 6)
        Me.画像の場合ラベル.Name = "画像の場合ラベル"
        Me.画像の場合ラベル.Size = New System.Drawing.Size(342, 21)
        Me.画像の場合ラベル.TabIndex = 45
        Me.画像の場合ラベル.Text = "画像の場合は大きさは変更できません"
        '
        '自動調整チェック
        '
        Me.自動調整チェック.AutoSize = true
        Me.自動調整チェック.Checked = true
        Me.自動調整チェック.CheckState = System.Windows.Forms.CheckState.Checked
        Me.自動調整チェック.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.自動調整チェック.Location = New System.Drawing.Point(6, 6)
        Me.自動調整チェック.Name = "自動調整チェック"
        Me.自動調整チェック.Size = New System.Drawing.Size(86, 19)
        Me.自動調整チェック.TabIndex = 44
        Me.自動調整チェック.TabStop = false
        Me.自動調整チェック.Text = "自動調整"
        Me.自動調整チェック.UseVisualStyleBackColor = true
        '
        '高さマイナスボタン
        '
        Me.高さマイナスボタン.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.高さマイナスボタン.Location = New System.Drawing.Point(419, 46)
        Me.高さマイナスボタン.Name = "高さマイナスボタン"
        Me.高さマイナスボタン.Size = New System.Drawing.Size(33, 39)
        Me.高さマイナスボタン.TabIndex = 43
        Me.高さマイナスボタン.TabStop = false
        Me.高さマイナスボタン.Text = "－"
        Me.高さマイナスボタン.UseVisualStyleBackColor = true
        '
        '高さプラスボタン
        '
        Me.高さプラスボタン.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.高さプラスボタン.Location = New System.Drawing.Point(380, 46)
        Me.高さプラスボタン.Name = "高さプラスボタン"
        Me.高さプラスボタン.Size = New System.Drawing.Size(33, 39)
        Me.高さプラスボタン.TabIndex = 42
        Me.高さプラスボタン.TabStop = false
        Me.高さプラスボタン.Text = "＋"
        Me.高さプラスボタン.UseVisualStyleBackColor = true
        '
        '高さテキスト
        '
        Me.高さテキスト.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.高さテキスト.Location = New System.Drawing.Point(287, 46)
        Me.高さテキスト.MaxLength = 9
        Me.高さテキスト.Name = "高さテキスト"
        Me.高さテキスト.Size = New System.Drawing.Size(87, 39)
        Me.高さテキスト.TabIndex = 41
        Me.高さテキスト.TabStop = false
        Me.高さテキスト.Text = "0"
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label11.Location = New System.Drawing.Point(233, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 21)
        Me.Label11.TabIndex = 40
        Me.Label11.Text = "高さ"
        '
        '幅マイナスボタン
        '
        Me.幅マイナスボタン.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.幅マイナスボタン.Location = New System.Drawing.Point(185, 46)
        Me.幅マイナスボタン.Name = "幅マイナスボタン"
        Me.幅マイナスボタン.Size = New System.Drawing.Size(33, 39)
        Me.幅マイナスボタン.TabIndex = 39
        Me.幅マイナスボタン.TabStop = false
        Me.幅マイナスボタン.Text = "－"
        Me.幅マイナスボタン.UseVisualStyleBackColor = true
        '
        '幅プラスボタン
        '
        Me.幅プラスボタン.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.幅プラスボタン.Location = New System.Drawing.Point(146, 46)
        Me.幅プラスボタン.Name = "幅プラスボタン"
        Me.幅プラスボタン.Size = New System.Drawing.Size(33, 39)
        Me.幅プラスボタン.TabIndex = 38
        Me.幅プラスボタン.TabStop = false
        Me.幅プラスボタン.Text = "＋"
        Me.幅プラスボタン.UseVisualStyleBackColor = true
        '
        '幅テキスト
        '
        Me.幅テキスト.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.幅テキスト.Location = New System.Drawing.Point(53, 48)
        Me.幅テキスト.MaxLength = 9
        Me.幅テキスト.Name = "幅テキスト"
        Me.幅テキスト.Size = New System.Drawing.Size(87, 39)
        Me.幅テキスト.TabIndex = 37
        Me.幅テキスト.TabStop = false
        Me.幅テキスト.Text = "0"
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label10.Location = New System.Drawing.Point(15, 55)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 21)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "幅"
        '
        '音声設定タブ
        '
        Me.音声設定タブ.BackColor = System.Drawing.SystemColors.Control
        Me.音声設定タブ.Controls.Add(Me.編集キャンセルボタン)
        Me.音声設定タブ.Controls.Add(Me.編集ボタン)
        Me.音声設定タブ.Controls.Add(Me.削除ボタン)
        Me.音声設定タブ.Controls.Add(Me.追加ボタン)
        Me.音声設定タブ.Controls.Add(Me.Label4)
        Me.音声設定タブ.Controls.Add(Me.使用頻度テキスト)
        Me.音声設定タブ.Controls.Add(Me.音声参照ボタン)
        Me.音声設定タブ.Controls.Add(Me.Label5)
        Me.音声設定タブ.Controls.Add(Me.音楽ファイルテキスト)
        Me.音声設定タブ.Controls.Add(Me.dgv再生音楽リスト)
        Me.音声設定タブ.Location = New System.Drawing.Point(4, 22)
        Me.音声設定タブ.Name = "音声設定タブ"
        Me.音声設定タブ.Padding = New System.Windows.Forms.Padding(3)
        Me.音声設定タブ.Size = New System.Drawing.Size(464, 404)
        Me.音声設定タブ.TabIndex = 2
        Me.音声設定タブ.Text = "音声設定"
        '
        '編集キャンセルボタン
        '
        Me.編集キャンセルボタン.Location = New System.Drawing.Point(78, 91)
        Me.編集キャンセルボタン.Name = "編集キャンセルボタン"
        Me.編集キャンセルボタン.Size = New System.Drawing.Size(95, 27)
        Me.編集キャンセルボタン.TabIndex = 21
        Me.編集キャンセルボタン.TabStop = false
        Me.編集キャンセルボタン.Text = "編集キャンセル"
        Me.編集キャンセルボタン.UseVisualStyleBackColor = true
        Me.編集キャンセルボタン.Visible = false
        '
        '編集ボタン
        '
        Me.編集ボタン.Location = New System.Drawing.Point(9, 91)
        Me.編集ボタン.Name = "編集ボタン"
        Me.編集ボタン.Size = New System.Drawing.Size(63, 27)
        Me.編集ボタン.TabIndex = 20
        Me.編集ボタン.TabStop = false
        Me.編集ボタン.Text = "編集"
        Me.編集ボタン.UseVisualStyleBackColor = true
        Me.編集ボタン.Visible = false
        '
        '削除ボタン
        '
        Me.削除ボタン.Location = New System.Drawing.Point(389, 91)
        Me.削除ボタン.Name = "削除ボタン"
        Me.削除ボタン.Size = New System.Drawing.Size(63, 27)
        Me.削除ボタン.TabIndex = 18
        Me.削除ボタン.TabStop = false
        Me.削除ボタン.Text = "削除"
        Me.削除ボタン.UseVisualStyleBackColor = true
        '
        '追加ボタン
        '
        Me.追加ボタン.Location = New System.Drawing.Point(389, 45)
        Me.追加ボタン.Name = "追加ボタン"
        Me.追加ボタン.Size = New System.Drawing.Size(63, 27)
        Me.追加ボタン.TabIndex = 17
        Me.追加ボタン.TabStop = false
        Me.追加ボタン.Text = "追加"
        Me.追加ボタン.UseVisualStyleBackColor = true
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label4.Location = New System.Drawing.Point(23, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 21)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "再生頻度"
        '
        '使用頻度テキスト
        '
        Me.使用頻度テキスト.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.使用頻度テキスト.Location = New System.Drawing.Point(127, 41)
        Me.使用頻度テキスト.Name = "使用頻度テキスト"
        Me.使用頻度テキスト.Size = New System.Drawing.Size(69, 28)
        Me.使用頻度テキスト.TabIndex = 16
        Me.使用頻度テキスト.TabStop = false
        '
        '音声参照ボタン
        '
        Me.音声参照ボタン.Location = New System.Drawing.Point(389, 7)
        Me.音声参照ボタン.Name = "音声参照ボタン"
        Me.音声参照ボタン.Size = New System.Drawing.Size(63, 27)
        Me.音声参照ボタン.TabIndex = 15
        Me.音声参照ボタン.TabStop = false
        Me.音声参照ボタン.Text = "参照"
        Me.音声参照ボタン.UseVisualStyleBackColor = true
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(116, 21)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "音楽ファイル"
        '
        '音楽ファイルテキスト
        '
        Me.音楽ファイルテキスト.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.音楽ファイルテキスト.Location = New System.Drawing.Point(127, 7)
        Me.音楽ファイルテキスト.Name = "音楽ファイルテキスト"
        Me.音楽ファイルテキスト.Size = New System.Drawing.Size(248, 28)
        Me.音楽ファイルテキスト.TabIndex = 14
        Me.音楽ファイルテキスト.TabStop = false
        '
        'dgv再生音楽リスト
        '
        Me.dgv再生音楽リスト.AllowUserToAddRows = false
        Me.dgv再生音楽リスト.AllowUserToDeleteRows = false
        Me.dgv再生音楽リスト.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv再生音楽リスト.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.使用, Me.音楽ファイル名フルパス, Me.音楽ファイル名, Me.再生の出やすさ})
        Me.dgv再生音楽リスト.Location = New System.Drawing.Point(9, 137)
        Me.dgv再生音楽リスト.MultiSelect = false
        Me.dgv再生音楽リスト.Name = "dgv再生音楽リスト"
        Me.dgv再生音楽リスト.RowTemplate.Height = 21
        Me.dgv再生音楽リスト.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv再生音楽リスト.Size = New System.Drawing.Size(421, 252)
        Me.dgv再生音楽リスト.TabIndex = 19
        Me.dgv再生音楽リスト.TabStop = false
        '
        '使用
        '
        Me.使用.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.使用.HeaderText = "使用"
        Me.使用.Name = "使用"
        Me.使用.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.使用.Width = 32
        '
        '音楽ファイル名フルパス
        '
        Me.音楽ファイル名フルパス.HeaderText = "音楽ファイル名フルパス"
        Me.音楽ファイル名フルパス.Name = "音楽ファイル名フルパス"
        Me.音楽ファイル名フルパス.ReadOnly = true
        Me.音楽ファイル名フルパス.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.音楽ファイル名フルパス.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.音楽ファイル名フルパス.Visible = false
        '
        '音楽ファイル名
        '
        Me.音楽ファイル名.HeaderText = "音楽ファイル名"
        Me.音楽ファイル名.Name = "音楽ファイル名"
        Me.音楽ファイル名.ReadOnly = true
        Me.音楽ファイル名.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.音楽ファイル名.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.音楽ファイル名.Width = 200
        '
        '再生の出やすさ
        '
        Me.再生の出やすさ.HeaderText = "再生頻度"
        Me.再生の出やすさ.Name = "再生の出やすさ"
        Me.再生の出やすさ.ReadOnly = true
        Me.再生の出やすさ.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        '目標設定タブ
        '
        Me.目標設定タブ.BackColor = System.Drawing.SystemColors.Control
        Me.目標設定タブ.Controls.Add(Me.サウンドリセットボタン)
        Me.目標設定タブ.Controls.Add(Me.目標使用フラグチェック)
        Me.目標設定タブ.Controls.Add(Me.Label7)
        Me.目標設定タブ.Controls.Add(Me.目標参照ボタン)
        Me.目標設定タブ.Controls.Add(Me.目標音楽テキスト)
        Me.目標設定タブ.Controls.Add(Me.目標テキスト)
        Me.目標設定タブ.Controls.Add(Me.Label8)
        Me.目標設定タブ.Location = New System.Drawing.Point(4, 22)
        Me.目標設定タブ.Name = "目標設定タブ"
        Me.目標設定タブ.Padding = New System.Windows.Forms.Padding(3)
        Me.目標設定タブ.Size = New System.Drawing.Size(464, 404)
        Me.目標設定タブ.TabIndex = 3
        Me.目標設定タブ.Text = "目標設定"
        '
        'サウンドリセットボタン
        '
        Me.サウンドリセットボタン.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.サウンドリセットボタン.Location = New System.Drawing.Point(334, 209)
        Me.サウンドリセットボタン.Name = "サウンドリセットボタン"
        Me.サウンドリセットボタン.Size = New System.Drawing.Size(78, 39)
        Me.サウンドリセットボタン.TabIndex = 27
        Me.サウンドリセットボタン.TabStop = false
        Me.サウンドリセットボタン.Text = "リセット"
        Me.サウンドリセットボタン.UseVisualStyleBackColor = true
        '
        '目標使用フラグチェック
        '
        Me.目標使用フラグチェック.AutoSize = true
        Me.目標使用フラグチェック.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.目標使用フラグチェック.Location = New System.Drawing.Point(9, 25)
        Me.目標使用フラグチェック.Name = "目標使用フラグチェック"
        Me.目標使用フラグチェック.Size = New System.Drawing.Size(170, 25)
        Me.目標使用フラグチェック.TabIndex = 23
        Me.目標使用フラグチェック.TabStop = false
        Me.目標使用フラグチェック.Text = "目標設定を使う"
        Me.目標使用フラグチェック.UseVisualStyleBackColor = true
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(266, 31)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "再生するサウンドファイル"
        '
        '目標参照ボタン
        '
        Me.目標参照ボタン.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.目標参照ボタン.Location = New System.Drawing.Point(334, 164)
        Me.目標参照ボタン.Name = "目標参照ボタン"
        Me.目標参照ボタン.Size = New System.Drawing.Size(78, 39)
        Me.目標参照ボタン.TabIndex = 26
        Me.目標参照ボタン.TabStop = false
        Me.目標参照ボタン.Text = "参照"
        Me.目標参照ボタン.UseVisualStyleBackColor = true
        '
        '目標音楽テキスト
        '
        Me.目標音楽テキスト.Enabled = false
        Me.目標音楽テキスト.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.目標音楽テキスト.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.目標音楽テキスト.Location = New System.Drawing.Point(9, 162)
        Me.目標音楽テキスト.Name = "目標音楽テキスト"
        Me.目標音楽テキスト.Size = New System.Drawing.Size(319, 39)
        Me.目標音楽テキスト.TabIndex = 25
        Me.目標音楽テキスト.TabStop = false
        '
        '目標テキスト
        '
        Me.目標テキスト.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.目標テキスト.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.目標テキスト.Location = New System.Drawing.Point(275, 63)
        Me.目標テキスト.Name = "目標テキスト"
        Me.目標テキスト.Size = New System.Drawing.Size(118, 39)
        Me.目標テキスト.TabIndex = 24
        Me.目標テキスト.TabStop = false
        Me.目標テキスト.Text = "0"
        Me.目標テキスト.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 66)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(266, 31)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "目標を入力してください。"
        '
        'ファンファーレ指定
        '
        Me.ファンファーレ指定.FileName = "ファンファーレ指定"
        Me.ファンファーレ指定.Filter = "音楽ファイル|*.mp3;*.wav;*.m4a|すべてのファイル|*.*"
        Me.ファンファーレ指定.InitialDirectory = ".\sound"
        Me.ファンファーレ指定.Title = "ファンファーレ指定"
        '
        '表示位置リセットボタン
        '
        Me.表示位置リセットボタン.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.表示位置リセットボタン.Location = New System.Drawing.Point(359, 189)
        Me.表示位置リセットボタン.Name = "表示位置リセットボタン"
        Me.表示位置リセットボタン.Size = New System.Drawing.Size(99, 39)
        Me.表示位置リセットボタン.TabIndex = 55
        Me.表示位置リセットボタン.TabStop = false
        Me.表示位置リセットボタン.Text = "リセット"
        Me.表示位置リセットボタン.UseVisualStyleBackColor = true
        '
        '各種設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 12!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(496, 500)
        Me.ControlBox = false
        Me.Controls.Add(Me.設定タブ)
        Me.Controls.Add(Me.キャンセル)
        Me.Controls.Add(Me.決定)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = true
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "各種設定"
        Me.Text = "設定"
        Me.TopMost = true
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.設定タブ.ResumeLayout(false)
        Me.表示設定タブ.ResumeLayout(false)
        Me.表示設定タブ.PerformLayout
        Me.フォント設定タブ.ResumeLayout(false)
        Me.フォント設定タブ.PerformLayout
        CType(Me.プレビュー画面,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.不透明度バー,System.ComponentModel.ISupportInitialize).EndInit
        Me.表示調整タブ.ResumeLayout(false)
        Me.表示調整タブ.PerformLayout
        Me.音声設定タブ.ResumeLayout(false)
        Me.音声設定タブ.PerformLayout
        CType(Me.dgv再生音楽リスト,System.ComponentModel.ISupportInitialize).EndInit
        Me.目標設定タブ.ResumeLayout(false)
        Me.目標設定タブ.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents 単位テキスト As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents 決定 As System.Windows.Forms.Button
    Friend WithEvents キャンセル As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents 頭テキスト As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents マイナスボタン As System.Windows.Forms.Button
    Friend WithEvents プラスボタン As System.Windows.Forms.Button
    Friend WithEvents 最大桁数テキスト As System.Windows.Forms.TextBox
    Friend WithEvents 画像ファイル参照 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents 設定タブ As System.Windows.Forms.TabControl
    Friend WithEvents 表示設定タブ As System.Windows.Forms.TabPage
    Friend WithEvents フォント設定タブ As System.Windows.Forms.TabPage
    Friend WithEvents フォーマット３ラジオ As System.Windows.Forms.RadioButton
    Friend WithEvents フォーマット２ラジオ As System.Windows.Forms.RadioButton
    Friend WithEvents フォーマット１ラジオ As System.Windows.Forms.RadioButton
    Friend WithEvents フォーマットラベル As System.Windows.Forms.Label
    Friend WithEvents 縁色設定ボタン As System.Windows.Forms.Button
    Friend WithEvents フォント設定ボタン As System.Windows.Forms.Button
    Friend WithEvents 画像注意ラベル As System.Windows.Forms.Label
    Friend WithEvents 画像注意ラベル２ As System.Windows.Forms.Label
    Friend WithEvents 音声設定タブ As System.Windows.Forms.TabPage
    Friend WithEvents 編集キャンセルボタン As System.Windows.Forms.Button
    Friend WithEvents 編集ボタン As System.Windows.Forms.Button
    Friend WithEvents 削除ボタン As System.Windows.Forms.Button
    Friend WithEvents 追加ボタン As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents 使用頻度テキスト As System.Windows.Forms.TextBox
    Friend WithEvents 音声参照ボタン As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents 音楽ファイルテキスト As System.Windows.Forms.TextBox
    Friend WithEvents dgv再生音楽リスト As System.Windows.Forms.DataGridView
    Friend WithEvents 使用 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents 音楽ファイル名フルパス As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 音楽ファイル名 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 再生の出やすさ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ファンファーレ指定 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents 目標設定タブ As System.Windows.Forms.TabPage
    Friend WithEvents 目標使用フラグチェック As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents 目標参照ボタン As System.Windows.Forms.Button
    Friend WithEvents 目標音楽テキスト As System.Windows.Forms.TextBox
    Friend WithEvents 目標テキスト As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents 不透明度バー As System.Windows.Forms.TrackBar
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents 不透明度テキスト As System.Windows.Forms.TextBox
    Private WithEvents プレビュー画面 As System.Windows.Forms.PictureBox
    Friend WithEvents 背景透明フラグ As System.Windows.Forms.CheckBox
    Friend WithEvents 背景色設定ボタン As System.Windows.Forms.Button
    Friend WithEvents 表示調整タブ As System.Windows.Forms.TabPage
    Friend WithEvents 縁無しチェック As System.Windows.Forms.CheckBox
    Friend WithEvents 参照ボタン As System.Windows.Forms.Button
    Friend WithEvents 背景フラグチェック As System.Windows.Forms.CheckBox
    Friend WithEvents 背景画テキスト As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents 縁幅マイナスボタン As System.Windows.Forms.Button
    Friend WithEvents 縁幅プラスボタン As System.Windows.Forms.Button
    Friend WithEvents 縁幅テキスト As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Yマイナスボタン As System.Windows.Forms.Button
    Friend WithEvents Yプラスボタン As System.Windows.Forms.Button
    Friend WithEvents Yテキスト As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Xマイナスボタン As System.Windows.Forms.Button
    Friend WithEvents Xプラスボタン As System.Windows.Forms.Button
    Friend WithEvents Xテキスト As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents 画像の場合ラベル As System.Windows.Forms.Label
    Friend WithEvents 自動調整チェック As System.Windows.Forms.CheckBox
    Friend WithEvents 高さマイナスボタン As System.Windows.Forms.Button
    Friend WithEvents 高さプラスボタン As System.Windows.Forms.Button
    Friend WithEvents 高さテキスト As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents 幅マイナスボタン As System.Windows.Forms.Button
    Friend WithEvents 幅プラスボタン As System.Windows.Forms.Button
    Friend WithEvents 幅テキスト As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents 画像リセット As System.Windows.Forms.Button
    Friend WithEvents サウンドリセットボタン As System.Windows.Forms.Button
    Friend WithEvents 表示位置リセットボタン As System.Windows.Forms.Button
End Class
