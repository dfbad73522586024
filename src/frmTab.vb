' Manages a scheduler's data in the Jet database budilnik.mdb, which sits beside the executable:
' tasks (Orders), birthdays (Birthday), periodic reminders (Regular) and programs to run
' (Applications). Each list is rebuilt by its *_Fill routine. The routine opens a connection with
' OpenDB, reads rows through OpenRs and puts each row's id in a zero-width second column, which
' the edit, delete and toggle handlers read back to find the row again. Load fills the sound lists
' first, then every list, then starts five one-minute timers that poll the tables and open alert
' forms for entries due in the current minute. Sound choices are stored as positions in the
' Sounds_Fill order. AllowCheckControl and AllowCheckBud stay False while a list's checkboxes are
' set from the database.
Imports System.Data.OleDb.OleDbCommand
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports ADODB
Imports System.Globalization.CultureInfo
Imports System.Threading
Partial Public Class frmTab
    Inherits System.Windows.Forms.Form

#Region " Fields "
    Dim CheckState As Integer
    Private AppPath As String
    Private AppParameters As String
    ''' <summary>
    ''' Gates ListAppReg_ItemCheck, which returns at once while this is False. It is False until the
    ''' first ListAppReg_Fill completes, and again during every later fill.
    ''' </summary>
    Dim AllowCheckControl As Boolean
#End Region

    Friend WithEvents ck4 As System.Windows.Forms.CheckBox
    Friend WithEvents btnDelApp As System.Windows.Forms.Button
    Friend WithEvents ckAppAct As System.Windows.Forms.CheckBox
    Friend WithEvents btnEditApp As System.Windows.Forms.Button
    Friend WithEvents cmbSndApp As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Six optional run times. The add and load code treat a picker's Checked flag as "this slot is
    ''' used".
    ''' </summary>
    Friend WithEvents dt6 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Weekday boxes, Monday (ckPon) to Sunday (ckVoskr), matching the AppPon to AppVoskr columns
    ''' in the same order as the Days array.
    ''' </summary>
    Friend WithEvents ckPon As System.Windows.Forms.CheckBox
    Friend WithEvents ckVoskr As System.Windows.Forms.CheckBox
    Friend WithEvents ckSub As System.Windows.Forms.CheckBox
    Friend WithEvents ckPyat As System.Windows.Forms.CheckBox
    Friend WithEvents ckChetv As System.Windows.Forms.CheckBox
    Friend WithEvents ckSr As System.Windows.Forms.CheckBox
    Friend WithEvents ckVt As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Scheduled-program list: hidden check column, hidden AppID, schedule text and path. Each
    ''' item's check mirrors AppAct.
    ''' </summary>
    Friend WithEvents ListAppReg As System.Windows.Forms.ListView
    Friend WithEvents txtApp As System.Windows.Forms.TextBox
    Friend WithEvents txtAppPath As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Adds a scheduled program from the editor after three checks: a path, at least one weekday
    ''' and at least one time slot. Each message is shown only for en-US, cs-CZ or ru-RU. Under any
    ''' other UI culture the add is still refused, but without a message.
    ''' </summary>
    Private Sub btnAddAppReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAppReg.Click
        If Trim(txtAppPath.Text) = "" Then
            If Thread.CurrentThread.CurrentUICulture.ToString = "en-US" Then _
            MessageBox.Show("Application to run not selected", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If Thread.CurrentThread.CurrentUICulture.ToString = "cs-CZ" Then _
            MessageBox.Show("Není zvolena žádná aplikace pro spouštění ", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If Thread.CurrentThread.CurrentUICulture.ToString = "ru-RU" Then _
            MessageBox.Show("Не выбрано приложение для запуска", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' True only when all seven day boxes are clear. For example, ticking only ckSub is enough
        ' to pass.
        If ckPon.Checked = False And ckVt.Checked = False And ckSr.Checked = False And ckChetv.Checked = False _
        And ckPyat.Checked = False And ckSub.Checked = False And ckVoskr.Checked = False Then
            If Thread.CurrentThread.CurrentUICulture.ToString = "en-US" Then _
            MessageBox.Show("Not selected application startup day", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If Thread.CurrentThread.CurrentUICulture.ToString = "cs-CZ" Then _
            MessageBox.Show("Není zvolen den pro spouštění aplikace", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If Thread.CurrentThread.CurrentUICulture.ToString = "ru-RU" Then _
             MessageBox.Show("Не выбран ни один день для запуска приложения", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Passes when any one of the six pickers is checked, whichever it is.
        If dt1.Checked = False And dt2.Checked = False And dt3.Checked = False And dt4.Checked = False _
        And dt5.Checked = False And dt6.Checked = False Then
            If Thread.CurrentThread.CurrentUICulture.ToString = "en-US" Then _
            MessageBox.Show("Not selected application startup time", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If Thread.CurrentThread.CurrentUICulture.ToString = "cs-CZ" Then _
            MessageBox.Show("Není zvolen čas spouštění aplikace", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If Thread.CurrentThread.CurrentUICulture.ToString = "ru-RU" Then _
            MessageBox.Show("Не установлено время запуска приложения", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Only the connection open is wrapped in a handler. A failure there is reported with the
        ' exception text, and nothing is added.
        Dim DB As New Recordset
        Dim CN As New Connection
        Dim Str_ConnDB As String = ""
        Str_ConnDB = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\budilnik.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Try
            CN.Open(Str_ConnDB)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        ' Opened on the scheduled rows to get an updatable cursor for AddNew. AppID is not written
        ' here.
        DB.Open("SELECT*FROM Applications WHERE AppReg=True ORDER BY AppID", CN, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        DB.AddNew()
        DB.Fields("AppAct").Value = ckAppAct.Checked
        DB.Fields("AppReg").Value = True
        ' Stores the combo position, not a SoundID. Sounds_Fill fills the combo in SoundID order,
        ' so the same position indexes FileNames. With no sound selected, -1 is stored.
        DB.Fields("AppSoundID").Value = cmbSndApp.SelectedIndex
        DB.Fields("AppPath").Value = txtAppPath.Text
        DB.Fields("AppParameters").Value = txtApp.Text
        DB.Fields("AppPon").Value = ckPon.Checked
        DB.Fields("AppVt").Value = ckVt.Checked
        DB.Fields("AppSr").Value = ckSr.Checked
        DB.Fields("AppCht").Value = ckChetv.Checked
        DB.Fields("AppPyat").Value = ckPyat.Checked
        DB.Fields("AppSub").Value = ckSub.Checked
        DB.Fields("AppVoskr").Value = ckVoskr.Checked
        ' Only checked slots are written. ToShortTimeString uses the current culture's short
        ' format, so 7:30 in the evening picked under en-US is written as "7:30 PM".
        If dt1.Checked = True Then
            DB.Fields("AppTime1").Value = dt1.Value.ToShortTimeString
        End If
        If dt2.Checked = True Then
            DB.Fields("AppTime2").Value = dt2.Value.ToShortTimeString
        End If
        If dt3.Checked = True Then
            DB.Fields("AppTime3").Value = dt3.Value.ToShortTimeString
        End If
        If dt4.Checked = True Then
            DB.Fields("AppTime4").Value = dt4.Value.ToShortTimeString
        End If
        If dt5.Checked = True Then
            DB.Fields("AppTime5").Value = dt5.Value.ToShortTimeString
        End If
        If dt6.Checked = True Then
            DB.Fields("AppTime6").Value = dt6.Value.ToShortTimeString
        End If
        ' Update commits the new row before the list is rebuilt from the database.
        DB.Update()
        DB.Close()
        CN.Close()
        ' The refill clears the list, so no item is selected any more. That is why edit and delete
        ' are disabled next.
        ListAppReg_Fill()
        btnEditApp.Enabled = False
        btnDelApp.Enabled = False
    End Sub

    ''' <summary>
    ''' Flips AppAct for the row whose AppID sits in the toggled item's second column, and copies
    ''' the new value into the editor's active checkbox when that item is the selected one.
    ''' </summary>
    Private Sub ListAppReg_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ListAppReg.ItemCheck
        ' Set to False around ListAppReg_Fill, whose Item.Checked assignments raise this event for
        ' rows that already hold that value.
        If AllowCheckControl = False Then
            Exit Sub
        End If
        Dim DB As New Recordset
        Dim CN As New Connection
        Dim Str_SELECT As String = ""
        Dim Str_ConnDB As String = ""
        Str_ConnDB = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\budilnik.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Try
            CN.Open(Str_ConnDB)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        Try
            ' The AppID is read from the hidden second column. Text that is not a number fails the
            ' Long conversion; like a failed Open, this closes the connection and drops the toggle
            ' silently.
            Str_SELECT = "SELECT*FROM Applications WHERE AppID=" & CType(ListAppReg.Items(e.Index).SubItems(1).Text, Long)
            DB.Open(Str_SELECT, CN, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Catch ex As Exception
            CN.Close()
            Exit Sub
        End Try

        ' e.CurrentValue is the state before the click. An item that was Checked is being
        ' unchecked, so False is stored, and the reverse for an unchecked item.
        If e.CurrentValue = System.Windows.Forms.CheckState.Checked Then
            DB.Fields("AppAct").Value = False
            ' The editor's box is changed only when the toggled item is the one loaded into the
            ' editor. Otherwise it would show another row's flag.
            If ListAppReg.Items(e.Index).Selected Then ckAppAct.Checked = False
        Else
            DB.Fields("AppAct").Value = True
            If ListAppReg.Items(e.Index).Selected Then ckAppAct.Checked = True
        End If
        DB.Update()
        DB.Close()
        CN.Close()

    End Sub

    ''' <summary>
    ''' Loads the selected row into the editor, exactly as ListAppReg_SelectedIndexChanged does.
    ''' This one also runs when the clicked item was already selected and the selection did not
    ''' change.
    ''' </summary>
    Private Sub ListAppReg_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListAppReg.MouseClick
        ' An empty selection disables edit and delete so they cannot act on a stale row.
        If ListAppReg.SelectedItems.Count < 1 Then
            btnDelApp.Enabled = False
            btnEditApp.Enabled = False
            Exit Sub
        End If
        Dim DB As New Recordset
        Dim Str_SELECT As String = ""
        Str_SELECT = "SELECT*FROM Applications WHERE  AppID=" & CType(ListAppReg.SelectedItems(0).SubItems(1).Text, Long)
        Dim CN As New Connection
        Dim Str_ConnDB As String = ""
        Str_ConnDB = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\budilnik.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Try
            CN.Open(Str_ConnDB)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        DB.Open(Str_SELECT, CN, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' The field value is converted to Boolean by the If, and the checkbox takes True or False
        ' to match.
        If DB.Fields("AppAct").Value Then
            ckAppAct.Checked = True
        Else
            ckAppAct.Checked = False
        End If
        If DB.Fields("AppPon").Value Then
            ckPon.Checked = True
        Else
            ckPon.Checked = False
        End If
        If DB.Fields("AppVt").Value Then
            ckVt.Checked = True
        Else
            ckVt.Checked = False
        End If
        If DB.Fields("AppSr").Value Then
            ckSr.Checked = True
        Else
            ckSr.Checked = False
        End If
        If DB.Fields("AppCht").Value Then
            ckChetv.Checked = True
        Else
            ckChetv.Checked = False
        End If
        If DB.Fields("AppPyat").Value Then
            ckPyat.Checked = True
        Else
            ckPyat.Checked = False
        End If
        If DB.Fields("AppSub").Value Then
            ckSub.Checked = True
        Else
            ckSub.Checked = False
        End If
        If DB.Fields("AppVoskr").Value Then
            ckVoskr.Checked = True
        Else
            ckVoskr.Checked = False
        End If
        ' The path and its parameters go back into the same text boxes that btnAddAppReg_Click
        ' reads.
        txtAppPath.Text = DB.Fields("AppPath").Value
        txtApp.Text = DB.Fields("AppParameters").Value
        ' A slot counts as set only when its time of day is not midnight, the unused slot's 0:00.
        ' A time saved at exactly midnight therefore loads unchecked.
        If CType(DB.Fields("AppTime1").Value, DateTime).TimeOfDay <> TimeSpan.Zero Then
            dt1.Value = CType(DB.Fields("AppTime1").Value, DateTime)
            dt1.Checked = True
        Else
            ' An unused slot is reset to today at midnight and unchecked. No earlier row's time is
            ' then left in the picker.
            dt1.Value = Today
            dt1.Checked = False
        End If
        If CType(DB.Fields("AppTime2").Value, DateTime).TimeOfDay <> TimeSpan.Zero Then
            dt2.Value = CType(DB.Fields("AppTime2").Value, DateTime)
            dt2.Checked = True
        Else
            dt2.Value = Today
            dt2.Checked = False
        End If
        If CType(DB.Fields("AppTime3").Value, DateTime).TimeOfDay <> TimeSpan.Zero Then
            dt3.Value = CType(DB.Fields("AppTime3").Value, DateTime)
            dt3.Checked = True
        Else
            dt3.Value = Today
            dt3.Checked = False
        End If
        If CType(DB.Fields("AppTime4").Value, DateTime).TimeOfDay <> TimeSpan.Zero Then
            dt4.Value = CType(DB.Fields("AppTime4").Value, DateTime)
            dt4.Checked = True
        Else
            dt4.Value = Today
            dt4.Checked = False
        End If
        If CType(DB.Fields("AppTime5").Value, DateTime).TimeOfDay <> TimeSpan.Zero Then
            dt5.Value = CType(DB.Fields("AppTime5").Value, DateTime)
            dt5.Checked = True
        Else
            dt5.Value = Today
            dt5.Checked = False
        End If
        If CType(DB.Fields("AppTime6").Value, DateTime).TimeOfDay <> TimeSpan.Zero Then
            dt6.Value = CType(DB.Fields("AppTime6").Value, DateTime)
            dt6.Checked = True
        Else
            dt6.Value = Today
            dt6.Checked = False
        End If
        ' A stored position outside the combo raises an exception, which is swallowed. For
        ' example, AppSoundID 5 with three sounds leaves the previous selection showing.
        Try
            cmbSndApp.SelectedIndex = DB.Fields("AppSoundID").Value
        Catch ex As Exception
        End Try
        DB.Close()
        CN.Close()
        ' Edit and delete are enabled only after the row has loaded completely.
        btnEditApp.Enabled = True
        btnDelApp.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs for keyboard and mouse selection changes. It repeats the MouseClick load, so a click
    ''' that changes the selection loads the row twice.
    ''' </summary>
    Private Sub ListAppReg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListAppReg.SelectedIndexChanged
        If ListAppReg.SelectedItems.Count < 1 Then
            btnDelApp.Enabled = False
            btnEditApp.Enabled = False
            Exit Sub
        End If
        Dim DB As New Recordset
        Dim Str_SELECT As String = ""
        ' The AppID comes from the hidden column that ListAppReg_Fill writes as SubItems(1).
        Str_SELECT = "SELECT*FROM Applications WHERE  AppID=" & CType(ListAppReg.SelectedItems(0).SubItems(1).Text, Long)
        Dim CN As New Connection
        Dim Str_ConnDB As String = ""
        Str_ConnDB = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\budilnik.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Try
            CN.Open(Str_ConnDB)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        DB.Open(Str_SELECT, CN, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If DB.Fields("AppAct").Value Then
            ckAppAct.Checked = True
        Else
            ckAppAct.Checked = False
        End If
        If DB.Fields("AppPon").Value Then
            ckPon.Checked = True
        Else
            ckPon.Checked = False
        End If
        If DB.Fields("AppVt").Value Then
            ckVt.Checked = True
        Else
            ckVt.Checked = False
        End If
        If DB.Fields("AppSr").Value Then
            ckSr.Checked = True
        Else
            ckSr.Checked = False
        End If
        If DB.Fields("AppCht").Value Then
            ckChetv.Checked = True
        Else
            ckChetv.Checked = False
        End If
        If DB.Fields("AppPyat").Value Then
            ckPyat.Checked = True
        Else
            ckPyat.Checked = False
        End If
        If DB.Fields("AppSub").Value Then
            ckSub.Checked = True
        Else
            ckSub.Checked = False
        End If
        If DB.Fields("AppVoskr").Value Then
            ckVoskr.Checked = True
        Else
            ckVoskr.Checked = False
        End If
        txtAppPath.Text = DB.Fields("AppPath").Value
        txtApp.Text = DB.Fields("AppParameters").Value
        ' A midnight time of day marks an unused slot here too. This is the same test the
        ' MouseClick load and Schedule use.
        If CType(DB.Fields("AppTime1").Value, DateTime).TimeOfDay <> TimeSpan.Zero Then
            dt1.Value = CType(DB.Fields("AppTime1").Value, DateTime)
            dt1.Checked = True
        Else
            dt1.Value = Today
            dt1.Checked = False
        End If
        If CType(DB.Fields("AppTime2").Value, DateTime).TimeOfDay <> TimeSpan.Zero Then
            dt2.Value = CType(DB.Fields("AppTime2").Value, DateTime)
            dt2.Checked = True
        Else
            dt2.Value = Today
            dt2.Checked = False
        End If
        If CType(DB.Fields("AppTime3").Value, DateTime).TimeOfDay <> TimeSpan.Zero Then
            dt3.Value = CType(DB.Fields("AppTime3").Value, DateTime)
            dt3.Checked = True
        Else
            dt3.Value = Today
            dt3.Checked = False
        End If
        If CType(DB.Fields("AppTime4").Value, DateTime).TimeOfDay <> TimeSpan.Zero Then
            dt4.Value = CType(DB.Fields("AppTime4").Value, DateTime)
            dt4.Checked = True
        Else
            dt4.Value = Today
            dt4.Checked = False
        End If
        If CType(DB.Fields("AppTime5").Value, DateTime).TimeOfDay <> TimeSpan.Zero Then
            dt5.Value = CType(DB.Fields("AppTime5").Value, DateTime)
            dt5.Checked = True
        Else
            dt5.Value = Today
            dt5.Checked = False
        End If
        If CType(DB.Fields("AppTime6").Value, DateTime).TimeOfDay <> TimeSpan.Zero Then
            dt6.Value = CType(DB.Fields("AppTime6").Value, DateTime)
            dt6.Checked = True
        Else
            dt6.Value = Today
            dt6.Checked = False
        End If
        ' An out-of-range sound position is ignored, and the combo keeps its current selection.
        Try
            cmbSndApp.SelectedIndex = DB.Fields("AppSoundID").Value
        Catch ex As Exception
        End Try
        DB.Close()
        CN.Close()
        btnEditApp.Enabled = True
        btnDelApp.Enabled = True
    End Sub

#Region " Shared routines "
    ''' <summary>
    ''' Weekday columns of Applications and Regular, Monday to Sunday, after their App or Bud prefix.
    ''' </summary>
    Private ReadOnly Days() As String = {"Pon", "Vt", "Sr", "Cht", "Pyat", "Sub", "Voskr"}
    ''' <summary>
    ''' The date on which BirthAlerts last ran. TimerBirth compares it with Today, so the alerts
    ''' repeat once per calendar day.
    ''' </summary>
    Private LastBirthCheck As Date

    ''' <summary>
    ''' Each call opens a new connection, which the caller owns and must close. Errors are not
    ''' caught here, so they reach the caller.
    ''' </summary>
    Private Function OpenDB() As Connection
        Dim CN As New Connection
        CN.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\budilnik.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD")
        Return CN
    End Function

    ''' <summary>
    ''' Opens an updatable recordset on SQL whose ? placeholders take Values in order.
    ''' </summary>
    Private Function OpenRs(ByVal CN As Connection, ByVal SQL As String, ByVal ParamArray Values() As Object) As Recordset
        ' Each value becomes a positional parameter, bound to the next ? in the SQL in the order
        ' given. With no values, the command text runs as it is.
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = CN
        Cmd.CommandText = SQL
        For Each Value As Object In Values
            Cmd.Parameters.Append(Cmd.CreateParameter(Value:=Value))
        Next
        Dim RS As New Recordset
        ' A dynamic cursor with optimistic locking makes the recordset updatable for AddNew, field
        ' writes and Delete. The caller closes it, then the connection.
        RS.Open(Cmd, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Return RS
    End Function

    ''' <summary>
    ''' Deletes the row that SQL selects by its id.
    ''' </summary>
    Private Sub DeleteRow(ByVal SQL As String, ByVal Id As Object)
        ' Delete acts on the current record, which is the first row the query returns. The id is
        ' expected to select exactly one row.
        Dim CN As Connection = OpenDB()
        Dim RS As Recordset = OpenRs(CN, SQL, Id)
        RS.Delete()
        RS.Close()
        CN.Close()
    End Sub

    ''' <summary>
    ''' A Yes/No question in the current culture; any culture other than cs-CZ and ru-RU gets En.
    ''' </summary>
    Private Function AskYes(ByVal En As String, ByVal Cs As String, ByVal Ru As String) As Boolean
        ' Starts as No. Exactly one of the three culture tests below holds, so one dialog always
        ' replaces it.
        Dim UserSelect As DialogResult = DialogResult.No
        If Thread.CurrentThread.CurrentUICulture.ToString <> "cs-CZ" And Thread.CurrentThread.CurrentUICulture.ToString <> "ru-RU" Then UserSelect = MessageBox.Show(En, "", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Thread.CurrentThread.CurrentUICulture.ToString = "cs-CZ" Then UserSelect = MessageBox.Show(Cs, "", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Thread.CurrentThread.CurrentUICulture.ToString = "ru-RU" Then UserSelect = MessageBox.Show(Ru, "", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        Return UserSelect = DialogResult.Yes
    End Function

    ''' <summary>
    ''' Clears a list and adds its columns for the current culture, En for any other than cs-CZ and
    ''' ru-RU, as frmSounds.List1_ini does: the hidden Ck (in a check list only wide enough for the
    ''' check box) and id first.
    ''' </summary>
    Private Sub List_ini(ByVal List As ListView, ByVal Id As String, ByVal Widths() As Integer, ByVal En() As String, ByVal Cs() As String, ByVal Ru() As String)
        ' English names are the default; cs-CZ and ru-RU replace them below.
        Dim Names() As String = En
        List.Clear()
        List.View = View.Details
        List.FullRowSelect = True
        If Thread.CurrentThread.CurrentUICulture.ToString = "cs-CZ" Then Names = Cs
        If Thread.CurrentThread.CurrentUICulture.ToString = "ru-RU" Then Names = Ru
        ' In a check list this first column holds only the box, so it is 22 pixels wide with no
        ' title. Otherwise it is width 0, titled Ck.
        List.Columns.Add(If(List.CheckBoxes, "", "Ck"), If(List.CheckBoxes, 22, 0), HorizontalAlignment.Left)
        ' Width 0 hides the id column, while its text stays readable as SubItems(1).
        List.Columns.Add(Id, 0, HorizontalAlignment.Left)
        ' Widths must have at least as many entries as Names. Each caller passes one width per
        ' visible column, for example three for List1.
        For I As Integer = 0 To Names.Length - 1
            List.Columns.Add(Names(I), Widths(I), HorizontalAlignment.Left)
        Next
    End Sub

    ''' <summary>
    ''' The checked weekdays and used time slots of an Applications (App) or Regular (Bud) row.
    ''' </summary>
    Private Function Schedule(ByVal RS As Recordset, ByVal Prefix As String) As String
        ' Builds text such as "Mon Wed 8:00 AM": checked days first, then used times, each
        ' followed by a space, with the last one trimmed.
        Dim Text As String = ""
        For I As Integer = 0 To 6
            ' Days starts on Monday, but AbbreviatedDayNames starts on Sunday, hence (I + 1) Mod
            ' 7. I = 0 (Pon) gives 1, Monday; I = 6 (Voskr) gives 0, Sunday.
            If RS.Fields(Prefix & Days(I)).Value Then Text &= Thread.CurrentThread.CurrentUICulture.DateTimeFormat.AbbreviatedDayNames((I + 1) Mod 7) & " "
        Next
        For I As Integer = 1 To 6
            ' Slots whose time of day is midnight are left out, as unused.
            If CDate(RS.Fields(Prefix & "Time" & I).Value).TimeOfDay <> TimeSpan.Zero Then Text &= CDate(RS.Fields(Prefix & "Time" & I).Value).ToShortTimeString & " "
        Next
        Return Trim(Text)
    End Function

    ''' <summary>
    ''' The path at a position in the sound list, or "" for a position past it, as when the sound
    ''' there has been deleted since.
    ''' </summary>
    Private Function SoundFile(ByVal Position As Integer) As String
        ' A negative position, such as -1 for no selection, also gives "".
        If Position < 0 Or Position >= FileNames.Length Then Return ""
        Return FileNames(Position)
    End Function

    ''' <summary>
    ''' Sounds_Fill runs first, so the combos and FileNames exist before any list or timer uses a
    ''' stored sound position.
    ''' </summary>
    Private Sub frmTab_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Sounds_Fill()
        List1_Fill()
        ListBirth_Fill()
        ListBud_Fill()
        ListAppReg_Fill()
        ListApp_Fill()
        ' All five timers tick every 60000 ms, once a minute. Each handler looks for entries due
        ' at the current hour and minute.
        For Each T As System.Windows.Forms.Timer In New System.Windows.Forms.Timer() {Timer1, TimerBirth, TimerBud, TimerApp, TimerAppReg}
            T.Interval = 60000
            T.Start()
        Next
        ' Birthday alerts are checked once at start-up. This also sets LastBirthCheck, so
        ' TimerBirth waits for the next day.
        BirthAlerts()
    End Sub

    ''' <summary>
    ''' Fills cmbSndApp, cmbBud and FileNames from Sounds in SoundID order, the order frmAddApp
    ''' uses, so that AppSoundID and BudSoundID index all three alike.
    ''' </summary>
    Private Sub Sounds_Fill()
        ' Both combos and FileNames are rebuilt from the same rows in the same order, which keeps
        ' a stored position pointing at the same sound in all three.
        Dim Paths As New List(Of String)
        cmbSndApp.Items.Clear()
        cmbBud.Items.Clear()
        Dim CN As Connection = OpenDB()
        Dim RS As Recordset = OpenRs(CN, "SELECT*FROM Sounds ORDER BY SoundID")
        Do Until RS.EOF
            cmbSndApp.Items.Add(CStr(RS.Fields("SoundFileName").Value))
            cmbBud.Items.Add(CStr(RS.Fields("SoundFileName").Value))
            Paths.Add(CStr(RS.Fields("FullPath").Value))
            RS.MoveNext()
        Loop
        RS.Close()
        CN.Close()
        FileNames = Paths.ToArray()
        ' With no sounds, both combos stay at SelectedIndex -1, and SoundFile(-1) returns "".
        If Paths.Count > 0 Then
            cmbSndApp.SelectedIndex = 0
            cmbBud.SelectedIndex = 0
        End If
    End Sub
#End Region

#Region " Tasks "
    Private Sub List1_Fill()
        ' Columns are Ck, OrderID, Date, Time and Task. The task text therefore sits at
        ' SubItems(4), where the selection and delete handlers read it.
        List_ini(List1, "OrderID", {80, 70, 420}, {"Date", "Time", "Task"}, {"Datum", "Čas", "Úkol"}, {"Дата", "Время", "Задание"})
        txtOrder.Text = ""
        Dim CN As Connection = OpenDB()
        Dim RS As Recordset
        If rbDate.Checked Then
            ' DATEDIFF in days equal to 0 keeps tasks on the picked calendar day, whatever their
            ' time.
            RS = OpenRs(CN, "SELECT*FROM Orders WHERE DATEDIFF('d',OrderDate,?)=0 ORDER BY OrderDate,OrderTime", dtdate.Value.Date)
        ElseIf rbPeriod.Checked Then
            ' Inclusive at both ends. From the 1st to the 3rd keeps the 1st, 2nd and 3rd; a start
            ' after the end keeps nothing.
            RS = OpenRs(CN, "SELECT*FROM Orders WHERE DATEDIFF('d',?,OrderDate)>=0 AND DATEDIFF('d',OrderDate,?)>=0 ORDER BY OrderDate,OrderTime", dtdate.Value.Date, dtDateTo.Value.Date)
        ElseIf rbNotDone.Checked Then
            RS = OpenRs(CN, "SELECT*FROM Orders WHERE Done=False ORDER BY OrderDate,OrderTime")
        Else
            ' The remaining case, rbAll, lists every task.
            RS = OpenRs(CN, "SELECT*FROM Orders ORDER BY OrderDate,OrderTime")
        End If
        Do Until RS.EOF
            Dim Item As New ListViewItem("")
            Item.SubItems.Add(CStr(RS.Fields("OrderID").Value))
            Item.SubItems.Add(CDate(RS.Fields("OrderDate").Value).ToShortDateString)
            Item.SubItems.Add(CDate(RS.Fields("OrderTime").Value).ToShortTimeString)
            Item.SubItems.Add(CStr(RS.Fields("Order").Value))
            List1.Items.Add(Item)
            RS.MoveNext()
        Loop
        RS.Close()
        CN.Close()
    End Sub

    ''' <summary>
    ''' A filter change refills the list. The designer's own settings during construction do not.
    ''' </summary>
    Private Sub Filter_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDate.CheckedChanged, rbPeriod.CheckedChanged, rbAll.CheckedChanged, rbNotDone.CheckedChanged, dtdate.ValueChanged, dtDateTo.ValueChanged
        ' Created is False while the designer code sets initial values, so no database query runs
        ' before the form exists.
        If Created Then List1_Fill()
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        If List1.SelectedItems.Count < 1 Then Exit Sub
        ' Shows only the task text. Editing goes through frmAddOrder.
        txtOrder.Text = List1.SelectedItems(0).SubItems(4).Text
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click, cnAdd.Click, mnuAddOrder.Click
        ' Add = True tells the shared state that the dialog is for a new task. Sounds and tasks
        ' are both reloaded after it closes.
        Add = True
        Dim AddForm As New frmAddOrder
        AddForm.ShowDialog()
        AddForm.Dispose()
        Sounds_Fill()
        List1_Fill()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click, cnEdit.Click
        If List1.SelectedItems.Count < 1 Then Exit Sub
        Add = False
        ' OrderID is set from the hidden id column before the dialog is created.
        OrderID = CLng(List1.SelectedItems(0).SubItems(1).Text)
        Dim AddForm As New frmAddOrder
        AddForm.ShowDialog()
        AddForm.Dispose()
        Sounds_Fill()
        List1_Fill()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click, cnDelete.Click
        If List1.SelectedItems.Count < 1 Then Exit Sub
        Dim Text As String = List1.SelectedItems(0).SubItems(4).Text
        ' AskYes shows the question in the current culture. Answering No leaves the task
        ' untouched.
        If Not AskYes("Delete task '" & Text & "'?", "Odstranit úkol '" & Text & "'?", "Удалить задание '" & Text & "'?") Then Exit Sub
        DeleteRow("SELECT*FROM Orders WHERE OrderID=?", CLng(List1.SelectedItems(0).SubItems(1).Text))
        List1_Fill()
    End Sub

    Private Sub cnmnuDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnmnuDone.Click
        If List1.SelectedItems.Count < 1 Then Exit Sub
        Dim CN As Connection = OpenDB()
        Dim RS As Recordset = OpenRs(CN, "SELECT*FROM Orders WHERE OrderID=?", CLng(List1.SelectedItems(0).SubItems(1).Text))
        ' A done task no longer matches the not-done filter or the Timer1 query.
        RS.Fields("Done").Value = True
        RS.Update()
        RS.Close()
        CN.Close()
        List1_Fill()
    End Sub

    Private Sub ckSounds_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckSounds.CheckedChanged
        PlaySounds = ckSounds.Checked
    End Sub

    ''' <summary>
    ''' Opens an alert for each task not done whose date and time, or reminder date and time, are
    ''' today and this minute. frmAlert reads the globals when it loads, which Show does at once;
    ''' when it closes, the list shows what it stored.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim CN As Connection = OpenDB()
        ' AND binds tighter than OR, so a row matches on its task date and minute, or on its
        ' reminder date and minute. The four values fill the ? marks in that order.
        Dim RS As Recordset = OpenRs(CN, "SELECT*FROM Orders WHERE Done=False AND (DATEDIFF('d',OrderDate,?)=0 AND DATEDIFF('n',OrderTime,?)=0 OR DATEDIFF('d',RemindDate,?)=0 AND DATEDIFF('n',RemindTime,?)=0)", _
            Today, CDate(Now.ToShortTimeString), Today, CDate(Now.ToShortTimeString))
        Do Until RS.EOF
            Order = CStr(RS.Fields("Order").Value)
            OrderID = CLng(RS.Fields("OrderID").Value)
            OrderDateTime = CDate(RS.Fields("OrderDate").Value).ToShortDateString & " " & CDate(RS.Fields("OrderTime").Value).ToShortTimeString
            RemindDateTime = ""
            ' A task with no reminder date shows an empty reminder text.
            If Not IsDBNull(RS.Fields("RemindDate").Value) Then RemindDateTime = CDate(RS.Fields("RemindDate").Value).ToShortDateString & " " & CDate(RS.Fields("RemindTime").Value).ToShortTimeString
            Sound = CInt(RS.Fields("SoundID").Value)
            Dim Alert As New frmAlert
            ' Each alert refills the task list when it closes, so the list shows what the alert
            ' stored.
            AddHandler Alert.FormClosed, Sub() List1_Fill()
            Alert.Show()
            RS.MoveNext()
        Loop
        RS.Close()
        CN.Close()
    End Sub
#End Region

#Region " Menus and tray "
    Private Sub mnuSounds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSounds.Click, mnuSound1.Click
        Dim SoundsForm As New frmSounds
        SoundsForm.ShowDialog()
        SoundsForm.Dispose()
        ' The combos and FileNames are reloaded after the sounds dialog closes.
        Sounds_Fill()
    End Sub

    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' Copies the database file, overwriting any file at the chosen path.
        IO.File.Copy(IO.Path.Combine(Application.StartupPath, "budilnik.mdb"), SaveFileDialog1.FileName, True)
    End Sub

    Private Sub mnuRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRestore.Click
        If ofd1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' Overwrites budilnik.mdb with the chosen file. Every list, and the sounds, are then
        ' reloaded so nothing shows rows from the replaced file.
        IO.File.Copy(ofd1.FileName, IO.Path.Combine(Application.StartupPath, "budilnik.mdb"), True)
        Sounds_Fill()
        List1_Fill()
        ListBirth_Fill()
        ListBud_Fill()
        ListAppReg_Fill()
        ListApp_Fill()
    End Sub

    Private Sub mnuHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHide.Click, cnmnuHide.Click, mnuHideBirth.Click
        ' Hide keeps the form, and its timers, running. The tray icon's double-click or menu shows
        ' it again.
        Me.Hide()
    End Sub

    Private Sub cnmnuShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnmnuShow.Click, ni1.DoubleClick
        Me.Show()
        Me.Activate()
    End Sub

    Private Sub cnmnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnmnuExit.Click
        ' The tray icon is hidden before the exit.
        ni1.Visible = False
        Application.Exit()
    End Sub

    Private Sub mnuLng_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLng.Click
        Dim LngForm As New frmLng
        LngForm.Show()
        ' The tray icon is hidden before this form closes, while frmLng is shown.
        ni1.Visible = False
        Me.Close()
    End Sub
#End Region

#Region " Birthdays "
    ''' <summary>
    ''' Days from a date to the next birthday on BirthDate's day and month: 0 today, and across the
    ''' year's end when this year's has passed.
    ''' </summary>
    Friend Function DaysToBirthday(ByVal BirthDate As Date, ByVal FromDate As Date) As Integer
        ' DateSerial rolls an impossible day forward, so a 29 February birthday counts as 1 March
        ' in non-leap years. FromDate should carry no time: with a time, a birthday today compares
        ' as earlier and moves to next year.
        Dim NextBirthday As Date = DateSerial(FromDate.Year, BirthDate.Month, BirthDate.Day)
        If NextBirthday < FromDate Then NextBirthday = DateSerial(FromDate.Year + 1, BirthDate.Month, BirthDate.Day)
        ' Example: from 30 December with a birthday on 2 January, this year's date has passed, so
        ' next year's is used, and the result is 3.
        Return CInt(DateDiff(DateInterval.Day, FromDate, NextBirthday))
    End Function

    Private Sub ListBirth_Fill()
        List_ini(ListBirth, "BirthID", {300, 120}, {"Name", "Birth date"}, {"Jméno", "Datum narození"}, {"Имя", "Дата рождения"})
        Dim CN As Connection = OpenDB()
        Dim RS As Recordset = OpenRs(CN, "SELECT*FROM Birthday ORDER BY Name")
        Do Until RS.EOF
            Dim Days As Integer = DaysToBirthday(CDate(RS.Fields("BirthDate").Value), Today)
            ' And binds tighter than Or. Rows are kept for all, for today only (0 days), or for
            ' near (1 to 7 days, today excluded).
            If rbAllBirth.Checked Or rbToday.Checked And Days = 0 Or rbNear.Checked And Days > 0 And Days <= 7 Then
                Dim Item As New ListViewItem("")
                Item.SubItems.Add(CStr(RS.Fields("BirthID").Value))
                Item.SubItems.Add(CStr(RS.Fields("Name").Value))
                Item.SubItems.Add(CDate(RS.Fields("BirthDate").Value).ToShortDateString)
                ListBirth.Items.Add(Item)
            End If
            RS.MoveNext()
        Loop
        RS.Close()
        CN.Close()
    End Sub

    Private Sub BirthFilter_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbToday.CheckedChanged, rbNear.CheckedChanged, rbAllBirth.CheckedChanged
        If Created Then ListBirth_Fill()
    End Sub

    Private Sub btnAddBirth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddBirth.Click, cnmnuAddBirth.Click, mnuAddBirth.Click
        Add = True
        Dim BirthForm As New frmAddBirth
        BirthForm.ShowDialog()
        BirthForm.Dispose()
        ListBirth_Fill()
    End Sub

    Private Sub btnEditBirth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditBirth.Click, cnmnuEditBirth.Click, mnuEditBirth.Click
        If ListBirth.SelectedItems.Count < 1 Then Exit Sub
        Add = False
        ' BirthID is taken from the hidden column before frmAddBirth opens for editing.
        BirthID = CInt(ListBirth.SelectedItems(0).SubItems(1).Text)
        Dim BirthForm As New frmAddBirth
        BirthForm.ShowDialog()
        BirthForm.Dispose()
        ListBirth_Fill()
    End Sub

    Private Sub btnDelBirth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelBirth.Click, cnmnuDelBirth.Click, mnuDelBirth.Click
        If ListBirth.SelectedItems.Count < 1 Then Exit Sub
        Dim Name As String = ListBirth.SelectedItems(0).SubItems(2).Text
        If Not AskYes("Delete birthday '" & Name & "'?", "Odstranit narozeniny '" & Name & "'?", "Удалить день рождения '" & Name & "'?") Then Exit Sub
        DeleteRow("SELECT*FROM Birthday WHERE BirthID=?", CInt(ListBirth.SelectedItems(0).SubItems(1).Text))
        ListBirth_Fill()
    End Sub

    ''' <summary>
    ''' Turns RemindMe of the selected birthday over, 1 to 0 and 0 to 1.
    ''' </summary>
    Private Sub mnuRemindBirth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRemindBirth.Click, cnmnuRemindBirth.Click
        If ListBirth.SelectedItems.Count < 1 Then Exit Sub
        Dim CN As Connection = OpenDB()
        Dim RS As Recordset = OpenRs(CN, "SELECT*FROM Birthday WHERE BirthID=?", CInt(ListBirth.SelectedItems(0).SubItems(1).Text))
        ' Any value other than 1 becomes 1. For example, 0 gives 1, 1 gives 0 and 2 gives 1.
        RS.Fields("RemindMe").Value = If(CInt(RS.Fields("RemindMe").Value) = 1, 0, 1)
        RS.Update()
        RS.Close()
        CN.Close()
        ListBirth_Fill()
    End Sub

    ''' <summary>
    ''' Opens an alert for each birthday to be reminded of that is today or in the next 7 days.
    ''' </summary>
    Private Sub BirthAlerts()
        ' Set first, so TimerBirth skips the rest of today whatever the query does.
        LastBirthCheck = Today
        Dim CN As Connection = OpenDB()
        Dim RS As Recordset = OpenRs(CN, "SELECT*FROM Birthday WHERE RemindMe=1")
        Do Until RS.EOF
            ' Counts today (0) as well as the next seven days.
            If DaysToBirthday(CDate(RS.Fields("BirthDate").Value), Today) <= 7 Then
                BirthName = CStr(RS.Fields("Name").Value)
                BirthDate = CDate(RS.Fields("BirthDate").Value).ToShortDateString
                Dim Alert As New frmBirthAlert
                Alert.Show()
            End If
            RS.MoveNext()
        Loop
        RS.Close()
        CN.Close()
    End Sub

    Private Sub TimerBirth_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerBirth.Tick
        ' Runs on the first tick after the date changes, for example just after midnight, while
        ' the program stays open.
        If Today <> LastBirthCheck Then BirthAlerts()
    End Sub
#End Region

#Region " Periodic reminders "
    Private Sub ListBud_Fill()
        ' Stays False while item checks are set from BudAct and is set back once the fill
        ' completes, as with AllowCheckControl.
        AllowCheckBud = False
        List_ini(ListBud, "BudID", {330, 200}, {"Text", "Days and time"}, {"Text", "Dny a čas"}, {"Текст", "Дни и время"})
        ' The detail text is cleared because the rebuilt list has no selection.
        txtBud1.Text = ""
        Dim CN As Connection = OpenDB()
        Dim RS As Recordset = OpenRs(CN, "SELECT*FROM Regular ORDER BY BudID")
        Do Until RS.EOF
            Dim Item As New ListViewItem("")
            Item.Checked = RS.Fields("BudAct").Value
            Item.SubItems.Add(CStr(RS.Fields("BudID").Value))
            Item.SubItems.Add(CStr(RS.Fields("BudText").Value))
            Item.SubItems.Add(Schedule(RS, "Bud"))
            ListBud.Items.Add(Item)
            RS.MoveNext()
        Loop
        RS.Close()
        CN.Close()
        AllowCheckBud = True
    End Sub

    ''' <summary>
    ''' The editor needs a text, a day and a time; each missing one is refused with a message.
    ''' </summary>
    Private Function BudComplete() As Boolean
        Dim En As String = "", Cs As String = "", Ru As String = ""
        ' The checks run time, then day, then text, and each overwrites the last. The message
        ' shown is for the last failure: no text and no day gives "Reminder text not entered".
        If Not (tp1.Checked Or tp2.Checked Or tp3.Checked Or tp4.Checked Or tp5.Checked Or tp6.Checked) Then
            En = "Not selected reminder time" : Cs = "Není zvolen čas připomínky" : Ru = "Не установлено время напоминания"
        End If
        If Not (ck1.Checked Or ck2.Checked Or ck3.Checked Or ck4.Checked Or ck5.Checked Or ck6.Checked Or ck7.Checked) Then
            En = "Not selected reminder day" : Cs = "Není zvolen den připomínky" : Ru = "Не выбран ни один день для напоминания"
        End If
        If Trim(txtBud.Text) = "" Then
            En = "Reminder text not entered" : Cs = "Není zadán text připomínky" : Ru = "Не введен текст напоминания"
        End If
        ' Messages appear only for en-US, cs-CZ and ru-RU. Under any other culture an incomplete
        ' editor is refused silently.
        If En = "" Then Return True
        If Thread.CurrentThread.CurrentUICulture.ToString = "en-US" Then MessageBox.Show(En, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        If Thread.CurrentThread.CurrentUICulture.ToString = "cs-CZ" Then MessageBox.Show(Cs, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        If Thread.CurrentThread.CurrentUICulture.ToString = "ru-RU" Then MessageBox.Show(Ru, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return False
    End Function

    ''' <summary>
    ''' Writes the editor into the current row; an unchecked time picker is an unused slot, 0:00.
    ''' </summary>
    Private Sub BudSave(ByVal RS As Recordset)
        ' ck1 to ck7 pair with Days by position, so ck1 is the Monday (BudPon) column and ck7 the
        ' Sunday one.
        Dim DayBoxes() As CheckBox = {ck1, ck2, ck3, ck4, ck5, ck6, ck7}
        Dim Times() As DateTimePicker = {tp1, tp2, tp3, tp4, tp5, tp6}
        RS.Fields("BudAct").Value = ckActive.Checked
        RS.Fields("BudText").Value = txtBud.Text
        RS.Fields("BudSoundID").Value = cmbBud.SelectedIndex
        For I As Integer = 0 To 6
            RS.Fields("Bud" & Days(I)).Value = DayBoxes(I).Checked
        Next
        For I As Integer = 0 To 5
            ' An unchecked slot is written as "0:00", which the loader and the timer read as
            ' unused.
            RS.Fields("BudTime" & (I + 1)).Value = If(Times(I).Checked, Times(I).Value.ToShortTimeString, "0:00")
        Next
        RS.Update()
        ' The recordset is closed here. The caller still closes the connection.
        RS.Close()
    End Sub

    Private Sub btnAddBud_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddBud.Click
        If Not BudComplete() Then Exit Sub
        Dim CN As Connection = OpenDB()
        ' No parameters are passed, so the command text is run as given. AddNew then starts a
        ' blank row for BudSave to fill.
        Dim RS As Recordset = OpenRs(CN, "Regular")
        RS.AddNew()
        BudSave(RS)
        CN.Close()
        ListBud_Fill()
    End Sub

    Private Sub btnEditBud_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditBud.Click
        ' OrElse skips BudComplete, and its message, when nothing is selected.
        If ListBud.SelectedItems.Count < 1 OrElse Not BudComplete() Then Exit Sub
        Dim CN As Connection = OpenDB()
        BudSave(OpenRs(CN, "SELECT*FROM Regular WHERE BudID=?", CLng(ListBud.SelectedItems(0).SubItems(1).Text)))
        CN.Close()
        ListBud_Fill()
    End Sub

    Private Sub btnDelBud_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelBud.Click, cnmnuDelBud.Click
        If ListBud.SelectedItems.Count < 1 Then Exit Sub
        Dim Text As String = ListBud.SelectedItems(0).SubItems(2).Text
        If Not AskYes("Delete periodic reminder '" & Text & "'?", "Odstranit pravidelnou připomínku '" & Text & "'?", "Удалить периодическое напоминание '" & Text & "'?") Then Exit Sub
        DeleteRow("SELECT*FROM Regular WHERE BudID=?", CLng(ListBud.SelectedItems(0).SubItems(1).Text))
        ListBud_Fill()
    End Sub

    ''' <summary>
    ''' Loads the selected reminder into the editor and shows its text in txtBud1.
    ''' </summary>
    Private Sub ListBud_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBud.SelectedIndexChanged
        If ListBud.SelectedItems.Count < 1 Then Exit Sub
        Dim DayBoxes() As CheckBox = {ck1, ck2, ck3, ck4, ck5, ck6, ck7}
        Dim Times() As DateTimePicker = {tp1, tp2, tp3, tp4, tp5, tp6}
        Dim CN As Connection = OpenDB()
        Dim RS As Recordset = OpenRs(CN, "SELECT*FROM Regular WHERE BudID=?", CLng(ListBud.SelectedItems(0).SubItems(1).Text))
        txtBud.Text = CStr(RS.Fields("BudText").Value)
        txtBud1.Text = txtBud.Text
        ckActive.Checked = RS.Fields("BudAct").Value
        ' A stored position of -1 clears the combo, and positions past its end are ignored.
        If CInt(RS.Fields("BudSoundID").Value) < cmbBud.Items.Count Then cmbBud.SelectedIndex = CInt(RS.Fields("BudSoundID").Value)
        For I As Integer = 0 To 6
            DayBoxes(I).Checked = RS.Fields("Bud" & Days(I)).Value
        Next
        For I As Integer = 0 To 5
            Dim Slot As Date = CDate(RS.Fields("BudTime" & (I + 1)).Value)
            ' Today's date plus the stored time of day. Unused slots get today at midnight and are
            ' unchecked on the next line.
            Times(I).Value = Today.Add(Slot.TimeOfDay)
            Times(I).Checked = Slot.TimeOfDay <> TimeSpan.Zero
        Next
        RS.Close()
        CN.Close()
    End Sub

    ''' <summary>
    ''' Opens an alert for each active reminder set for today's weekday with a used slot at this
    ''' minute.
    ''' </summary>
    Private Sub TimerBud_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerBud.Tick
        Dim CN As Connection = OpenDB()
        Dim RS As Recordset = OpenRs(CN, "SELECT*FROM Regular WHERE BudAct=True")
        Do Until RS.EOF
            ' DayOfWeek counts from Sunday = 0. Adding 6 mod 7 maps Monday 1 to 0 (Pon) and Sunday
            ' 0 to 6 (Voskr).
            If RS.Fields("Bud" & Days((Now.DayOfWeek + 6) Mod 7)).Value Then
                For I As Integer = 1 To 6
                    Dim Slot As Date = CDate(RS.Fields("BudTime" & I).Value)
                    ' Only the hour and minute are compared. A slot set to midnight never fires,
                    ' because midnight means unused.
                    If Slot.TimeOfDay <> TimeSpan.Zero And Slot.Hour = Now.Hour And Slot.Minute = Now.Minute Then
                        BudText = CStr(RS.Fields("BudText").Value)
                        BudTime = Slot.ToShortTimeString
                        ' SoundFile turns a position outside FileNames, such as a since-deleted
                        ' sound, into "".
                        BudSoundName = SoundFile(RS.Fields("BudSoundID").Value)
                        Dim Alert As New frmAlertBud
                        Alert.Show()
                    End If
                Next
            End If
            RS.MoveNext()
        Loop
        RS.Close()
        CN.Close()
    End Sub
#End Region

#Region " External applications "
    ''' <summary>
    ''' Scheduled programs (AppReg = True). The item's check is AppAct, AppID is in SubItems(1) and
    ''' the path in SubItems(3); AllowCheckControl stays False while filling, so nothing is written.
    ''' </summary>
    Private Sub ListAppReg_Fill()
        AllowCheckControl = False
        List_ini(ListAppReg, "AppID", {200, 330}, {"Days and time", "Application"}, {"Dny a čas", "Aplikace"}, {"Дни и время", "Приложение"})
        Dim CN As Connection = OpenDB()
        Dim RS As Recordset = OpenRs(CN, "SELECT*FROM Applications WHERE AppReg=True ORDER BY AppID")
        Do Until RS.EOF
            Dim Item As New ListViewItem("")
            ' Setting Checked here raises ListAppReg_ItemCheck, which returns at once because the
            ' flag was set to False above.
            Item.Checked = RS.Fields("AppAct").Value
            Item.SubItems.Add(CStr(RS.Fields("AppID").Value))
            Item.SubItems.Add(Schedule(RS, "App"))
            Item.SubItems.Add(CStr(RS.Fields("AppPath").Value))
            ListAppReg.Items.Add(Item)
            RS.MoveNext()
        Loop
        RS.Close()
        CN.Close()
        ' Set only after the reader has closed. If reading throws, the flag stays False and check
        ' toggles are ignored until a later fill succeeds.
        AllowCheckControl = True
    End Sub

    ''' <summary>
    ''' One-time programs (AppReg = False), with their date and time.
    ''' </summary>
    Private Sub ListApp_Fill()
        List_ini(ListApp, "AppID", {200, 330}, {"Date and time", "Application"}, {"Datum a čas", "Aplikace"}, {"Дата и время", "Приложение"})
        Dim CN As Connection = OpenDB()
        ' One-time programs are listed by date, then time.
        Dim RS As Recordset = OpenRs(CN, "SELECT*FROM Applications WHERE AppReg=False ORDER BY AppOneDate,AppOneTime")
        Do Until RS.EOF
            Dim Item As New ListViewItem("")
            Item.Checked = RS.Fields("AppAct").Value
            Item.SubItems.Add(CStr(RS.Fields("AppID").Value))
            Item.SubItems.Add(CDate(RS.Fields("AppOneDate").Value).ToShortDateString & " " & CDate(RS.Fields("AppOneTime").Value).ToShortTimeString)
            Item.SubItems.Add(CStr(RS.Fields("AppPath").Value))
            ListApp.Items.Add(Item)
            RS.MoveNext()
        Loop
        RS.Close()
        CN.Close()
    End Sub

    Private Sub btnSelectApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectApp.Click
        ' Cleared so the dialog starts with no file name. The path text box changes only on OK.
        ofdApp.FileName = ""
        If ofdApp.ShowDialog() = DialogResult.OK Then txtAppPath.Text = ofdApp.FileName
    End Sub
#End Region

End Class
