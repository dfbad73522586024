' Lets the user toggle, launch and delete entries kept in the budilnik.mdb Jet database in the
' startup folder. Checking a ListBud item writes that entry's BudAct flag in the Regular table,
' and the context-menu handlers read or delete Applications rows and start the stored program.
' Each handler opens its own ADODB connection, selects a single row by the ID in the list item's
' second column, and closes the connection before any process is started. A launch also plays the
' row's sound through mpApp when the module-wide PlaySounds flag is set. Option Strict Off lets
' the untyped recordset field values convert implicitly to strings.
Option Strict Off
Imports AxMediaPlayer
Imports Microsoft.Win32.Registry
Partial Public Class frmTab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While False, ListBud check changes are not written to the database; as a Boolean field it
    ''' starts False.
    ''' </summary>
    Private AllowCheckBud As Boolean

    Friend WithEvents ckActive As System.Windows.Forms.CheckBox
    Friend WithEvents ListBud As System.Windows.Forms.ListView
    Friend WithEvents ListApp As System.Windows.Forms.ListView
    Friend WithEvents cnmnuDelApp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cnmnuAppStartNow As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' ItemCheck fires before the box changes, so e.CurrentValue is the old state and the handler
    ''' stores its opposite in BudAct.
    ''' </summary>
    Private Sub ListBud_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ListBud.ItemCheck
        If AllowCheckBud = False Then Exit Sub
        Dim conBud As ADODB.Connection
        Dim rsBud As ADODB.Recordset
        rsBud = New ADODB.Recordset
        conBud = New ADODB.Connection
        Dim strConn As String = ""
        ' The same connection string, with the database password, is built in every handler of
        ' this class.
        strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\budilnik.mdb;Jet OLEDB:Database Password=<db-password>"
        Try
            conBud.Open(strConn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Dim strRs As String
        Try
            ' SubItems(1) holds the BudID. Text that CLng cannot convert lands in the catch, which
            ' exits without writing.
            strRs = "SELECT*FROM Regular WHERE BudID=" & CLng(ListBud.Items(e.Index).SubItems(1).Text)
            ' The dynamic cursor and optimistic lock make the record updatable.
            rsBud.Open(strRs, conBud, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Catch ex As Exception
            ' Only the connection is open at this point, so it is the only thing closed.
            conBud.Close()
            Exit Sub
        End Try
        ' Unchecking a checked item (CurrentValue Checked) stores BudAct False; Unchecked, and
        ' also Indeterminate, fall to Case Else and store True.
        Select Case e.CurrentValue
            Case System.Windows.Forms.CheckState.Checked
                rsBud.Fields("BudAct").Value = False
                ' ckActive, the editor's box, follows the new BudAct value of the selected item.
                If ListBud.Items(e.Index).Selected Then ckActive.Checked = False
            Case Else
                rsBud.Fields("BudAct").Value = True
                If ListBud.Items(e.Index).Selected Then ckActive.Checked = True
        End Select
        ' Update commits the changed BudAct field through the optimistic lock before both objects
        ' are closed.
        rsBud.Update()

        rsBud.Close()
        conBud.Close()
    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the add form closes, so both lists are refilled after any addition;
    ''' Dispose is called because a form shown with ShowDialog is not disposed when it closes.
    ''' </summary>
    Private Sub btnAddAppOneTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAppOneTime.Click
        Dim addForm As New frmAddApp
        addForm.ShowDialog()
        addForm.Dispose()
        Sounds_Fill()
        Call ListApp_Fill()
    End Sub

    Private Sub cnmnuAppRegStartNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnmnuAppRegStartNow.Click
        AppRegStartNow()
    End Sub

    ''' <summary>
    ''' Launches the program stored for the item selected in ListAppReg, reading its path,
    ''' parameters and sound before closing the database.
    ''' </summary>
    Private Sub AppRegStartNow()
        If ListAppReg.SelectedItems.Count < 1 Then Exit Sub

        Dim rSet As New ADODB.Recordset
        Dim strRs As String = "SELECT*FROM Applications WHERE AppID=" & CLng(ListAppReg.SelectedItems(0).SubItems(1).Text)
        Dim conRs As New ADODB.Connection
        Dim strConn As String = ""
        strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\budilnik.mdb;Jet OLEDB:Database Password=<db-password>"
        Try
            conRs.Open(strConn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        rSet.Open(strRs, conRs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' Surrounding spaces are removed from the path and parameters, so parameters made only of
        ' spaces count as empty below.
        Dim AppPath As String = Trim(rSet.Fields("AppPath").Value)
        Dim AppParameters As String = Trim(rSet.Fields("AppParameters").Value)
        ' AppSoundID is the position in the sound list, so AppSoundID 2 plays FileNames(2); a
        ' position past the list gives no sound.
        Dim SoundPath As String = SoundFile(rSet.Fields("AppSoundID").Value)
        rSet.Close()
        conRs.Close()
        '------------------------------------запускаем---------------------------
        Try
            ' With no parameters only the path is passed; otherwise the parameter string becomes
            ' the command line of the new process.
            If AppParameters = "" Then
                System.Diagnostics.Process.Start(AppPath)
            Else
                System.Diagnostics.Process.Start(AppPath, AppParameters)
            End If

            ' Sound errors are caught by the inner Try and ignored, so a failed sound never shows
            ' the error box that a failed launch does.
            If PlaySounds = True Then
                Try
                    mpApp.AutoRewind = False
                    mpApp.FileName = SoundPath
                    mpApp.Play()
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception
            ' The whole exception text, including the stack trace, is shown here, unlike the
            ' connection errors that show only Message.
            MessageBox.Show(ex.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Delete and start-now are enabled only when a ListApp item is selected; DelApp and
    ''' AppStartNow also check the selection themselves.
    ''' </summary>
    Private Sub cnmnuApp_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cnmnuApp.Opening
        If ListApp.SelectedItems.Count < 1 Then
            cnmnuDelApp.Enabled = False
            cnmnuAppStartNow.Enabled = False

        Else
            cnmnuDelApp.Enabled = True
            cnmnuAppStartNow.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation in the UI language, then deletes the selected Applications row and
    ''' removes its list item.
    ''' </summary>
    Private Sub DelApp()
        If ListApp.SelectedItems.Count < 1 Then Exit Sub

        '-----------------------------------------------------------------------------------------------------------------       

        Dim DialogRes As DialogResult = DialogResult.No

        ' Cultures are matched by exact name. Any culture other than cs-CZ and ru-RU gets the
        ' English prompt.
        If System.Threading.Thread.CurrentThread.CurrentUICulture.ToString <> "cs-CZ" And System.Threading.Thread.CurrentThread.CurrentUICulture.ToString <> "ru-RU" Then
            ' SubItems(3) supplies the name shown in the prompt.
            DialogRes = MessageBox.Show("Delete external application '" & ListApp.SelectedItems(0).SubItems(3).Text & "' start?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        End If
        If System.Threading.Thread.CurrentThread.CurrentUICulture.ToString = "cs-CZ" Then
            DialogRes = MessageBox.Show("Odstranit spouštění externí aplikace '" & ListApp.SelectedItems(0).SubItems(3).Text & "' ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        End If
        If System.Threading.Thread.CurrentThread.CurrentUICulture.ToString = "ru-RU" Then
            DialogRes = MessageBox.Show("Удалить запуск внешнего приложения '" & ListApp.SelectedItems(0).SubItems(3).Text & "' ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        End If

        ' A YesNo box returns only Yes or No, so any answer other than No goes on to delete.
        If DialogRes = DialogResult.No Then
            Exit Sub
        End If

        Dim rs As New ADODB.Recordset
        Dim strRs As String = ""
        strRs = "SELECT*FROM Applications WHERE AppID=" & CLng(ListApp.SelectedItems(0).SubItems(1).Text)
        Dim con As New ADODB.Connection
        Dim strConn As String = ""
        strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\budilnik.mdb;Jet OLEDB:Database Password=<db-password>"
        Try
            con.Open(strConn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        rs.Open(strRs, con, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' Delete marks the current row and Update commits it; the query matches on AppID, so the
        ' row deleted is the one that ID selects.
        rs.Delete()
        rs.Update()
        rs.Close()
        con.Close()

        ' The list item is removed only after the database delete, so ListApp matches the table
        ' without a full refill.
        ListApp.SelectedItems(0).Remove()
    End Sub

    ''' <summary>
    ''' Works like AppRegStartNow, but takes the AppID from the item selected in ListApp.
    ''' </summary>
    Private Sub AppStartNow()
        If ListApp.SelectedItems.Count < 1 Then Exit Sub
        Dim rs As New ADODB.Recordset
        Dim strRs As String = "SELECT*FROM Applications WHERE AppID=" & CLng(ListApp.SelectedItems(0).SubItems(1).Text)
        Dim conRs As New ADODB.Connection
        Dim strConn As String = ""
        strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\budilnik.mdb;Jet OLEDB:Database Password=<db-password>"
        Try
            conRs.Open(strConn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        rs.Open(strRs, conRs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Dim AppPath As String = Trim(rs.Fields("AppPath").Value)
        Dim AppParameters As String = Trim(rs.Fields("AppParameters").Value)
        ' As above, AppSoundID is a position in FileNames.
        Dim SoundPath As String = SoundFile(rs.Fields("AppSoundID").Value)
        rs.Close()
        conRs.Close()
        '------------------------------------запускаем---------------------------
        Try
            If AppParameters = "" Then
                System.Diagnostics.Process.Start(AppPath)
            Else
                System.Diagnostics.Process.Start(AppPath, AppParameters)
            End If

            If PlaySounds = True Then
                Try
                    mpApp.AutoRewind = False
                    mpApp.FileName = SoundPath
                    mpApp.Play()
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cnmnuDelApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnmnuDelApp.Click
        Call DelApp()
    End Sub

    Private Sub cnmnuAppStartNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnmnuAppStartNow.Click
        Call AppStartNow()
    End Sub

    ''' <summary>
    ''' Each tick of TimerAppReg calls AppRS.
    ''' </summary>
    Private Sub TimerAppReg_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAppReg.Tick
        Call AppRS()
    End Sub

    ''' <summary>
    ''' Same sequence as btnAddAppOneTime_Click: modal add form, dispose, then refill sounds and the
    ''' application list.
    ''' </summary>
    Private Sub cnmnuAddApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnmnuAddApp.Click
        Dim addForm As New frmAddApp
        addForm.ShowDialog()
        addForm.Dispose()
        Sounds_Fill()
        Call ListApp_Fill()
    End Sub

    Private Sub ckPyat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

End Class
