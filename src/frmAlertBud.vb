''' <summary>
''' Shows a reminder whose caption and text come from BudText and whose time comes from BudTime,
''' then keeps nagging: a 30-second timer re-activates the form and replays BudSoundName through mp1
''' whenever playback has stopped. Sound needs both the PlaySounds flag and the checkbox, and
''' unchecking stops playback at once.
''' </summary>
Public Class frmAlertBud

    Private Sub frmAlertBud_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Activate()
        Me.Text = BudText
        Me.lblTime.Text = BudTime
        Me.lblText.Text = BudText

        ' The interval is in milliseconds, so 30000 gives a tick every 30 seconds.
        TimerRptSound.Interval = 30000
        TimerRptSound.Start()
        If PlaySounds Then
            If ckPlaySoundBud.Checked Then
                Try
                    mp1.AutoStart = True
                    mp1.AutoRewind = False
                    mp1.FileName = BudSoundName
                    mp1.Play()
                Catch ex As Exception

                End Try

            End If
        Else
            ' Clearing the box also fires ckPlaySoundBud_CheckedChanged, which stops mp1, and it
            ' keeps the timer's check false.
            ckPlaySoundBud.Checked = False
            ckPlaySoundBud.Enabled = False
        End If
    End Sub
    Private Sub TimerRptSound_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRptSound.Tick
        Me.Activate()
        ' Replays only when the player reports mpStopped, so a sound that is still playing is not
        ' restarted.
        If PlaySounds Then
            If ckPlaySoundBud.Checked Then
                'and then play the sound if not playing
                If mp1.PlayState = MediaPlayer.MPPlayStateConstants.mpStopped Then
                    Try
                        mp1.AutoStart = True
                        mp1.AutoRewind = False
                        mp1.FileName = BudSoundName
                        mp1.Play()
                    Catch ex As Exception

                    End Try

                End If
            End If
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub ckPlaySoundBud_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckPlaySoundBud.CheckedChanged
        ' Stopping leaves mp1 in mpStopped, but the timer won't replay while the box stays
        ' unchecked.
        If Not Me.ckPlaySoundBud.Checked = True Then
            Me.mp1.Stop()
        End If
    End Sub
End Class
