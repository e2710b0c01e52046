<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class メイン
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(メイン))
        Me.マイナス = New System.Windows.Forms.Button()
        Me.プラス = New System.Windows.Forms.Button()
        Me.カウンタ種類 = New System.Windows.Forms.ComboBox()
        Me.追加 = New System.Windows.Forms.Button()
        Me.表示 = New System.Windows.Forms.Button()
        Me.リセット = New System.Windows.Forms.Button()
        Me.右クリックメニュー = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.カウント設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.設定 = New System.Windows.Forms.Button()
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.不透明度バー = New System.Windows.Forms.TrackBar()
        Me.右クリックメニュー.SuspendLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.不透明度バー, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'マイナス
        '
        Me.マイナス.Location = New System.Drawing.Point(160, 80)
        Me.マイナス.Name = "マイナス"
        Me.マイナス.Size = New System.Drawing.Size(57, 31)
        Me.マイナス.TabIndex = 9
        Me.マイナス.TabStop = False
        Me.マイナス.Text = "ー"
        Me.マイナス.UseVisualStyleBackColor = True
        '
        'プラス
        '
        Me.プラス.Location = New System.Drawing.Point(85, 80)
        Me.プラス.Name = "プラス"
        Me.プラス.Size = New System.Drawing.Size(57, 31)
        Me.プラス.TabIndex = 8
        Me.プラス.Text = "＋"
        Me.プラス.UseVisualStyleBackColor = True
        '
        'カウンタ種類
        '
        Me.カウンタ種類.FormattingEnabled = True
        Me.カウンタ種類.Location = New System.Drawing.Point(12, 12)
        Me.カウンタ種類.Name = "カウンタ種類"
        Me.カウンタ種類.Size = New System.Drawing.Size(158, 20)
        Me.カウンタ種類.TabIndex = 1
        Me.カウンタ種類.TabStop = False
        '
        '追加
        '
        Me.追加.Location = New System.Drawing.Point(180, 6)
        Me.追加.Name = "追加"
        Me.追加.Size = New System.Drawing.Size(37, 31)
        Me.追加.TabIndex = 2
        Me.追加.TabStop = False
        Me.追加.Text = "追加"
        Me.追加.UseVisualStyleBackColor = True
        '
        '表示
        '
        Me.表示.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.表示.Location = New System.Drawing.Point(12, 80)
        Me.表示.Name = "表示"
        Me.表示.Size = New System.Drawing.Size(57, 31)
        Me.表示.TabIndex = 7
        Me.表示.TabStop = False
        Me.表示.Text = "開"
        Me.表示.UseVisualStyleBackColor = True
        '
        'リセット
        '
        Me.リセット.Location = New System.Drawing.Point(12, 43)
        Me.リセット.Name = "リセット"
        Me.リセット.Size = New System.Drawing.Size(98, 31)
        Me.リセット.TabIndex = 5
        Me.リセット.TabStop = False
        Me.リセット.Text = "リセット"
        Me.リセット.UseVisualStyleBackColor = True
        '
        '右クリックメニュー
        '
        Me.右クリックメニュー.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.カウント設定ToolStripMenuItem})
        Me.右クリックメニュー.Name = "右クリックメニュー"
        Me.右クリックメニュー.Size = New System.Drawing.Size(149, 26)
        '
        'カウント設定ToolStripMenuItem
        '
        Me.カウント設定ToolStripMenuItem.Name = "カウント設定ToolStripMenuItem"
        Me.カウント設定ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.カウント設定ToolStripMenuItem.Text = "カウント設定"
        '
        '設定
        '
        Me.設定.Location = New System.Drawing.Point(116, 43)
        Me.設定.Name = "設定"
        Me.設定.Size = New System.Drawing.Size(98, 31)
        Me.設定.TabIndex = 6
        Me.設定.TabStop = False
        Me.設定.Text = "設定"
        Me.設定.UseVisualStyleBackColor = True
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(12, 6)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(75, 23)
        Me.AxWindowsMediaPlayer1.TabIndex = 10
        Me.AxWindowsMediaPlayer1.Visible = False
        '
        '不透明度バー
        '
        Me.不透明度バー.Location = New System.Drawing.Point(5, 117)
        Me.不透明度バー.Maximum = 100
        Me.不透明度バー.Name = "不透明度バー"
        Me.不透明度バー.Size = New System.Drawing.Size(212, 45)
        Me.不透明度バー.TabIndex = 23
        Me.不透明度バー.TabStop = False
        Me.不透明度バー.Value = 20
        '
        'メイン
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(226, 164)
        Me.ContextMenuStrip = Me.右クリックメニュー
        Me.Controls.Add(Me.不透明度バー)
        Me.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.Controls.Add(Me.設定)
        Me.Controls.Add(Me.リセット)
        Me.Controls.Add(Me.表示)
        Me.Controls.Add(Me.追加)
        Me.Controls.Add(Me.カウンタ種類)
        Me.Controls.Add(Me.マイナス)
        Me.Controls.Add(Me.プラス)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "メイン"
        Me.Text = "メイン"
        Me.TopMost = True
        Me.右クリックメニュー.ResumeLayout(False)
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.不透明度バー, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents マイナス As System.Windows.Forms.Button
    Friend WithEvents プラス As System.Windows.Forms.Button
    Friend WithEvents カウンタ種類 As System.Windows.Forms.ComboBox
    Friend WithEvents 追加 As System.Windows.Forms.Button
    Friend WithEvents 表示 As System.Windows.Forms.Button
    Friend WithEvents リセット As System.Windows.Forms.Button
    Friend WithEvents 右クリックメニュー As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents カウント設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 設定 As System.Windows.Forms.Button
    Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents 不透明度バー As System.Windows.Forms.TrackBar

End Class
