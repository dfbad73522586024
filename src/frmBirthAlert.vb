''' <summary>
''' Shows a birthday reminder for BirthName and BirthDate, picks the caption by comparing today's
''' day and month with BirthDate and by the UI culture, then plays birthday.wav when PlaySounds is
''' set. Captions are set only for en-US, cs-CZ and ru-RU, so any other culture keeps the designer
''' caption.
''' </summary>
Public Class frmBirthAlert

    Private Sub frmBirthAlert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lblName.Text = BirthName
        Me.lblBirthDate.Text = BirthDate
        'set the form text
        If CDate(Now.ToShortDateString).Day = CDate(BirthDate).Day And CDate(Now.ToShortDateString).Month = CDate(BirthDate).Month Then
            ' The year is ignored, so a BirthDate of 5 March 1990 matches every 5 March; any other
            ' date falls to the "near" caption.
            If System.Threading.Thread.CurrentThread.CurrentUICulture.ToString = "en-US" Then
                Me.Text = "Birthday today!!!"
            End If
            If System.Threading.Thread.CurrentThread.CurrentUICulture.ToString = "cs-CZ" Then
                Me.Text = "Narozeniny dneska!!!"
            End If
            If System.Threading.Thread.CurrentThread.CurrentUICulture.ToString = "ru-RU" Then
                Me.Text = "Сегодня день рождения!!!"
            End If

        Else
            If System.Threading.Thread.CurrentThread.CurrentUICulture.ToString = "en-US" Then
                Me.Text = "Birthday is near"
            End If
            If System.Threading.Thread.CurrentThread.CurrentUICulture.ToString = "cs-CZ" Then
                Me.Text = "Narozeniny se blíží"
            End If
            If System.Threading.Thread.CurrentThread.CurrentUICulture.ToString = "ru-RU" Then
                Me.Text = "Скоро день рождения"
            End If
        End If

        If PlaySounds Then
            PlaySound()
        End If


    End Sub
    Private Sub PlaySound()
        Dim sndFName As String
        ' The sound always comes from the startup folder, and any exception from mp1 is caught
        ' inside this method.
        sndFName = Application.StartupPath & "\birthday.wav"
        Try
            mp1.AutoStart = True
            mp1.AutoRewind = False
            mp1.FileName = sndFName
            mp1.Play()
        Catch ex As Exception

        End Try

    End Sub
End Class
