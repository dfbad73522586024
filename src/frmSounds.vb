' Keeps a list of sound files in the Sounds table of a password-protected Jet database beside the
' executable, lets the user add and delete entries, and loads the selected file into mp1. Load
' calls FillItem, which rebuilds the columns through List1_ini and then reads every row. Add_Sound
' and Delete_Sound each open their own connection, change the table and then patch List1 directly
' instead of reloading it. Buttons and menu items share these two routines, and every list access
' depends on the subitem order set in List1_ini.
Imports ADODB

Public Class frmSounds

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmSounds_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Ends any playback in mp1 before the form closes.
        mp1.Stop()
    End Sub

    Private Sub frmSounds_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Starts the first open dialog with no file name filled in.
        ofd1.FileName = ""
        Call FillItem()
    End Sub

    ''' <summary>
    ''' Clear removes both items and columns, so calling this before each fill keeps columns from
    ''' being added twice.
    ''' </summary>
    Private Sub List1_ini()
        Me.List1.Clear()
        Me.List1.View = View.Details
        Me.List1.GridLines = True
        Me.List1.FullRowSelect = True
        ' Any culture other than cs-CZ and ru-RU gets the English columns. Their order fixes the
        ' subitem indexes used elsewhere: 0 Ck, 1 SoundID, 2 file name, 3 path.
        If Threading.Thread.CurrentThread.CurrentUICulture.ToString() <> "cs-CZ" And Threading.Thread.CurrentThread.CurrentUICulture.ToString() <> "ru-RU" Then
            ' A width of 0 hides the Ck and SoundID columns while keeping their subitem positions.
            Me.List1.Columns.Add("Ck", 0, HorizontalAlignment.Left)
            Me.List1.Columns.Add("SoundID", 0, HorizontalAlignment.Left)
            Me.List1.Columns.Add("File name", 200, HorizontalAlignment.Left)
            Me.List1.Columns.Add("Path to file", 480, HorizontalAlignment.Left)
        End If

        If Threading.Thread.CurrentThread.CurrentUICulture.ToString() = "cs-CZ" Then
            Me.List1.Columns.Add("Ck", 0, HorizontalAlignment.Left)
            Me.List1.Columns.Add("SoundID", 0, HorizontalAlignment.Left)
            Me.List1.Columns.Add("Jméno souboru", 200, HorizontalAlignment.Left)
            Me.List1.Columns.Add("Cesta k souboru", 480, HorizontalAlignment.Left)
        End If

        If Threading.Thread.CurrentThread.CurrentUICulture.ToString() = "ru-RU" Then
            Me.List1.Columns.Add("Ck", 0, HorizontalAlignment.Left)
            Me.List1.Columns.Add("SoundID", 0, HorizontalAlignment.Left)
            Me.List1.Columns.Add("Имя файла", 200, HorizontalAlignment.Left)
            Me.List1.Columns.Add("Путь к файлу", 480, HorizontalAlignment.Left)
        End If
    End Sub

    ''' <summary>
    ''' If the connection fails, the error is shown and the list keeps only its freshly built
    ''' headers.
    ''' </summary>
    Private Sub FillItem()
        Call List1_ini()
        Dim rsAlarm As New Recordset
        Dim sql_str As String = ""
        ' Rows come back in ascending SoundID order, so the list follows that order.
        sql_str = "SELECT*FROM Sounds ORDER BY SoundID"
        Dim con As New Connection
        Dim connectstring As String = ""
        connectstring = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
        Application.StartupPath & "\budilnik.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Try
            con.Open(connectstring)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        rsAlarm.Open(sql_str, con, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Dim item As ListViewItem
        Do Until rsAlarm.EOF
            ' The text "item1" fills the hidden Ck column, so the three added subitems land at
            ' indexes 1 to 3.
            item = New ListViewItem("item1", 0)
            item.SubItems.Add(CStr(rsAlarm.Fields.Item("SoundID").Value))
            item.SubItems.Add(CStr(rsAlarm.Fields.Item("SoundFileName").Value))
            item.SubItems.Add(CStr(rsAlarm.Fields.Item("FullPath").Value))
            List1.Items.Add(item)
            rsAlarm.MoveNext()
        Loop
        rsAlarm.Close()
        ' The connection is opened per call and closed here, so no connection is held between
        ' actions.
        con.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Call Add_Sound()
    End Sub

    Private Sub Add_Sound()
        Dim fName As String = ""
        ' Resetting the name first means a cancelled dialog leaves it empty, which the check below
        ' treats as nothing to add.
        ofd1.FileName = ""
        ofd1.ShowDialog()
        fName = ofd1.FileName
        If fName = "" Then Exit Sub
        Dim rsAlarm As New Recordset
        Dim sql_str As String = ""
        Dim file_name As String = ""
        ' The file name is the part after the last backslash. For example, "C:\Sounds\ring.wav"
        ' splits into three parts, and arr(2) is "ring.wav".
        Dim arr() As String = Split(fName, "\")
        file_name = arr(arr.Length - 1)

        Dim con As New Connection
        Dim connectstring As String = ""
        connectstring = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
        Application.StartupPath & "\budilnik.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Try
            con.Open(connectstring)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        ' Opening the recordset by table name gives a recordset over the whole Sounds table, to
        ' which AddNew appends a row.
        sql_str = "Sounds"
        rsAlarm.Open(sql_str, con, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rsAlarm.AddNew()
        ' Only the name and full path are written; SoundID is not assigned here.
        rsAlarm.Fields.Item("SoundFileName").Value = file_name
        rsAlarm.Fields.Item("FullPath").Value = fName
        rsAlarm.Update()
        rsAlarm.Close()
        con.Close()

        Dim item As ListViewItem
        item = New ListViewItem("item1", 0)
        ' The SoundID subitem stays empty because the new row's ID is not read back. The list only
        ' shows it after FillItem runs again on the next load.
        item.SubItems.Add("")
        item.SubItems.Add(file_name)
        item.SubItems.Add(fName)
        List1.Items.Add(item)
    End Sub

    Private Sub Delete_Sound()
        ' With no selection there is nothing to delete, and no prompt appears.
        If List1.SelectedItems.Count < 1 Then Exit Sub
        Dim confirm As DialogResult
        Dim sql_str As String = ""
        Dim rsAlarm As New Recordset
        Dim file_name As String = ""
        ' The file name (subitem 2) is shown in the prompt; the row is matched by its full path.
        file_name = List1.SelectedItems(0).SubItems(2).Text
        If Threading.Thread.CurrentThread.CurrentUICulture.ToString() <> "cs-CZ" And Threading.Thread.CurrentThread.CurrentUICulture.ToString() <> "ru-RU" Then
            confirm = MessageBox.Show("Delete sound '" & file_name & "?'", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        End If
        If Threading.Thread.CurrentThread.CurrentUICulture.ToString() = "cs-CZ" Then
            confirm = MessageBox.Show("Odstranit zvuk '" & file_name & "?'", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        End If
        If Threading.Thread.CurrentThread.CurrentUICulture.ToString() = "ru-RU" Then
            confirm = MessageBox.Show("Удалить звук '" & file_name & "?'", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        End If

        ' Only a No answer stops the delete.
        If confirm = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Doubling single quotes keeps a path with an apostrophe inside the SQL literal. For
        ' example, it's.wav becomes it''s.wav.
        sql_str = "SELECT*FROM Sounds WHERE FullPath='" & Replace(List1.SelectedItems(0).SubItems(3).Text, "'", "''") & "'"
        Dim con As New Connection
        Dim connectstring As String = ""
        connectstring = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
        Application.StartupPath & "\budilnik.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Try
            con.Open(connectstring)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        rsAlarm.Open(sql_str, con, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' Delete removes only the current record, which is the first row with that path.
        rsAlarm.Delete()
        rsAlarm.Close()
        con.Close()
        ' The list row is removed only after the database delete and close calls have run.
        List1.SelectedItems(0).Remove()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Call Delete_Sound()
    End Sub

    ''' <summary>
    ''' The menu items call the same routines as the Add and Delete buttons.
    ''' </summary>
    Private Sub mnuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
        Call Add_Sound()
    End Sub

    Private Sub mnuDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDel.Click
        Call Delete_Sound()
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        If List1.SelectedItems.Count < 1 Then Exit Sub
        Dim path As String = ""
        ' Subitem 3 holds the full path that the player needs.
        path = List1.SelectedItems(0).SubItems(3).Text

        ' Any exception from assigning the file is ignored, so a missing or unplayable file
        ' produces no message.
        Try
            mp1.AutoRewind = False
            mp1.FileName = path
        Catch ex As Exception
        End Try
    End Sub

End Class
