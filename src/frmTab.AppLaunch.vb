' Launches scheduled programs from the Applications table in budilnik.mdb, next to the executable.
' AppRS picks recurring entries whose flag for today's weekday is set and whose time slot matches
' the current minute. AppS picks one-time entries dated today at the current minute. Both pass
' each matching row's path, parameters and sound file to AppStart, which starts the process and,
' when PlaySounds is True, plays the sound through mpApp. The context menu's delete and start-now
' items are enabled only while ListAppReg has a selection.
Partial Public Class frmTab
    Inherits System.Windows.Forms.Form

    Private FileNames() As String

    ''' <summary>
    ''' Media player control that AppStart loads the row's sound file into and plays after each
    ''' successful launch.
    ''' </summary>
    Friend WithEvents mpApp As AxMediaPlayer.AxMediaPlayer
    ''' <summary>
    ''' Enabled by cnmnuAppReg_Opening only while at least one ListAppReg item is selected, so
    ''' DelAppReg is reached only with a selection.
    ''' </summary>
    Friend WithEvents cnmnuDelAppReg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cnmnuAppRegStartNow As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Runs recurring entries due now. A row matches when AppAct and AppReg are True, today's
    ''' weekday flag is True, and any of AppTime1 to AppTime6 equals the current minute. A slot
    ''' holding 0:00 is excluded by the DATEDIFF against '0:00', so midnight acts as an empty slot.
    ''' For example, on a Monday at 07:30, a row with AppPon=True and AppTime3=07:30 runs, while its
    ''' AppTime1=0:00 slot is skipped.
    ''' </summary>
    Private Sub AppRS()

        Dim Rs As New ADODB.Recordset

        Dim recordSource As String = ""

        ' Only the block for today's weekday assigns recordSource. The flag columns run in order:
        ' AppPon for Monday, AppVt, AppSr, AppCht, AppPyat, AppSub, and AppVoskr for Sunday.
        If Now.DayOfWeek = DayOfWeek.Monday Then

            ' In Jet SQL, AND binds tighter than OR, so each of the six OR branches repeats the
            ' full set of conditions for its own time slot. CDate(Now.ToShortTimeString) drops the
            ' seconds, and its text is spliced into the quoted literal in the current culture's
            ' format for Jet to parse.
            recordSource = _
    "SELECT*FROM Applications WHERE AppAct=True AND AppReg=True AND AppPon=True AND DATEDIFF('n',AppTime1,'0:00')<>0 AND DATEDIFF('n',AppTime1,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppPon=True AND DATEDIFF('n',AppTime2,'0:00')<>0 AND DATEDIFF('n',AppTime2,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppPon=True AND DATEDIFF('n',AppTime3,'0:00')<>0 AND DATEDIFF('n',AppTime3,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppPon=True AND DATEDIFF('n',AppTime4,'0:00')<>0 AND DATEDIFF('n',AppTime4,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppPon=True AND DATEDIFF('n',AppTime5,'0:00')<>0 AND DATEDIFF('n',AppTime5,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppPon=True AND DATEDIFF('n',AppTime6,'0:00')<>0 AND DATEDIFF('n',AppTime6,'" & CDate(Now.ToShortTimeString) & "')=0"

        End If

        If Now.DayOfWeek = DayOfWeek.Tuesday Then

            recordSource = _
    "SELECT*FROM Applications WHERE AppAct=True AND AppReg=True AND AppVt=True AND DATEDIFF('n',AppTime1,'0:00')<>0 AND DATEDIFF('n',AppTime1,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppVt=True AND DATEDIFF('n',AppTime2,'0:00')<>0 AND DATEDIFF('n',AppTime2,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppVt=True AND DATEDIFF('n',AppTime3,'0:00')<>0 AND DATEDIFF('n',AppTime3,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppVt=True AND DATEDIFF('n',AppTime4,'0:00')<>0 AND DATEDIFF('n',AppTime4,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppVt=True AND DATEDIFF('n',AppTime5,'0:00')<>0 AND DATEDIFF('n',AppTime5,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppVt=True AND DATEDIFF('n',AppTime6,'0:00')<>0 AND DATEDIFF('n',AppTime6,'" & CDate(Now.ToShortTimeString) & "')=0"

        End If

        If Now.DayOfWeek = DayOfWeek.Wednesday Then

            recordSource = _
    "SELECT*FROM Applications WHERE AppAct=True AND AppReg=True AND AppSr=True AND DATEDIFF('n',AppTime1,'0:00')<>0 AND DATEDIFF('n',AppTime1,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppSr=True AND DATEDIFF('n',AppTime2,'0:00')<>0 AND DATEDIFF('n',AppTime2,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppSr=True AND DATEDIFF('n',AppTime3,'0:00')<>0 AND DATEDIFF('n',AppTime3,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppSr=True AND DATEDIFF('n',AppTime4,'0:00')<>0 AND DATEDIFF('n',AppTime4,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppSr=True AND DATEDIFF('n',AppTime5,'0:00')<>0 AND DATEDIFF('n',AppTime5,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppSr=True AND DATEDIFF('n',AppTime6,'0:00')<>0 AND DATEDIFF('n',AppTime6,'" & CDate(Now.ToShortTimeString) & "')=0"

        End If

        If Now.DayOfWeek = DayOfWeek.Thursday Then

            recordSource = _
    "SELECT*FROM Applications WHERE AppAct=True AND AppReg=True AND AppCht=True AND DATEDIFF('n',AppTime1,'0:00')<>0 AND DATEDIFF('n',AppTime1,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppCht=True AND DATEDIFF('n',AppTime2,'0:00')<>0 AND DATEDIFF('n',AppTime2,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppCht=True AND DATEDIFF('n',AppTime3,'0:00')<>0 AND DATEDIFF('n',AppTime3,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppCht=True AND DATEDIFF('n',AppTime4,'0:00')<>0 AND DATEDIFF('n',AppTime4,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppCht=True AND DATEDIFF('n',AppTime5,'0:00')<>0 AND DATEDIFF('n',AppTime5,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppCht=True AND DATEDIFF('n',AppTime6,'0:00')<>0 AND DATEDIFF('n',AppTime6,'" & CDate(Now.ToShortTimeString) & "')=0"

        End If

        If Now.DayOfWeek = DayOfWeek.Friday Then

            recordSource = _
    "SELECT*FROM Applications WHERE AppAct=True AND AppReg=True AND AppPyat=True AND DATEDIFF('n',AppTime1,'0:00')<>0 AND DATEDIFF('n',AppTime1,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppPyat=True AND DATEDIFF('n',AppTime2,'0:00')<>0 AND DATEDIFF('n',AppTime2,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppPyat=True AND DATEDIFF('n',AppTime3,'0:00')<>0 AND DATEDIFF('n',AppTime3,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppPyat=True AND DATEDIFF('n',AppTime4,'0:00')<>0 AND DATEDIFF('n',AppTime4,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppPyat=True AND DATEDIFF('n',AppTime5,'0:00')<>0 AND DATEDIFF('n',AppTime5,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppPyat=True AND DATEDIFF('n',AppTime6,'0:00')<>0 AND DATEDIFF('n',AppTime6,'" & CDate(Now.ToShortTimeString) & "')=0"

        End If

        If Now.DayOfWeek = DayOfWeek.Saturday Then

            recordSource = _
    "SELECT*FROM Applications WHERE AppAct=True AND AppReg=True AND AppSub=True AND DATEDIFF('n',AppTime1,'0:00')<>0 AND DATEDIFF('n',AppTime1,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppSub=True AND DATEDIFF('n',AppTime2,'0:00')<>0 AND DATEDIFF('n',AppTime2,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppSub=True AND DATEDIFF('n',AppTime3,'0:00')<>0 AND DATEDIFF('n',AppTime3,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppSub=True AND DATEDIFF('n',AppTime4,'0:00')<>0 AND DATEDIFF('n',AppTime4,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppSub=True AND DATEDIFF('n',AppTime5,'0:00')<>0 AND DATEDIFF('n',AppTime5,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppSub=True AND DATEDIFF('n',AppTime6,'0:00')<>0 AND DATEDIFF('n',AppTime6,'" & CDate(Now.ToShortTimeString) & "')=0"

        End If

        If Now.DayOfWeek = DayOfWeek.Sunday Then

            recordSource = _
    "SELECT*FROM Applications WHERE AppAct=True AND AppReg=True AND AppVoskr=True AND DATEDIFF('n',AppTime1,'0:00')<>0 AND DATEDIFF('n',AppTime1,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppVoskr=True AND DATEDIFF('n',AppTime2,'0:00')<>0 AND DATEDIFF('n',AppTime2,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppVoskr=True AND DATEDIFF('n',AppTime3,'0:00')<>0 AND DATEDIFF('n',AppTime3,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppVoskr=True AND DATEDIFF('n',AppTime4,'0:00')<>0 AND DATEDIFF('n',AppTime4,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppVoskr=True AND DATEDIFF('n',AppTime5,'0:00')<>0 AND DATEDIFF('n',AppTime5,'" & CDate(Now.ToShortTimeString) & "')=0 OR " & _
       "AppAct=True AND AppReg=True AND AppVoskr=True AND DATEDIFF('n',AppTime6,'0:00')<>0 AND DATEDIFF('n',AppTime6,'" & CDate(Now.ToShortTimeString) & "')=0"

        End If

        Dim CN As New ADODB.Connection

        Dim ConnStr As String = ""

        ' Jet 4.0 OLE DB connection to budilnik.mdb in Application.StartupPath, opened with a
        ' database password; AppS builds the same string.
        ConnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\budilnik.mdb;" & _
    "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

        ' If the database cannot be opened, the error is shown and the method returns before any
        ' query runs.
        Try

            CN.Open(ConnStr)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        ' Opened with a dynamic cursor and optimistic locking, though rows are only read here.
        Rs.Open(recordSource, CN, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Rs.EOF = False Then

            ' Rows launch one after another in the order the query returns them. An error inside
            ' AppStart is reported there, so the loop goes on to the next row.
            Do Until Rs.EOF
                Dim AppPath As String = Trim(Rs.Fields("AppPath").Value)
                Dim AppParameters As String = Trim(Rs.Fields("AppParameters").Value)
                ' AppSoundID is the position in the sound list; a position past it gives no sound.
                Dim SoundPath As String = SoundFile(Rs.Fields("AppSoundID").Value)

                AppStart(AppPath, AppParameters, SoundPath)

                Rs.MoveNext()

            Loop

        End If

        Rs.Close()
        CN.Close()

    End Sub

    ''' <summary>
    ''' Runs one-time entries. A row matches when AppReg is False, AppOneDate falls on today (a day
    ''' difference of 0), and AppOneTime equals the current minute. AppAct is not tested here. For
    ''' example, an entry for today at 18:05 runs only when this method is called during 18:05.
    ''' </summary>
    Private Sub AppS()

        Dim Rs As New ADODB.Recordset

        ' The date and time are spliced into the SQL as quoted text in the current culture's
        ' format, as in AppRS.
        Dim recordSource = "SELECT*FROM Applications WHERE AppReg=False AND DATEDIFF('d',AppOneDate,'" & CDate(Now.ToShortDateString) & "')=0 AND DateDiff('n',AppOneTime,'" & CDate(Now.ToShortTimeString) & "')=0 "

        Dim CN As New ADODB.Connection

        Dim ConnStr As String = ""

        ConnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\budilnik.mdb;" & _
    "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

        Try

            CN.Open(ConnStr)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        ' Same read-and-launch loop as AppRS; an empty result skips straight to closing.
        Rs.Open(recordSource, CN, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Rs.EOF = False Then

            Do Until Rs.EOF
                Dim AppPath As String = Trim(Rs.Fields("AppPath").Value)
                Dim AppParameters As String = Trim(Rs.Fields("AppParameters").Value)
                Dim SoundPath As String = SoundFile(Rs.Fields("AppSoundID").Value)

                AppStart(AppPath, AppParameters, SoundPath)

                Rs.MoveNext()

            Loop

        End If

        Rs.Close()
        CN.Close()

    End Sub

    ''' <summary>
    ''' Starts one program and then plays its sound. With empty AppParameters the single-argument
    ''' Process.Start is used; otherwise the parameters go as one argument string. The sound follows
    ''' only a successful start. If Process.Start throws, the outer Catch shows the full exception
    ''' text and no sound plays.
    ''' </summary>
    Sub AppStart(ByVal AppPath As String, ByVal AppParameters As String, ByVal SoundPath As String)

        Try

            If AppParameters = "" Then

                System.Diagnostics.Process.Start(AppPath)

            Else

                System.Diagnostics.Process.Start(AppPath, AppParameters)

            End If

            ' PlaySounds is a shared setting; when it is False, programs still launch but stay
            ' silent.
            If PlaySounds = True Then

                ' Player errors, such as from an empty or missing SoundPath, are swallowed, so a
                ' sound problem is never reported as a failed launch.
                Try

                    ' AutoRewind is switched off before the new file is assigned and played.
                    mpApp.AutoRewind = False
                    mpApp.FileName = SoundPath
                    mpApp.Play()

                Catch ex As Exception

                End Try

            End If

        Catch eX As Exception
            ' ToString includes the stack trace along with the message, unlike the database error
            ' boxes, which show only ex.Message.
            MessageBox.Show(eX.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try

    End Sub

    ''' <summary>
    ''' Runs each time the context menu opens, so the two items track the current selection of
    ''' ListAppReg.
    ''' </summary>
    Private Sub cnmnuAppReg_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cnmnuAppReg.Opening

        If ListAppReg.SelectedItems.Count < 1 Then

            cnmnuDelAppReg.Enabled = False
            cnmnuAppRegStartNow.Enabled = False

        Else

            cnmnuDelAppReg.Enabled = True
            cnmnuAppRegStartNow.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Deletion is handed to DelAppReg; the Opening handler has already disabled this item when
    ''' nothing is selected.
    ''' </summary>
    Private Sub cnmnuDelAppReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnmnuDelAppReg.Click

        Call DelAppReg()

    End Sub

End Class
