Imports budilnik

Public Class BirthdayTests
    Inherits WindowTest

    ''' <summary>Adds a birthday through frmAddBirth, as btnAddBirth opens it.</summary>
    Private Shared Sub AddBirthday(ByVal Name As String, ByVal Born As Date, Optional ByVal Remind As Boolean = True)
        ' The program's Add flag is set True, as btnAddBirth sets it before the dialog opens.
        Add = True
        Dim Dialog As New frmAddBirth
        Dialog.Show()
        Dialog.txtName.Text = Name
        Dialog.dtBirthday.Value = Born
        Dialog.ckRemind.Checked = Remind
        Dialog.btnAddBirth.PerformClick()
    End Sub

    Private Shared Function Listed(ByVal Main As frmTab) As List(Of String)
        Return Main.ListBirth.Items.Cast(Of ListViewItem).Select(Function(I) I.SubItems(2).Text).ToList()
    End Function

    <Fact>
    Public Sub AddedBirthdayIsListedUnderToday()
        Dim Main As frmTab = ShowMain()
        Main.TabControl1.SelectedTab = Main.tbBirthday
        WhenShown("frmAddBirth", Sub(F)
                                     DirectCast(F, frmAddBirth).txtName.Text = "Anna"
                                     DirectCast(F, frmAddBirth).dtBirthday.Value = Today.AddYears(-30)
                                     DirectCast(F, frmAddBirth).btnAddBirth.PerformClick()
                                 End Sub)
        ' The menu opens frmAddBirth modally, so it is filled and confirmed from the WhenShown
        ' timer.
        Main.mnuAddBirth.PerformClick()
        ' The Today filter is the one in effect when the tab is first shown.
        Assert.Equal({"Anna"}, Listed(Main))
    End Sub

    <Fact>
    Public Sub EmptyNameIsRefusedAndTheFormStaysOpen()
        Fresh()
        Add = True
        Dim Dialog As New frmAddBirth
        Dialog.Show()
        ' The test runs under de-DE, where no information box is shown, so nothing has to be
        ' answered. The refusal is seen only in the form staying open and the table staying empty.
        Dialog.btnAddBirth.PerformClick()
        Assert.True(Dialog.Visible)
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM Birthday"))
    End Sub

    ''' <summary>Today, the next 7 days whatever the year, and all; across the year's end too.</summary>
    <Fact>
    Public Sub EachFilterSelectsItsBirthdays()
        Fresh()
        ' Every birth year is 30 years back, so the filters must go by month and day, not by year.
        AddBirthday("today", Today.AddYears(-30))
        AddBirthday("in three days", Today.AddDays(3).AddYears(-30))
        AddBirthday("three days ago", Today.AddDays(-3).AddYears(-30))
        Dim Main As New frmTab
        Main.Show()
        Main.TabControl1.SelectedTab = Main.tbBirthday
        Assert.Equal({"today"}, Listed(Main))
        Main.rbNear.Checked = True
        Assert.Equal({"in three days"}, Listed(Main))
        Main.rbAllBirth.Checked = True
        Assert.Equal(3, Listed(Main).Count)
        ' VB date literals read month/day/year. A birthday 5 days past the year's end counts 5
        ' days across the turn of the year. One 8 days before the given day waits for the next
        ' year: 365 − 8 = 357.
        Assert.Equal(5, Main.DaysToBirthday(#1/2/1990#, #12/28/2026#))
        Assert.Equal(357, Main.DaysToBirthday(#12/20/1990#, #12/28/2026#))
    End Sub

    <Fact>
    Public Sub EditDeleteAndRemindChangeTheSelectedBirthday()
        Fresh("en-US")
        AddBirthday("Anna", Today.AddYears(-30))
        Dim Main As New frmTab
        Main.Show()
        Main.TabControl1.SelectedTab = Main.tbBirthday
        Main.ListBirth.Items(0).Selected = True
        ' AddBirthday stored RemindMe as 1, and this command switches it to 0.
        Main.cnmnuRemindBirth.PerformClick()
        Assert.Equal(0L, Scalar("SELECT RemindMe FROM Birthday"))
        ' The row is selected again before each command, so the test does not rely on a selection
        ' surviving the list's refresh.
        Main.ListBirth.Items(0).Selected = True
        WhenShown("frmAddBirth", Sub(F)
                                     DirectCast(F, frmAddBirth).txtName.Text = "Anna Maria"
                                     DirectCast(F, frmAddBirth).btnAddBirth.PerformClick()
                                 End Sub)
        ' btnEditBirth opens the dialog on the selected birthday, and only the name is replaced
        ' there.
        Main.btnEditBirth.PerformClick()
        Assert.Equal({"Anna Maria"}, Listed(Main))
        Main.ListBirth.Items(0).Selected = True
        Answer(DialogResult.Yes)
        Main.mnuDelBirth.PerformClick()
        ' Under en-US the delete question is shown, and its text is kept in LastMessage.
        Assert.Equal("Delete birthday 'Anna Maria'?", LastMessage)
        Assert.Empty(Listed(Main))
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM Birthday"))
    End Sub

    ''' <summary>
    ''' At start: "today" and "near" alerts for birthdays to be reminded of, none for the rest; with
    ''' sounds on, each plays the tune from the program's folder.
    ''' </summary>
    <Fact>
    Public Sub StartAlertsTodayAndNearButNotRemindOff()
        Fresh("en-US")
        AddBirthday("Anna", Today.AddYears(-30))
        AddBirthday("Boris", Today.AddDays(3).AddYears(-40))
        ' Cyril has reminding off. Dana is 10 days away, outside the 7-day near window, so neither
        ' may get an alert.
        AddBirthday("Cyril", Today.AddYears(-50), False)
        AddBirthday("Dana", Today.AddDays(10).AddYears(-20))
        ' Fresh turned sounds off, so they are switched on only after the data is in place.
        PlaySounds = True
        Dim Main As New frmTab
        Main.Show()
        Main.TabControl1.SelectedTab = Main.tbBirthday
        ' The alerts are opened while frmTab is shown. Their order is the order of OpenForms.
        Dim Alerts = OpenForms("frmBirthAlert").Select(Function(F) DirectCast(F, frmBirthAlert).lblName.Text & ": " & F.Text)
        Assert.Equal({"Anna: Birthday today!!!", "Boris: Birthday is near"}, Alerts)
        Assert.All(OpenForms("frmBirthAlert"), Sub(F) Assert.StartsWith(Application.StartupPath, DirectCast(F, frmBirthAlert).mp1.FileName))
    End Sub
End Class
