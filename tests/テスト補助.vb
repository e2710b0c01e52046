Imports System.Reflection
Imports System.Text
Imports System.Text.RegularExpressions

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as part.exe runs it: メイン on its own ini\COUNTER.ini beside the host, fresh for
''' every test, with the forms the program opened closed afterwards.
''' </summary>
Public MustInherit Class 画面テスト
    Implements IDisposable

    Protected Shared ReadOnly iniフォルダ As String = Path.Combine(Application.StartupPath, "ini")
    Protected Shared ReadOnly iniファイル As String = Path.Combine(iniフォルダ, "COUNTER.ini")
    Protected Shared ReadOnly SJIS As Encoding = Encoding.GetEncoding("shift_jis")
    Protected f As メイン

    Protected Sub New()
        If Directory.Exists(iniフォルダ) Then Directory.Delete(iniフォルダ, True)
        File.Delete("CustomColor.dat")
    End Sub

    ''' <summary>Starts メイン, on the given ini text when there is one.</summary>
    Protected Sub 起動(Optional ini As String = Nothing)
        If ini IsNot Nothing Then
            Directory.CreateDirectory(iniフォルダ)
            File.WriteAllText(iniファイル, ini.Replace(vbLf, vbCrLf), SJIS)
        End If
        f = New メイン
        f.Show()
        Application.DoEvents()
    End Sub

    Protected Function ini内容() As String
        Return File.ReadAllText(iniファイル, SJIS)
    End Function

    ''' <summary>The value of key in section [type] of ini\COUNTER.ini, or Nothing.</summary>
    Protected Function ini値(type As String, key As String) As String
        Dim m = Regex.Match(ini内容(), "\[" & Regex.Escape(type) & "\]\r\n([^\[]*?\r\n)??" & key & "=([^\r\n]*)")
        Return If(m.Success, m.Groups(2).Value, Nothing)
    End Function

    Protected Shared Function 非公開(obj As Object, name As String) As Object
        Return obj.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(obj)
    End Function

    ''' <summary>The counter window メイン holds now.</summary>
    Protected Function 表示中() As カウンター
        Return 非公開(f, "_m_カウンター")
    End Function

    Protected Function 設定画面() As 各種設定
        Return 非公開(f, "_m_各種設定")
    End Function

    ''' <summary>The text the counter window draws.</summary>
    Protected Function 表示文字列() As String
        Return GetType(カウンター).GetMethod("表示文字列", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(表示中(), Nothing)
    End Function

    ''' <summary>Raises a control's event as the user's action does (Scroll, KeyPress, Validated, DoubleClick).</summary>
    Protected Shared Sub 起こす(ctl As Control, name As String, e As EventArgs)
        ctl.GetType().GetMethod("On" & name, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(ctl, {e})
    End Sub

    ''' <summary>Acts on the next modal window whose type name is typeName, once it is shown.</summary>
    Protected Shared Sub 開いたら(typeName As String, act As Action(Of Form))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each w As Form In Application.OpenForms
                    If w.GetType().Name = typeName AndAlso w.Visible Then
                        timer.Dispose()
                        act(w)
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
    End Sub

    ''' <summary>Every control inside w.</summary>
    Protected Shared Function 子(w As Control) As IEnumerable(Of Control)
        Return w.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(子(c)))
    End Function

    ''' <summary>Types text into box key by key, as the keyboard does.</summary>
    Protected Shared Sub 打つ(box As TextBox, text As String)
        For Each c In text
            box.GetType().GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {Message.Create(box.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)})
        Next
    End Sub

    Protected Shared Sub 押す(w As Form, text As String)
        子(w).OfType(Of Button).First(Function(b) b.Text = text).PerformClick()
    End Sub

    ''' <summary>A file that exists, for an image (a 61 x 23 PNG) or a sound.</summary>
    Protected Shared Function 一時ファイル() As String
        Dim name = Path.GetTempFileName()
        Using bmp As New Bitmap(61, 23)
            bmp.Save(name, Imaging.ImageFormat.Png)
        End Using
        Return name
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each w As Form In Application.OpenForms.Cast(Of Form).ToList()
            w.Dispose()
        Next
    End Sub
End Class
