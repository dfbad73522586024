' Stand-in for the Windows Media Player ActiveX control (a device, not to be had here).
' It makes no sound: a start, by Play or by setting FileName while AutoStart is on, writes one line
' "play <FileName>" to standard error, and the playback then lasts a second, after which PlayState
' reads mpStopped as at the end of a file.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace MediaPlayer
    Public Enum MPPlayStateConstants
        mpStopped = 0
        mpPaused = 1
        mpPlaying = 2
    End Enum
End Namespace

Namespace AxMediaPlayer
    Public Class AxMediaPlayer
        Inherits Control
        Implements ISupportInitialize

        Public Property OcxState As AxHost.State
        Public Property AutoStart As Boolean = True
        Public Property AutoRewind As Boolean
        Private File As String = ""
        Private PlayingUntil As Date

        Public Property FileName As String
            Get
                Return File
            End Get
            Set(ByVal Value As String)
                File = Value
                [Stop]()
                If AutoStart Then Play()
            End Set
        End Property

        Public ReadOnly Property PlayState As MediaPlayer.MPPlayStateConstants
            Get
                Return If(Now < PlayingUntil, MediaPlayer.MPPlayStateConstants.mpPlaying, MediaPlayer.MPPlayStateConstants.mpStopped)
            End Get
        End Property

        Public Sub Play()
            If PlayState = MediaPlayer.MPPlayStateConstants.mpPlaying Then Exit Sub
            PlayingUntil = Now.AddSeconds(1)
            Console.Error.WriteLine("play " & FileName)
        End Sub

        Public Sub [Stop]()
            PlayingUntil = Date.MinValue
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
