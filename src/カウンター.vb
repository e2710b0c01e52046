''' <summary>
''' The window that shows the count: 頭, the number as フォーマット says and 単位, drawn the way 各種設定's
''' preview draws its example. Callers set the properties one by one and then call Refresh; the redraw
''' applies the values current then.
''' </summary>
Public Class カウンター
    ''' <summary>
    ''' Raised when the counter changed its own size, so that 各種設定's size fields follow it.
    ''' </summary>
    Public Event 変更()
    Public Property cnt As Integer
    Public Property カウントフォント As Font
    Public Property カラー As Color
    Public Property 縁色 As Color
    Public Property 縁無し As Boolean
    Public Property 縁幅 As Double
    Public Property バックカラー As Color
    Public Property 背景透明 As Boolean
    Public Property 単位 As String
    Public Property 頭 As String
    Public Property フォーマット As Integer
    Public Property 最大桁数 As Integer
    Public Property 背景フラグ As Boolean
    Public Property 背景画 As String
    Public Property 不透明度 As Integer
    Public Property 大きさ自動設定 As Boolean
    Public Property カウンター幅 As Integer
    Public Property カウンター高さ As Integer
    Public Property カウンターX As Integer
    Public Property カウンターY As Integer
    ''' <summary>
    ''' The file whose image 背景画表示領域 holds, so that it is read once and not on every paint.
    ''' </summary>
    Private 表示中背景画 As String
    Private ドラッグ開始 As Point

    Public Sub 不透明度設定()
        Me.Opacity = 不透明度 / 100
    End Sub

    ''' <summary>
    ''' Format 1 (and -1) pads with zeros to 最大桁数 digits, 2 pads with spaces, 3 shows the number as
    ''' it is.
    ''' </summary>
    Private Function 表示文字列() As String
        Select Case フォーマット
            Case 2
                Return 頭 & cnt.ToString().PadLeft(最大桁数) & 単位
            Case 3
                Return 頭 & cnt.ToString() & 単位
            Case Else
                Return 頭 & cnt.ToString("D" & 最大桁数) & 単位
        End Select
    End Function

    Private Sub 背景画表示領域_Paint(sender As Object, e As PaintEventArgs) Handles 背景画表示領域.Paint
        Dim textBuf As String = 表示文字列()
        Dim 新サイズ As Size
        If 背景フラグ AndAlso System.IO.File.Exists(背景画) Then
            ' 画像の場合は大きさは変更できません: the counter takes the image's size.
            If 表示中背景画 <> 背景画 Then
                背景画表示領域.Image = Image.FromFile(背景画)
                表示中背景画 = 背景画
            End If
            新サイズ = 背景画表示領域.Image.Size
        Else
            If 表示中背景画 IsNot Nothing Then
                背景画表示領域.Image = Nothing
                表示中背景画 = Nothing
            End If
            If 大きさ自動設定 Then
                新サイズ = Size.Ceiling(e.Graphics.MeasureString(textBuf, カウントフォント))
            Else
                新サイズ = New Size(カウンター幅, カウンター高さ)
            End If
        End If
        背景画表示領域.BackColor = バックカラー
        Me.TransparencyKey = If(背景透明, バックカラー, Color.Empty)
        If Me.Size <> 新サイズ Then
            Me.Size = 新サイズ
            RaiseEvent 変更()
        End If

        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        e.Graphics.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        Using gr As New Drawing2D.GraphicsPath, pen As New Pen(縁色, CSng(縁幅)), brush As New SolidBrush(カラー)
            gr.AddString(textBuf, カウントフォント.FontFamily, カウントフォント.Style,
                カウントフォント.SizeInPoints, New Point(カウンターX, カウンターY), StringFormat.GenericDefault)
            If Not 縁無し Then
                e.Graphics.DrawPath(pen, gr)
            End If
            e.Graphics.FillPath(brush, gr)
        End Using
    End Sub

    Private Sub 背景画表示領域_MouseDown(sender As Object, e As MouseEventArgs) Handles 背景画表示領域.MouseDown
        If e.Button = MouseButtons.Left Then
            ドラッグ開始 = e.Location
        End If
    End Sub

    Private Sub 背景画表示領域_MouseMove(sender As Object, e As MouseEventArgs) Handles 背景画表示領域.MouseMove
        If e.Button = MouseButtons.Left Then
            Me.Left += e.X - ドラッグ開始.X
            Me.Top += e.Y - ドラッグ開始.Y
        End If
    End Sub
End Class
