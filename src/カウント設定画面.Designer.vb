<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class カウント設定画面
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
        Me.カウントテキスト = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.キャンセル = New System.Windows.Forms.Button
        Me.決定 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'カウントテキスト
        '
        Me.カウントテキスト.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.カウントテキスト.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.カウントテキスト.Location = New System.Drawing.Point(202, 43)
        Me.カウントテキスト.Name = "カウントテキスト"
        Me.カウントテキスト.Size = New System.Drawing.Size(118, 39)
        Me.カウントテキスト.TabIndex = 26
        Me.カウントテキスト.Text = "0"
        Me.カウントテキスト.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(308, 31)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "カウント数を入力してください"
        '
        'キャンセル
        '
        Me.キャンセル.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.キャンセル.Location = New System.Drawing.Point(202, 109)
        Me.キャンセル.Name = "キャンセル"
        Me.キャンセル.Size = New System.Drawing.Size(122, 31)
        Me.キャンセル.TabIndex = 30
        Me.キャンセル.Text = "キャンセル"
        Me.キャンセル.UseVisualStyleBackColor = True
        '
        '決定
        '
        Me.決定.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.決定.Location = New System.Drawing.Point(74, 109)
        Me.決定.Name = "決定"
        Me.決定.Size = New System.Drawing.Size(122, 31)
        Me.決定.TabIndex = 29
        Me.決定.Text = "決定"
        Me.決定.UseVisualStyleBackColor = True
        '
        'カウント設定画面
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(328, 152)
        Me.Controls.Add(Me.キャンセル)
        Me.Controls.Add(Me.決定)
        Me.Controls.Add(Me.カウントテキスト)
        Me.Controls.Add(Me.Label8)
        Me.KeyPreview = True
        Me.Name = "カウント設定画面"
        Me.Text = "カウント設定画面"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents カウントテキスト As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents キャンセル As System.Windows.Forms.Button
    Friend WithEvents 決定 As System.Windows.Forms.Button
End Class
