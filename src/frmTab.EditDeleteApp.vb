' Edits and deletes rows of the Applications table in an Access database kept in the program's
' startup folder. The row is picked by the AppID in column 1 of the item selected in ListAppReg,
' after the user answers Yes to a prompt worded for the current UI culture. Both paths open a
' fresh ADODB connection, open an updatable recordset on that one AppID, write or delete, then
' close the recordset and the connection. After an edit the list is rebuilt with ListAppReg_Fill;
' after a delete only the selected item is removed. A timer tick hands off to AppS.
Imports System.Threading
Imports System.ServiceProcess
Partial Public Class frmTab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both the edit and delete buttons are switched off first. Nothing in this handler turns them
    ''' back on, so they stay off whether the edit stops early, is declined or completes.
    ''' </summary>
    Private Sub btnEditApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditApp.Click
        Dim CN As ADODB.Connection
        Dim SQL As String
        Dim RS As ADODB.Recordset
        Dim ConStr As String
        Dim UserSelect As DialogResult = DialogResult.No
        btnEditApp.Enabled = False
        btnDelApp.Enabled = False
        ' A path that is empty or only spaces is rejected. Under a UI culture other than these
        ' three, no message appears and the handler just ends.
        If Trim(txtAppPath.Text) = "" Then
            If System.Threading.Thread.CurrentThread.CurrentUICulture.ToString() = "en-US" Then MessageBox.Show("Application to run not selected", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If System.Threading.Thread.CurrentThread.CurrentUICulture.ToString() = "cs-CZ" Then MessageBox.Show("Není zvolena žádná aplikace pro spouštění ", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If System.Threading.Thread.CurrentThread.CurrentUICulture.ToString() = "ru-RU" Then MessageBox.Show("Не выбрано приложение для запуска", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' Any UI culture other than cs-CZ and ru-RU gets the English prompt.
            If System.Threading.Thread.CurrentThread.CurrentUICulture.ToString() <> "cs-CZ" And System.Threading.Thread.CurrentThread.CurrentUICulture.ToString() <> "ru-RU" Then UserSelect = MessageBox.Show("Edit extenal application  '" & ListAppReg.SelectedItems.Item(0).SubItems(3).Text & "' start?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If System.Threading.Thread.CurrentThread.CurrentUICulture.ToString() = "cs-CZ" Then UserSelect = MessageBox.Show("Opravit spouštění externí aplikace '" & ListAppReg.SelectedItems.Item(0).SubItems(3).Text & "' ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If System.Threading.Thread.CurrentThread.CurrentUICulture.ToString() = "ru-RU" Then UserSelect = MessageBox.Show("Исправить запуск внешнего приложения'" & ListAppReg.SelectedItems.Item(0).SubItems(3).Text & "' ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' The prompts read column 3 of the selected item, and the query reads its AppID from
            ' column 1. Both assume at least one item is selected.
            If UserSelect = DialogResult.No Then Exit Sub
            RS = New ADODB.Recordset
            ' CInt turns the column text into the key, so "7" gives WHERE AppID=7. Text that is
            ' not a number throws here, before any connection is made.
            SQL = "SELECT*FROM Applications WHERE AppID=" & CInt(ListAppReg.SelectedItems.Item(0).SubItems(1).Text)
            CN = New ADODB.Connection
            ConStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\budilnik.mdb;Jet OLEDB:Database Password=<DB_PASSWORD>"
            ' An Open error is shown and the edit stops there.
            Try
                CN.Open(ConStr)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            ' A dynamic cursor with optimistic locking makes the row writable. The field
            ' assignments below change the current row, and RS.Update writes them back in one go.
            RS.Open(SQL, CN, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            RS.Fields("AppAct").Value = ckAppAct.Checked
            ' The sound is stored as the combo box position, so it is -1 when nothing is selected.
            RS.Fields("AppSoundID").Value = cmbSndApp.SelectedIndex
            RS.Fields("AppPath").Value = txtAppPath.Text
            RS.Fields("AppParameters").Value = txtApp.Text
            RS.Fields("AppPon").Value = ckPon.Checked
            RS.Fields("AppVt").Value = ckVt.Checked
            RS.Fields("AppSr").Value = ckSr.Checked
            RS.Fields("AppCht").Value = ckChetv.Checked
            RS.Fields("AppPyat").Value = ckPyat.Checked
            RS.Fields("AppSub").Value = ckSub.Checked
            RS.Fields("AppVoskr").Value = ckVoskr.Checked
            ' A picker that is checked stores its time as a culture-dependent short time string,
            ' for example "7:30 AM" under en-US. An unchecked picker stores the fixed text "0:00".
            If dt1.Checked = True Then RS.Fields("AppTime1").Value = dt1.Value.ToShortTimeString Else RS.Fields("AppTime1").Value = "0:00"
            If dt2.Checked = True Then RS.Fields("AppTime2").Value = dt2.Value.ToShortTimeString Else RS.Fields("AppTime2").Value = "0:00"
            If dt3.Checked = True Then RS.Fields("AppTime3").Value = dt3.Value.ToShortTimeString Else RS.Fields("AppTime3").Value = "0:00"
            If dt4.Checked = True Then RS.Fields("AppTime4").Value = dt4.Value.ToShortTimeString Else RS.Fields("AppTime4").Value = "0:00"
            If dt5.Checked = True Then RS.Fields("AppTime5").Value = dt5.Value.ToShortTimeString Else RS.Fields("AppTime5").Value = "0:00"
            If dt6.Checked = True Then RS.Fields("AppTime6").Value = dt6.Value.ToShortTimeString Else RS.Fields("AppTime6").Value = "0:00"
            RS.Update()
            RS.Close()
            CN.Close()
            ' Reloading from the database makes the list show the values as they were saved.
            ListAppReg_Fill()
        End If
    End Sub


    ''' <summary>
    ''' Deletes the selected entry after a Yes. It exits silently when nothing is selected.
    ''' </summary>
    Private Sub DelAppReg()
        Dim CN As ADODB.Connection
        Dim RS As ADODB.Recordset
        Dim SQL As String
        Dim ConStr As String
        Dim UserSelect As DialogResult = DialogResult.No
        If ListAppReg.SelectedItems.Count < 1 Then Exit Sub
        If System.Threading.Thread.CurrentThread.CurrentUICulture.ToString() <> "cs-CZ" And System.Threading.Thread.CurrentThread.CurrentUICulture.ToString() <> "ru-RU" Then UserSelect = MessageBox.Show("Delete external application '" & ListAppReg.SelectedItems.Item(0).SubItems(3).Text & "' start?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If System.Threading.Thread.CurrentThread.CurrentUICulture.ToString() = "cs-CZ" Then UserSelect = MessageBox.Show("Odstranit spouštění externí aplikace '" & ListAppReg.SelectedItems.Item(0).SubItems(3).Text & "' ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If System.Threading.Thread.CurrentThread.CurrentUICulture.ToString() = "ru-RU" Then UserSelect = MessageBox.Show("Удалить запуск внешнего приложения '" & ListAppReg.SelectedItems.Item(0).SubItems(3).Text & "' ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If UserSelect = DialogResult.No Then Exit Sub
        RS = New ADODB.Recordset
        SQL = "SELECT*FROM Applications WHERE AppID=" & CInt(ListAppReg.SelectedItems.Item(0).SubItems(1).Text)
        CN = New ADODB.Connection
        ConStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\budilnik.mdb;Jet OLEDB:Database Password=<DB_PASSWORD>"
        Try
            CN.Open(ConStr)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        ' The same single-row query as in the edit, opened writable so the current row can be
        ' deleted.
        RS.Open(SQL, CN, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' The row is deleted and committed before the list item is touched. If a database call
        ' throws, the item stays in the list.
        RS.Delete()
        RS.Update()
        RS.Close()
        CN.Close()
        ' Only the local item is removed; there is no reload. The buttons are then switched off
        ' because no item is selected any more.
        ListAppReg.SelectedItems.Item(0).Remove()
        btnEditApp.Enabled = False
        btnDelApp.Enabled = False
    End Sub

    Private Sub btnDelApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelApp.Click
        DelAppReg()
    End Sub

    ''' <summary>
    ''' Each TimerApp tick calls AppS with no arguments.
    ''' </summary>
    Private Sub TimerApp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerApp.Tick
        AppS()
    End Sub

End Class
