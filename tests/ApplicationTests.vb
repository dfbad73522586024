Imports budilnik

Public Class ApplicationTests
    Inherits WindowTest

    ''' <summary>
    ''' /usr/bin/touch creates this file, so the file existing proves the program was started.
    ''' </summary>
    Private Shared ReadOnly Mark As String = IO.Path.Combine(IO.Path.GetTempPath(), "budilnik-test-mark")

    ''' <summary>Fills the editor: /usr/bin/touch on a mark file, today's weekday at At.</summary>
    Private Shared Sub FillEditor(ByVal Main As frmTab, ByVal Path As String, ByVal At As Date, Optional ByVal WithDay As Boolean = True, Optional ByVal WithTime As Boolean = True)
        ' The boxes run Monday first. (DayOfWeek + 6) Mod 7 maps Sunday (0) to 6, which is
        ' ckVoskr, and Monday (1) to 0, which is ckPon.
        Dim DayBoxes() As CheckBox = {Main.ckPon, Main.ckVt, Main.ckSr, Main.ckChetv, Main.ckPyat, Main.ckSub, Main.ckVoskr}
        Main.txtAppPath.Text = Path
        Main.txtApp.Text = Mark
        DayBoxes((At.DayOfWeek + 6) Mod 7).Checked = WithDay
        Main.dt1.Value = At
        ' When dt1 is left unchecked, the entry has no startup time.
        Main.dt1.Checked = WithTime
    End Sub

    Private Shared Function Listed(ByVal List As ListView) As List(Of String)
        ' Column 3 of each row holds the application path.
        Return List.Items.Cast(Of ListViewItem).Select(Function(I) I.SubItems(3).Text).ToList()
    End Function

    ''' <summary>True when the program started by the code has made the mark file.</summary>
    Private Shared Function Marked() As Boolean
        ' The started process runs on its own, so the check waits up to 30 × 100 ms, 3 seconds. A
        ' False result always costs the full wait.
        For Wait As Integer = 1 To 30
            If IO.File.Exists(Mark) Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    Private Shared Function ShowMainNoMark(Optional ByVal Culture As String = "de-DE") As frmTab
        ' A mark left by an earlier test would count as a start. File.Delete does nothing when the
        ' file is not there.
        IO.File.Delete(Mark)
        Return ShowMain(Culture)
    End Function

    <Fact>
    Public Sub AddRefusesWhatIsMissingThenListsTheEntryChecked()
        ' Under en-US each refusal is shown, so LastMessage records it. Under de-DE no information
        ' box would appear.
        Dim Main As frmTab = ShowMainNoMark("en-US")
        Main.TabControl1.SelectedTab = Main.tbExtApp
        Dim Refusals As New List(Of String)
        ' Each pass leaves out one thing. FillEditor sets all three again, so a gap from the
        ' previous pass does not carry over.
        For Each Missing As String In {"path", "day", "time"}
            FillEditor(Main, If(Missing = "path", "", "/usr/bin/touch"), Now, Missing <> "day", Missing <> "time")
            ' The refusal box is queued to close with OK before the click, because the click does
            ' not return while the box is open.
            Answer(DialogResult.OK)
            Main.btnAddAppReg.PerformClick()
            Refusals.Add(LastMessage)
        Next
        Assert.Equal({"Application to run not selected", "Not selected application startup day", "Not selected application startup time"}, Refusals)
        ' No answer is queued here, so a complete entry is expected to be added without any
        ' message box.
        FillEditor(Main, "/usr/bin/touch", Now)
        Main.btnAddAppReg.PerformClick()
        Assert.Equal({"/usr/bin/touch"}, Listed(Main.ListAppReg))
        Assert.True(Main.ListAppReg.Items(0).Checked)
    End Sub

    <Fact>
    Public Sub EditDeleteAndTheListsCheckChangeTheEntry()
        Dim Main As frmTab = ShowMainNoMark("en-US")
        Main.TabControl1.SelectedTab = Main.tbExtApp
        FillEditor(Main, "/usr/bin/touch", Now)
        Main.btnAddAppReg.PerformClick()
        ' Unchecking the row writes AppAct to the table at once, with no Edit click.
        Main.ListAppReg.Items(0).Checked = False
        Assert.Equal(False, Scalar("SELECT AppAct FROM Applications"))
        ' The editor is changed first, so the asserts after selecting show that selection reloads
        ' the stored entry into it.
        Main.txtAppPath.Text = ""
        Main.dt2.Checked = True
        Main.ListAppReg.Items(0).Selected = True
        Assert.Equal("/usr/bin/touch", Main.txtAppPath.Text)
        Assert.True(Main.dt1.Checked)
        Assert.False(Main.dt2.Checked)
        Main.txtAppPath.Text = "/bin/touch"
        Answer(DialogResult.Yes)
        Main.btnEditApp.PerformClick()
        Assert.Equal({"/bin/touch"}, Listed(Main.ListAppReg))
        Main.ListAppReg.Items(0).Selected = True
        Answer(DialogResult.Yes)
        Main.cnmnuDelAppReg.PerformClick()
        Assert.Empty(Listed(Main.ListAppReg))
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM Applications"))
    End Sub

    ''' <summary>The scheduled check starts the active entry of today's weekday due this minute only.</summary>
    <Fact>
    Public Sub ScheduledCheckStartsOnlyWhatIsDueNow()
        ' An entry set to Now must still be due when the tick runs.
        AwayFromMinuteEnd()
        Dim Main As frmTab = ShowMainNoMark()
        Main.TabControl1.SelectedTab = Main.tbExtApp
        ' This entry is due one minute from now, so this tick must not start it.
        FillEditor(Main, "/usr/bin/touch", Now.AddMinutes(1))
        Main.btnAddAppReg.PerformClick()
        ' Tick calls OnTick directly instead of waiting for the timer's interval.
        Tick(Main.TimerAppReg)
        Assert.False(Marked())
        FillEditor(Main, "/usr/bin/touch", Now)
        ' The second entry is due now but inactive. Checking its row, item 1, then makes it active
        ' for the next tick.
        Main.ckAppAct.Checked = False
        Main.btnAddAppReg.PerformClick()
        Tick(Main.TimerAppReg)
        Assert.False(Marked())
        Main.ListAppReg.Items(1).Checked = True
        Tick(Main.TimerAppReg)
        Assert.True(Marked())
    End Sub

    ''' <summary>
    ''' A one-time entry added through frmAddApp is listed, starts at "start now" and at its minute,
    ''' also when its sound has been deleted since, and is deleted after a Yes in any culture.
    ''' </summary>
    <Fact>
    Public Sub OneTimeEntryStartsAtItsMinuteAndOnStartNow()
        AwayFromMinuteEnd()
        Dim Main As frmTab = ShowMainNoMark()
        Main.TabControl1.SelectedTab = Main.tbExtApp
        ' frmAddApp is modal, so it is filled from the timer with a date and time one minute
        ' ahead.
        WhenShown("frmAddApp", Sub(F)
                                   Dim Dialog As frmAddApp = DirectCast(F, frmAddApp)
                                   Dialog.txtAppPath.Text = "/usr/bin/touch"
                                   Dialog.txtAppParameters.Text = Mark
                                   Dialog.dtDate.Value = Now.AddMinutes(1)
                                   Dialog.dtTime.Value = Now.AddMinutes(1)
                                   Dialog.btnAdd.PerformClick()
                               End Sub)
        Main.btnAddAppOneTime.PerformClick()
        Assert.Equal({"/usr/bin/touch"}, Listed(Main.ListApp))
        Tick(Main.TimerApp)
        Assert.False(Marked())
        Main.ListApp.Items(0).Selected = True
        ' Start now runs the entry regardless of its time.
        Main.cnmnuAppStartNow.PerformClick()
        Assert.True(Marked())
        IO.File.Delete(Mark)
        ' A minute is 1/1440 of a day in these day numbers. The 1.0 keeps SQLite from integer
        ' division, where 1/1440 would give 0 and move nothing.
        Scalar("UPDATE Applications SET AppOneTime=AppOneTime-1.0/1440, AppSoundID=1")
        Tick(Main.TimerApp)
        Assert.True(Marked())
        Main.ListApp.Items(0).Selected = True
        Answer(DialogResult.Yes)
        Main.cnmnuDelApp.PerformClick()
        ' The confirmation is shown, in its English text, even under de-DE.
        Assert.Equal("Delete external application '/usr/bin/touch' start?", LastMessage)
        Assert.Empty(Listed(Main.ListApp))
    End Sub
End Class
