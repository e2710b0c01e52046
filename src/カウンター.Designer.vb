<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class カウンター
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
        Me.背景画表示領域 = New System.Windows.Forms.PictureBox()
        CType(Me.背景画表示領域, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '背景画表示領域
        '
        Me.背景画表示領域.Dock = System.Windows.Forms.DockStyle.Fill
        Me.背景画表示領域.Location = New System.Drawing.Point(0, 0)
        Me.背景画表示領域.Name = "背景画表示領域"
        Me.背景画表示領域.Size = New System.Drawing.Size(245, 36)
        Me.背景画表示領域.TabIndex = 0
        Me.背景画表示領域.TabStop = False
        '
        'カウンター
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(245, 36)
        Me.Controls.Add(Me.背景画表示領域)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "カウンター"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "カウンター"
        Me.TopMost = True
        CType(Me.背景画表示領域, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents 背景画表示領域 As System.Windows.Forms.PictureBox
End Class
