Imports budilnik

''' <summary>
''' Exercises the periodic reminder tab of frmTab through its own controls, checking the list, the
''' Regular table and the alerts that TimerBud opens. FillEditor fills the editor and Listed reads
''' back the reminder texts. Each test selects the tab first, and tests that compare message text
''' open the form in "en-US".
''' </summary>
Public Class PeriodicTests
    Inherits WindowTest

    ''' <summary>Fills the editor for today's weekday at At, or leaves out what is named.</summary>
    Private Shared Sub FillEditor(ByVal Main As frmTab, ByVal Text As String, ByVal At As Date, Optional ByVal WithDay As Boolean = True, Optional ByVal WithTime As Boolean = True)
        Dim DayBoxes() As CheckBox = {Main.ck1, Main.ck2, Main.ck3, Main.ck4, Main.ck5, Main.ck6, Main.ck7}
        Main.txtBud.Text = Text
        ' Maps DayOfWeek, which counts from Sunday as 0, to a box with ck1 as Monday. For example,
        ' Wednesday is 3, so (3 + 6) Mod 7 = 2 gives ck3, and Sunday gives 6, so ck7.
        DayBoxes((At.DayOfWeek + 6) Mod 7).Checked = WithDay
        Main.tp1.Value = At
        Main.tp1.Checked = WithTime
    End Sub

    Private Shared Function Listed(ByVal Main As frmTab) As List(Of String)
        Return Main.ListBud.Items.Cast(Of ListViewItem).Select(Function(I) I.SubItems(2).Text).ToList()
    End Function

    <Fact>
    Public Sub AddRefusesWhatIsMissingThenListsTheReminderChecked()
        Dim Main As frmTab = ShowMain("en-US")
        Main.TabControl1.SelectedTab = Main.tbPeriodicRemind
        Dim Refusals As New List(Of String)
        For Each Missing As String In {"text", "day", "time"}
            ' Each pass leaves out one thing: the text is blank, today's box is unchecked, or the
            ' time is unchecked. The box is always today's, so the next pass checks it again.
            FillEditor(Main, If(Missing = "text", "", "Stretch"), Now, Missing <> "day", Missing <> "time")
            Answer(DialogResult.OK)
            Main.btnAddBud.PerformClick()
            Refusals.Add(LastMessage)
        Next
        Assert.Equal({"Reminder text not entered", "Not selected reminder day", "Not selected reminder time"}, Refusals)
        Assert.Empty(Listed(Main))
        FillEditor(Main, "Stretch", Now)
        Main.btnAddBud.PerformClick()
        Assert.Equal({"Stretch"}, Listed(Main))
        Assert.True(Main.ListBud.Items(0).Checked)
    End Sub

    <Fact>
    Public Sub EditDeleteAndTheListsCheckChangeTheReminder()
        Dim Main As frmTab = ShowMain("en-US")
        Main.TabControl1.SelectedTab = Main.tbPeriodicRemind
        FillEditor(Main, "Stretch", Now)
        Main.btnAddBud.PerformClick()
        Main.ListBud.Items(0).Checked = False
        ' Unchecking the item is written to BudAct straight away, with no button pressed.
        Assert.Equal(False, Scalar("SELECT BudAct FROM Regular"))
        Main.txtBud.Text = ""
        Main.ListBud.Items(0).Selected = True
        Assert.Equal("Stretch", Main.txtBud1.Text)
        ' The edit takes its new text from txtBud, while the selection shows the stored text in
        ' txtBud1.
        Main.txtBud.Text = "Drink water"
        Main.btnEditBud.PerformClick()
        Assert.Equal({"Drink water"}, Listed(Main))
        Main.ListBud.Items(0).Selected = True
        Answer(DialogResult.Yes)
        Main.cnmnuDelBud.PerformClick()
        Assert.Empty(Listed(Main))
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM Regular"))
    End Sub

    ''' <summary>
    ''' The minute check alerts an active reminder of today's weekday due this minute, and not one
    ''' of another weekday, another minute or an inactive one.
    ''' </summary>
    <Fact>
    Public Sub TimerAlertsOnlyTheActiveReminderDueNow()
        AwayFromMinuteEnd()
        Dim Main As frmTab = ShowMain()
        Main.TabControl1.SelectedTab = Main.tbPeriodicRemind
        FillEditor(Main, "due now", Now)
        Main.btnAddBud.PerformClick()
        FillEditor(Main, "next minute", Now.AddMinutes(1))
        Main.btnAddBud.PerformClick()
        ' FillEditor checks one box and never clears the others, so all seven are cleared to leave
        ' "tomorrow" with only tomorrow's weekday.
        Main.ck1.Checked = False : Main.ck2.Checked = False : Main.ck3.Checked = False : Main.ck4.Checked = False : Main.ck5.Checked = False : Main.ck6.Checked = False : Main.ck7.Checked = False
        FillEditor(Main, "tomorrow", Now.AddDays(1))
        ' Resets the time to now, so "tomorrow" differs from "due now" only in its weekday.
        Main.tp1.Value = Now
        Main.btnAddBud.PerformClick()
        FillEditor(Main, "inactive", Now)
        ' "inactive" matches "due now" in day and time and differs only in ckActive.
        Main.ckActive.Checked = False
        Main.btnAddBud.PerformClick()
        Tick(Main.TimerBud)
        Assert.Equal({"due now"}, OpenForms("frmAlertBud").Select(Function(F) DirectCast(F, frmAlertBud).lblText.Text))
    End Sub
End Class
