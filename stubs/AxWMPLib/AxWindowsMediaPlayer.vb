' Stand-in for the Windows Media Player ActiveX control (AxWMPLib), which can't be had off Windows.
' It holds only what メイン calls. There is no audio device here: setting URL while settings.autoStart
' is True "plays" the file by writing one line naming it to standard output.
Namespace AxWMPLib
    Public Class AxWindowsMediaPlayer
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private m_URL As String = ""

        Public Property OcxState As System.Windows.Forms.AxHost.State
        Public ReadOnly Property settings As New PlayerSettings

        Public Property URL As String
            Get
                Return m_URL
            End Get
            Set(value As String)
                m_URL = value
                If settings.autoStart Then
                    System.Console.WriteLine("play: " & value)
                End If
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Class PlayerSettings
            Public Property autoStart As Boolean
        End Class
    End Class
End Namespace
