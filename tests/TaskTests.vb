Imports budilnik

''' <summary>
''' Exercises the task tab of frmTab: adding through the frmAddOrder dialog, editing, deleting, the
''' list filters and the alerts Timer1 opens. AddTask registers a WhenShown handler that fills and
''' confirms the dialog, then clicks btnAdd. Listed reads back the task texts, and the Orders table
''' is counted to check what was stored. Tests that compare message text open the form in "en-US".
''' </summary>
Public Class TaskTests
    Inherits WindowTest

    ''' <summary>Adds a task through btnAdd and the frmAddOrder dialog it opens.</summary>
    Private Shared Sub AddTask(ByVal Main As frmTab, ByVal Text As String, ByVal At As Date)
        ' The handler is registered before btnAdd is clicked, because the click is what shows the
        ' dialog, and the handler fills and confirms it.
        WhenShown("frmAddOrder", Sub(F)
                                     Dim Dialog As frmAddOrder = DirectCast(F, frmAddOrder)
                                     Dialog.txtOrder.Text = Text
                                     Dialog.dtDate.Value = At
                                     Dialog.dtTime.Value = At
                                     Dialog.btnAdd.PerformClick()
                                 End Sub)
        Main.btnAdd.PerformClick()
    End Sub

    Private Shared Function Listed(ByVal Main As frmTab) As List(Of String)
        Return Main.List1.Items.Cast(Of ListViewItem).Select(Function(I) I.SubItems(4).Text).ToList()
    End Function

    <Fact>
    Public Sub AddedTaskIsListedUnderItsDate()
        Dim Main As frmTab = ShowMain()
        AddTask(Main, "Call the bank", Now.AddMinutes(2))
        ' The list as opened shows today's tasks, so the new task appears without changing a
        ' filter.
        Assert.Equal({"Call the bank"}, Listed(Main))
        Main.List1.Items(0).Selected = True
        Assert.Equal("Call the bank", Main.txtOrder.Text)
    End Sub

    <Fact>
    Public Sub EmptyDescriptionIsRefusedAndNothingStored()
        Dim Main As frmTab = ShowMain("en-US")
        Answer(DialogResult.OK)
        WhenShown("frmAddOrder", Sub(F)
                                     DirectCast(F, frmAddOrder).btnAdd.PerformClick()
                                     ' After the refused add, Cancel closes the dialog, and the
                                     ' zero row count of Orders confirms that nothing was written.
                                     DirectCast(F, frmAddOrder).btnCancel.PerformClick()
                                 End Sub)
        Main.btnAdd.PerformClick()
        Assert.Equal("Task must have description", LastMessage)
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM Orders"))
    End Sub

    <Fact>
    Public Sub EditChangesTheTaskText()
        Dim Main As frmTab = ShowMain()
        AddTask(Main, "Call the bank", Now)
        Main.List1.Items(0).Selected = True
        WhenShown("frmAddOrder", Sub(F)
                                     DirectCast(F, frmAddOrder).txtOrder.Text = "Call the post office"
                                     DirectCast(F, frmAddOrder).btnAdd.PerformClick()
                                 End Sub)
        Main.btnEdit.PerformClick()
        Assert.Equal({"Call the post office"}, Listed(Main))
        ' A single row in Orders shows that the edit replaced the task's text rather than adding a
        ' second task.
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM Orders"))
    End Sub

    <Fact>
    Public Sub DeleteAsksAndRemovesTheTask()
        Dim Main As frmTab = ShowMain("en-US")
        AddTask(Main, "Call the bank", Now)
        Main.List1.Items(0).Selected = True
        ' Answering No leaves the task in place, and the question quotes the task's text.
        Answer(DialogResult.No)
        Main.btnDel.PerformClick()
        Assert.Equal("Delete task 'Call the bank'?", LastMessage)
        Assert.Equal(1, Main.List1.Items.Count)
        Main.List1.Items(0).Selected = True
        Answer(DialogResult.Yes)
        Main.cnDelete.PerformClick()
        Assert.Empty(Listed(Main))
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM Orders"))
    End Sub

    <Fact>
    Public Sub EachFilterSelectsItsTasks()
        Dim Main As frmTab = ShowMain()
        AddTask(Main, "today", Now)
        AddTask(Main, "in two days", Now.AddDays(2))
        AddTask(Main, "in ten days", Now.AddDays(10))
        Assert.Equal({"today"}, Listed(Main))
        ' The end date is set before rbPeriod is checked, so the list built on checking uses it.
        ' Five days ahead takes the tasks at 0 and 2 days and leaves out the one at 10.
        Main.dtDateTo.Value = Now.AddDays(5)
        Main.rbPeriod.Checked = True
        Assert.Equal({"today", "in two days"}, Listed(Main))
        Main.rbAll.Checked = True
        Assert.Equal(3, Listed(Main).Count)
        Main.List1.Items.Cast(Of ListViewItem).First(Function(I) I.SubItems(4).Text = "today").Selected = True
        ' Marking "today" done takes it out of the "Not done" filter used below.
        Main.cnmnuDone.PerformClick()
        Main.rbNotDone.Checked = True
        Assert.Equal({"in two days", "in ten days"}, Listed(Main))
        Main.dtdate.Value = Now.AddDays(10)
        Main.rbDate.Checked = True
        Assert.Equal({"in ten days"}, Listed(Main))
    End Sub

    ''' <summary>
    ''' The minute check opens an alert for a task due this minute, not for one due in another
    ''' minute nor for one that is done; with sounds on, also when the task's sound has been deleted.
    ''' </summary>
    <Fact>
    Public Sub TimerAlertsOnlyTheTaskDueThisMinute()
        AwayFromMinuteEnd()
        Dim Main As frmTab = ShowMain()
        AddTask(Main, "done already", Now)
        Main.List1.Items(0).Selected = True
        Main.cnmnuDone.PerformClick()
        AddTask(Main, "next minute", Now.AddMinutes(1))
        AddTask(Main, "due now", Now)
        ' With sounds on and the Sounds table emptied, the due task must still get its alert.
        PlaySounds = True
        Scalar("DELETE FROM Sounds")
        Tick(Main.Timer1)
        ' Only visible alerts count. "done already" falls in this minute too but is done, and
        ' "next minute" is not yet due.
        Assert.Equal({"due now"}, OpenForms("frmAlert").Where(Function(F) F.Visible).Select(Function(F) DirectCast(F, frmAlert).txtOrder.Text))
    End Sub

    ''' <summary>Done in an alert that the minute check opened takes the task out of "Not done" at once.</summary>
    <Fact>
    Public Sub DoneInTheTimersAlertRefillsTheList()
        AwayFromMinuteEnd()
        Dim Main As frmTab = ShowMain()
        AddTask(Main, "due now", Now)
        ' The "Not done" filter is on before the tick, so the list must be refilled by btnDone for
        ' the task to leave it.
        Main.rbNotDone.Checked = True
        Tick(Main.Timer1)
        DirectCast(OpenForms("frmAlert").Single(), frmAlert).btnDone.PerformClick()
        Assert.Empty(Listed(Main))
    End Sub
End Class
