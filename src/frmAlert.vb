''' <summary>
''' Shows a task's alert: on load it copies the task's ID, puts its dates in the title and its text
''' in txtOrder, and may play the task's sound, which it looks up in the Sounds table. The user can
''' mark the task done, which sets Done to 1 on its Orders row, or tick ckRemember, pick a period
''' and press OK, which rewrites RemindDate and RemindTime on that row. PlaySound, RemindMe and
''' btnDone_Click each open their own Jet connection to budilnik.mdb in the startup folder. If the
''' connection fails, they show the error and return, and otherwise they close the recordset and the
''' connection when done. MyOrderID is the only state the load step hands on to the button handlers.
''' </summary>
Public Class frmAlert

    ''' <summary>
    ''' Copied from OrderID at load, and RemindMe and btnDone_Click build their WHERE clause from
    ''' this copy, not from OrderID.
    ''' </summary>
    Private MyOrderID As Long

    Private Sub frmAlert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyOrderID = OrderID
        ' Index 0 is the 15-minute period in RemindMe, so a period is already chosen if the user
        ' snoozes without touching the list.
        cmbPeriod.SelectedIndex = 0
        Me.Text = "Date: " & OrderDateTime & ", remind: " & RemindDateTime
        txtOrder.Text = Order
        ' Which row is played is chosen by Sound inside PlaySound.
        If PlaySounds = True Then
            PlaySound()
        End If

    End Sub
    Private Sub PlaySound()
        Dim MyFullPath As String = ""
        Dim MyRecordset As New ADODB.Recordset
        Dim MyQuery As String = "SELECT*FROM Sounds WHERE SoundID=" & Sound

        Dim MyConnection As New ADODB.Connection
        Dim MyConnectionString As String = ""
            MyConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" &
                            "Data Source=" & Application.StartupPath & "\budilnik.mdb;" &
                            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        ' If opening fails, the sub returns before the recordset is opened, so nothing is left to
        ' close.
        Try
            MyConnection.Open(MyConnectionString)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        MyRecordset.Open(MyQuery, MyConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' A task whose sound has been deleted since finds no row and plays nothing.
        If MyRecordset.EOF = False Then MyFullPath = MyRecordset.Fields("FullPath").Value.ToString
        ' Any exception raised while setting up or starting mp1 is caught and ignored, so the
        ' alert stays open and the connection is still closed below.
        Try
            mp1.AutoStart = True
            mp1.AutoRewind = False
            mp1.FileName = MyFullPath
            mp1.Play()
        Catch ex As Exception

        End Try


        MyRecordset.Close()
        MyConnection.Close()
    End Sub

    ''' <summary>
    ''' OK and the period list can be used only while ckRemember is checked, so RemindMe runs only
    ''' once the user asks for a new reminder.
    ''' </summary>
    Private Sub ckRemember_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckRemember.CheckedChanged
        If ckRemember.Checked = True Then
            cmbPeriod.Enabled = True
            btnOK.Enabled = True
        Else
            cmbPeriod.Enabled = False
            btnOK.Enabled = False
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' If RemindMe cannot connect, it shows the error and returns, and the form still closes
        ' here.
        RemindMe()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Works out the new reminder from the current clock and the chosen period index, then saves it
    ''' to the task's row with Update. Both fields are rebuilt with CDate from the short date and
    ''' time strings of Now, so seconds are dropped.
    ''' </summary>
    Private Sub RemindMe()
        Dim MyQuery As String = ""
        Dim MyRecordset As New ADODB.Recordset
        MyQuery = "SELECT*FROM Orders WHERE OrderID=" & MyOrderID
        Dim MyConnection As New ADODB.Connection
        Dim MyConnectionString As String = ""
        MyConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" &
                            "Data Source=" & Application.StartupPath & "\budilnik.mdb;" &
                            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Try
            MyConnection.Open(MyConnectionString)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        ' The dynamic cursor and optimistic lock are needed so the row can be edited and saved by
        ' Update.
        MyRecordset.Open(MyQuery, MyConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' Worked example for index 0 at 14:20: RemindDate becomes today's date and RemindTime
        ' becomes 14:35.
        If cmbPeriod.SelectedIndex = 0 Then
            MyRecordset.Fields("RemindDate").Value = CDate(Now.ToShortDateString)
            Try
                MyRecordset.Fields("RemindTime").Value = CDate(Now.ToShortTimeString).AddMinutes(15)
            Catch ex As Exception
                ' The fallback moves the date one day on and the time back 1425 minutes, which is
                ' 15 minutes ahead less a full day of 1440 minutes.
                MyRecordset.Fields("RemindDate").Value = CDate(Now.ToShortDateString).AddDays(1)
                MyRecordset.Fields("RemindTime").Value = CDate(Now.ToShortTimeString).AddMinutes(-1425)
            End Try
        End If
        If cmbPeriod.SelectedIndex = 1 Then
            MyRecordset.Fields("RemindDate").Value = CDate(Now.ToShortDateString)
            Try
                MyRecordset.Fields("RemindTime").Value = CDate(Now.ToShortTimeString).AddMinutes(30)
            Catch ex As Exception
                ' -1410 is 30 minutes less 1440, so this pair gives the same moment as the
                ' 30-minute step.
                MyRecordset.Fields("RemindDate").Value = CDate(Now.ToShortDateString).AddDays(1)
                MyRecordset.Fields("RemindTime").Value = CDate(Now.ToShortTimeString).AddMinutes(-1410)
            End Try
        End If

        If cmbPeriod.SelectedIndex = 2 Then
            MyRecordset.Fields("RemindDate").Value = CDate(Now.ToShortDateString)
            Try
                MyRecordset.Fields("RemindTime").Value = CDate(Now.ToShortTimeString).AddHours(1)
            Catch ex As Exception

                MyRecordset.Fields("RemindDate").Value = CDate(Now.ToShortDateString).AddDays(1)
                ' -23 hours is 1 hour less 24, following the same pattern as the minute-based
                ' fallbacks above.
                MyRecordset.Fields("RemindTime").Value = CDate(Now.ToShortTimeString).AddHours(-23)
            End Try

        End If

        If cmbPeriod.SelectedIndex = 3 Then
            MyRecordset.Fields("RemindDate").Value = CDate(Now.ToShortDateString)
            Try
                MyRecordset.Fields("RemindTime").Value = CDate(Now.ToShortTimeString).AddHours(2)
            Catch ex As Exception
                ' -22 hours pairs with the 2-hour step, and -20 hours below pairs with the 4-hour
                ' step.
                MyRecordset.Fields("RemindDate").Value = CDate(Now.ToShortDateString).AddDays(1)
                MyRecordset.Fields("RemindTime").Value = CDate(Now.ToShortTimeString).AddHours(-22)
            End Try

        End If

        If cmbPeriod.SelectedIndex = 4 Then
            MyRecordset.Fields("RemindDate").Value = CDate(Now.ToShortDateString)
            Try
                MyRecordset.Fields("RemindTime").Value = CDate(Now.ToShortTimeString).AddHours(4)
            Catch ex As Exception
                MyRecordset.Fields("RemindDate").Value = CDate(Now.ToShortDateString).AddDays(1)
                MyRecordset.Fields("RemindTime").Value = CDate(Now.ToShortTimeString).AddHours(-20)
            End Try

        End If

        If cmbPeriod.SelectedIndex = 5 Then
            MyRecordset.Fields("RemindDate").Value = CDate(Now.ToShortDateString)
            Try
                MyRecordset.Fields("RemindTime").Value = CDate(Now.ToShortTimeString).AddHours(12)
            Catch ex As Exception
                MyRecordset.Fields("RemindDate").Value = CDate(Now.ToShortDateString).AddDays(1)
                ' With a 12-hour step, +12 and -12 give the same clock time, so only the extra day
                ' on the date differs.
                MyRecordset.Fields("RemindTime").Value = CDate(Now.ToShortTimeString).AddHours(-12)
            End Try

        End If
        ' Indexes 6 to 9 keep the current time and move only the date, by 1, 2, 4 and 7 days, and
        ' they have no fallback.
        If cmbPeriod.SelectedIndex = 6 Then
            MyRecordset.Fields("RemindDate").Value = CDate(Now.ToShortDateString).AddDays(1)
            MyRecordset.Fields("RemindTime").Value = CDate(Now.ToShortTimeString)
        End If
        If cmbPeriod.SelectedIndex = 7 Then
            MyRecordset.Fields("RemindDate").Value = CDate(Now.ToShortDateString).AddDays(2)
            MyRecordset.Fields("RemindTime").Value = CDate(Now.ToShortTimeString)
        End If
        If cmbPeriod.SelectedIndex = 8 Then
            MyRecordset.Fields("RemindDate").Value = CDate(Now.ToShortDateString).AddDays(4)
            MyRecordset.Fields("RemindTime").Value = CDate(Now.ToShortTimeString)
        End If
        If cmbPeriod.SelectedIndex = 9 Then
            MyRecordset.Fields("RemindDate").Value = CDate(Now.ToShortDateString).AddDays(7)
            MyRecordset.Fields("RemindTime").Value = CDate(Now.ToShortTimeString)
        End If
        If cmbPeriod.SelectedIndex = 10 Then
            ' AddMonths clamps to the end of a shorter month, so 31 January becomes 28 or 29
            ' February.
            MyRecordset.Fields("RemindDate").Value = CDate(Now.ToShortDateString).AddMonths(1)
            MyRecordset.Fields("RemindTime").Value = CDate(Now.ToShortTimeString)
        End If

        ' Each If tests a different index, so at most one branch sets the fields. An index outside
        ' 0 to 10 leaves the row unchanged.
        MyRecordset.Update()
        MyRecordset.Close()
        MyConnection.Close()
    End Sub

    ''' <summary>
    ''' Marks the task done and closes the form. If the connection fails, the error is shown and the
    ''' form stays open.
    ''' </summary>
    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        Dim MyQuery As String = ""
        Dim MyRecordset As New ADODB.Recordset
        MyQuery = "SELECT*FROM Orders WHERE OrderID=" & MyOrderID
        Dim MyConnection As New ADODB.Connection
        Dim MyConnectionString As String = ""
        MyConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" &
                            "Data Source=" & Application.StartupPath & "\budilnik.mdb;" &
                            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Try
            MyConnection.Open(MyConnectionString)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        MyRecordset.Open(MyQuery, MyConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        MyRecordset.Fields("Done").Value = 1
        MyRecordset.Update()
        MyRecordset.Close()
        MyConnection.Close()
        Me.Close()
    End Sub

End Class
