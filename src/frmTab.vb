Imports System.Data.OleDb.OleDbCommand
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports ADODB
Imports System.Globalization.CultureInfo
Imports System.Threading
Partial Public Class frmTab
    Inherits System.Windows.Forms.Form

#Region " Fields "
    ''' <summary>
    ''' This field hides the CheckState enum inside the class, which is why the enum has to be
    ''' written fully qualified further down.
    ''' </summary>
    Dim CheckState As Integer
    Private AppPath As String
    Private AppParameters As String
    Dim AllowCheckControl As Boolean
#End Region

    Friend WithEvents ck4 As System.Windows.Forms.CheckBox
    Friend WithEvents btnDelApp As System.Windows.Forms.Button
    Friend WithEvents ckAppAct As System.Windows.Forms.CheckBox
    Friend WithEvents btnEditApp As System.Windows.Forms.Button
    Friend WithEvents cmbSndApp As System.Windows.Forms.ComboBox
    Friend WithEvents dt6 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ckPon As System.Windows.Forms.CheckBox
    Friend WithEvents ckVoskr As System.Windows.Forms.CheckBox
    Friend WithEvents ckSub As System.Windows.Forms.CheckBox
    Friend WithEvents ckPyat As System.Windows.Forms.CheckBox
    Friend WithEvents ckChetv As System.Windows.Forms.CheckBox
    Friend WithEvents ckSr As System.Windows.Forms.CheckBox
    Friend WithEvents ckVt As System.Windows.Forms.CheckBox
    Friend WithEvents ListAppReg As System.Windows.Forms.ListView
    Friend WithEvents txtApp As System.Windows.Forms.TextBox
    Friend WithEvents txtAppPath As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Adds a new scheduled entry from the editor. It needs a path, at least one weekday and at
    ''' least one checked time, checked in that order.
    ''' </summary>
    Private Sub btnAddAppReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Trim(txtAppPath.Text) = "" Then
            ' A message is shown only for en-US, cs-CZ and ru-RU. Under any other UI culture the
            ' add still stops here, silently.
            If CType(Thread.CurrentThread.CurrentUICulture.ToString, String) = "en-US" Then _
            MessageBox.Show("Application to run not selected", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If CType(Thread.CurrentThread.CurrentUICulture.ToString, String) = "cs-CZ" Then _
            MessageBox.Show("Není zvolena žádná aplikace pro spouštění ", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If CType(Thread.CurrentThread.CurrentUICulture.ToString, String) = "ru-RU" Then _
            MessageBox.Show("Не выбрано приложение для запуска", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If ckPon.Checked = False And ckVt.Checked = False And ckSr.Checked = False And ckChetv.Checked = False _
        And ckPyat.Checked = False And ckSub.Checked = False And ckVoskr.Checked = False Then
            If CType(Thread.CurrentThread.CurrentUICulture.ToString, String) = "en-US" Then _
            MessageBox.Show("Not selected application startup day", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If CType(Thread.CurrentThread.CurrentUICulture.ToString, String) = "cs-CZ" Then _
            MessageBox.Show("Není zvolen den pro spouštění aplikace", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If CType(Thread.CurrentThread.CurrentUICulture.ToString, String) = "ru-RU" Then _
             MessageBox.Show("Не выбран ни один день для запуска приложения", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If dt1.Checked = False And dt2.Checked = False And dt3.Checked = False And dt4.Checked = False _
        And dt5.Checked = False And dt6.Checked = False Then
            If CType(Thread.CurrentThread.CurrentUICulture.ToString, String) = "en-US" Then _
            MessageBox.Show("Not selected application startup time", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If CType(Thread.CurrentThread.CurrentUICulture.ToString, String) = "cs-CZ" Then _
            MessageBox.Show("Není zvolen čas spouštění aplikace", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If CType(Thread.CurrentThread.CurrentUICulture.ToString, String) = "ru-RU" Then _
            MessageBox.Show("Не установлено время запуска приложения", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim DB As New Recordset
        Dim CN As New Connection
        Dim Str_ConnDB As String = ""
        Str_ConnDB = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\budilnik.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Try
            CN.Open(Str_ConnDB)
        Catch ex As Exception
        End Try
        ' The filter and order only shape the recordset used for AddNew. The new row is always
        ' written with AppReg = True, whatever the filter.
        DB.Open("SELECT*FROM Applications WHERE AppReg=True ORDER BY AppID", CN, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        DB.AddNew()
        DB.Fields("AppAct").Value = ckAppAct.Checked
        DB.Fields("AppReg").Value = True
        ' SelectedIndex is -1 when no sound is chosen, and that value is stored as is.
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
        ' An unchecked picker leaves its AppTime field unassigned, so the row keeps the column's
        ' default for that slot.
        If dt1.Checked = True Then
            ' The time is stored as the culture's short time text, for example "7:30", with no
            ' seconds.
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
        ' Update commits the AddNew. The recordset is closed before its connection.
        DB.Update()
        DB.Close()
        CN.Close()
        ' The list is rebuilt to show the new row. Edit and delete stay off until an entry is
        ' selected again.
        ListAppReg_Fill()
        btnEditApp.Enabled = False
        btnDelApp.Enabled = False
    End Sub

    ''' <summary>
    ''' Flips AppAct for the row whose AppID sits in the toggled item's second column, and copies
    ''' the new value into the editor's active checkbox.
    ''' </summary>
    Private Sub ListAppReg_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
        ' ItemCheck also fires when items are checked from code, so while this flag is False a
        ' check change never reaches the database.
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
        End Try
        Try
            ' SubItems(1) must hold the numeric AppID. Text that is not a number throws here, the
            ' connection is closed, and nothing is written.
            Str_SELECT = "SELECT*FROM Applications WHERE AppID=" & CType(ListAppReg.Items(e.Index).SubItems(1).Text, Long)
            DB.Open(Str_SELECT, CN, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Catch ex As Exception
            CN.Close()
            Exit Sub
        End Try

        ' CurrentValue is the state before the click, so an item that is currently checked is
        ' being cleared and the row becomes inactive.
        If e.CurrentValue = System.Windows.Forms.CheckState.Checked Then
1:          DB.Fields("AppAct").Value = False
            ckAppAct.Checked = False
        Else
2:          DB.Fields("AppAct").Value = True
            ckAppAct.Checked = True
        End If
        DB.Update()
        DB.Close()
        CN.Close()

    End Sub

    ''' <summary>
    ''' Loads the selected entry into the editor. ListAppReg_SelectedIndexChanged repeats this body
    ''' line for line, so any change to the mapping must be made in both.
    ''' </summary>
    Private Sub ListAppReg_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If ListAppReg.SelectedItems.Count < 1 Then
            btnDelApp.Enabled = False
            btnEditApp.Enabled = False
            Exit Sub
        End If
        Dim DB As New Recordset
        Dim Str_SELECT As String = ""
        ' The conversion throws if the second column does not hold a number. Nothing here catches
        ' it.
        Str_SELECT = "SELECT*FROM Applications WHERE  AppID=" & CType(ListAppReg.SelectedItems(0).SubItems(1).Text, Long)
        Dim CN As New Connection
        Dim Str_ConnDB As String = ""
        Str_ConnDB = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\budilnik.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Try
            CN.Open(Str_ConnDB)
        Catch ex As Exception
        End Try
        DB.Open(Str_SELECT, CN, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' Each flag field is read as a Boolean. True checks the matching box and anything else
        ' clears it.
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
        ' A slot counts as set only when its short time string differs from "0:00". A time saved
        ' at exactly midnight therefore loads unchecked. ToShortTimeString follows the current
        ' culture.
        If CType(DB.Fields("AppTime1").Value, DateTime).ToShortTimeString <> "0:00" Then
            dt1.Text = CType(DB.Fields("AppTime1").Value, DateTime).ToShortTimeString
            dt1.Checked = True
        Else
            ' An unused slot is reset to midnight and unchecked, so no earlier entry's time is
            ' left showing.
            dt1.Text = (CType("0:00", DateTime)).ToShortTimeString
            dt1.Checked = False
        End If
        If CType(DB.Fields("AppTime2").Value, DateTime).ToShortTimeString <> "0:00" Then
            dt2.Text = CType(DB.Fields("AppTime2").Value, DateTime).ToShortTimeString
            dt2.Checked = True
        Else
            dt2.Text = (CType("0:00", DateTime)).ToShortTimeString
            dt2.Checked = False
        End If
        If CType(DB.Fields("AppTime3").Value, DateTime).ToShortTimeString <> "0:00" Then
            dt3.Text = CType(DB.Fields("AppTime3").Value, DateTime).ToShortTimeString
            dt3.Checked = True
        Else
            dt3.Text = (CType("0:00", DateTime)).ToShortTimeString
            dt3.Checked = False
        End If
        If CType(DB.Fields("AppTime4").Value, DateTime).ToShortTimeString <> "0:00" Then
            dt4.Text = CType(DB.Fields("AppTime4").Value, DateTime).ToShortTimeString
            dt4.Checked = True
        Else
            dt4.Text = (CType("0:00", DateTime)).ToShortTimeString
            dt4.Checked = False
        End If
        If CType(DB.Fields("AppTime5").Value, DateTime).ToShortTimeString <> "0:00" Then
            dt5.Text = CType(DB.Fields("AppTime5").Value, DateTime).ToShortTimeString
            dt5.Checked = True
        Else
            dt5.Text = (CType("0:00", DateTime)).ToShortTimeString
            dt5.Checked = False
        End If
        If CType(DB.Fields("AppTime6").Value, DateTime).ToShortTimeString <> "0:00" Then
            dt6.Text = CType(DB.Fields("AppTime6").Value, DateTime).ToShortTimeString
            dt6.Checked = True
        Else
            dt6.Text = (CType("0:00", DateTime)).ToShortTimeString
            dt6.Checked = False
        End If
        Try
            ' A stored index outside the combo's range throws, which is swallowed, so the combo
            ' keeps whatever selection it had before.
            cmbSndApp.SelectedIndex = DB.Fields("AppSoundID").Value
        Catch ex As Exception
        End Try
        DB.Close()
        CN.Close()
        ' Edit and delete are enabled only after a row has loaded in full.
        btnEditApp.Enabled = True
        btnDelApp.Enabled = True
    End Sub

    ''' <summary>
    ''' Same load as ListAppReg_MouseClick, driven by selection changes, including keyboard moves.
    ''' When the selection is cleared, only the buttons are disabled.
    ''' </summary>
    Private Sub ListAppReg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A selection change can pass through a state with nothing selected, and that pass only
        ' disables the buttons.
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
        If CType(DB.Fields("AppTime1").Value, DateTime).ToShortTimeString <> "0:00" Then
            dt1.Text = CType(DB.Fields("AppTime1").Value, DateTime).ToShortTimeString
            dt1.Checked = True
        Else
            dt1.Text = (CType("0:00", DateTime)).ToShortTimeString
            dt1.Checked = False
        End If
        If CType(DB.Fields("AppTime2").Value, DateTime).ToShortTimeString <> "0:00" Then
            dt2.Text = CType(DB.Fields("AppTime2").Value, DateTime).ToShortTimeString
            dt2.Checked = True
        Else
            dt2.Text = (CType("0:00", DateTime)).ToShortTimeString
            dt2.Checked = False
        End If
        If CType(DB.Fields("AppTime3").Value, DateTime).ToShortTimeString <> "0:00" Then
            dt3.Text = CType(DB.Fields("AppTime3").Value, DateTime).ToShortTimeString
            dt3.Checked = True
        Else
            dt3.Text = (CType("0:00", DateTime)).ToShortTimeString
            dt3.Checked = False
        End If
        If CType(DB.Fields("AppTime4").Value, DateTime).ToShortTimeString <> "0:00" Then
            dt4.Text = CType(DB.Fields("AppTime4").Value, DateTime).ToShortTimeString
            dt4.Checked = True
        Else
            dt4.Text = (CType("0:00", DateTime)).ToShortTimeString
            dt4.Checked = False
        End If
        If CType(DB.Fields("AppTime5").Value, DateTime).ToShortTimeString <> "0:00" Then
            dt5.Text = CType(DB.Fields("AppTime5").Value, DateTime).ToShortTimeString
            dt5.Checked = True
        Else
            dt5.Text = (CType("0:00", DateTime)).ToShortTimeString
            dt5.Checked = False
        End If
        If CType(DB.Fields("AppTime6").Value, DateTime).ToShortTimeString <> "0:00" Then
            dt6.Text = CType(DB.Fields("AppTime6").Value, DateTime).ToShortTimeString
            dt6.Checked = True
        Else
            dt6.Text = (CType("0:00", DateTime)).ToShortTimeString
            dt6.Checked = False
        End If
        Try
            cmbSndApp.SelectedIndex = DB.Fields("AppSoundID").Value
        Catch ex As Exception
        End Try
        DB.Close()
        CN.Close()
        btnEditApp.Enabled = True
        btnDelApp.Enabled = True
    End Sub
End Class
