' Stand-in for the Windows Media Player ActiveX control (a device, not to be had here).
' It makes no sound: Play writes one line "play <FileName>" to standard error.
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
        Public Property FileName As String = ""
        Public Property AutoStart As Boolean
        Public Property AutoRewind As Boolean
        Public Property PlayState As MediaPlayer.MPPlayStateConstants = MediaPlayer.MPPlayStateConstants.mpStopped

        Public Sub Play()
            PlayState = MediaPlayer.MPPlayStateConstants.mpPlaying
            Console.Error.WriteLine("play " & FileName)
        End Sub

        Public Sub [Stop]()
            PlayState = MediaPlayer.MPPlayStateConstants.mpStopped
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
