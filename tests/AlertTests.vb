Imports budilnik

Public Class AlertTests
    Inherits WindowTest

    ''' <summary>
    ''' Fresh runs under de-DE, so no information message box can block the alert. OrderID is set to
    ''' 1 before frmAlert is built, pointing the program at the task just inserted into the fresh
    ''' Orders table.
    ''' </summary>
    Private Shared Function ShowAlert() As frmAlert
        Fresh()
        Scalar("INSERT INTO Orders (""Order"", OrderDate, OrderTime, SoundID) VALUES ('Call the bank', 0, 0, 1)")
        OrderID = 1
        Dim Alert As New frmAlert
        Alert.Show()
        Return Alert
    End Function

    ''' <summary>
    ''' "Remind me in 1 hour" stores now plus an hour in whole minutes, on today or, past 23:00,
    ''' on tomorrow.
    ''' </summary>
    <Fact>
    Public Sub OkStoresTheReminderForTheChosenPeriod()
        ' The clicked moment and the expected value must fall in the same minute, so the last
        ' seconds of a minute are waited out first.
        AwayFromMinuteEnd()
        Dim Alert As frmAlert = ShowAlert()
        Alert.ckRemember.Checked = True
        Alert.cmbPeriod.SelectedIndex = 2
        Alert.btnOK.PerformClick()
        ' Date and time are stored as OLE Automation day numbers, so their sum is the full moment.
        ' The expected value at 14:37:20 is today 15:37. At 23:10 it is Now.Date plus 24 hours and
        ' 10 minutes, which is tomorrow at 00:10.
        Assert.Equal(Now.Date.AddHours(Now.Hour + 1).AddMinutes(Now.Minute), DateTime.FromOADate(CDbl(Scalar("SELECT RemindDate+RemindTime FROM Orders"))))
    End Sub

    <Fact>
    Public Sub DoneMarksTheTaskDone()
        ShowAlert().btnDone.PerformClick()
        Assert.Equal(True, Scalar("SELECT Done FROM Orders"))
    End Sub

    <Fact>
    Public Sub SoundsListsTheRowsAndDeletesTheSelectedOne()
        ' Under en-US the program shows its message boxes, so the delete question can be answered
        ' with Yes.
        Fresh("en-US")
        Scalar("INSERT INTO Sounds (SoundFileName, FullPath) VALUES ('bell.wav', '/sounds/bell.wav')")
        Dim Sounds As New frmSounds
        Sounds.Show()
        ' The fresh schema already holds ring.wav, so the list has that row and the one just
        ' inserted. Column 2 shows the file name.
        Assert.Equal({"ring.wav", "bell.wav"}, Sounds.List1.Items.Cast(Of ListViewItem).Select(Function(I) I.SubItems(2).Text))
        Sounds.List1.Items(1).Selected = True
        Answer(DialogResult.Yes)
        Sounds.btnDelete.PerformClick()
        Assert.Equal(1, Sounds.List1.Items.Count)
        ' SQLite's COUNT comes back as Int64, hence 0L.
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM Sounds WHERE SoundFileName='bell.wav'"))
    End Sub

    ''' <summary>A sound added in the Sounds dialog of the main menu is in the Periodic tab's list once it closes.</summary>
    <Fact>
    Public Sub SoundAddedFromTheMainMenuIsInThePeriodicList()
        Dim Main As frmTab = ShowMain("en-US")
        ' The menu opens frmSounds modally, so it is driven from the WhenShown timer. The file
        ' dialog it opens is answered by a handler queued before btnAdd is clicked. Closing with
        ' btnExit lets the menu click return.
        WhenShown("frmSounds", Sub(F)
                                   Dim Sounds As frmSounds = DirectCast(F, frmSounds)
                                   WhenShown("DialogForm", Sub(D)
                                                               Sounds.ofd1.FileName = "/sounds/bell.wav"
                                                               D.DialogResult = DialogResult.OK
                                                           End Sub)
                                   Sounds.btnAdd.PerformClick()
                                   Sounds.btnExit.PerformClick()
                               End Sub)
        Main.mnuSounds.PerformClick()
        ' The Periodic list holds the added sound by its full path, not by its file name.
        Assert.Equal({"ring.wav", "/sounds/bell.wav"}, Main.cmbBud.Items.Cast(Of String))
    End Sub
End Class
