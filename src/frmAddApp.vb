' Adds a scheduled application launch to the Applications table of budilnik.mdb, stored beside the
' executable. On load, cmbSound_Fill reads the Sounds table into the sound combo and into the
' parallel arrays, and it refills them after the sounds dialog closes. Choosing a sound points the
' mp1 player at that sound's stored path. btnAdd_Click checks the path and writes one active row
' from the form fields.
Imports ADODB
Public Class frmAddApp
  ''' <summary>
  ''' Combo item i matches FileNames(i) and SoundID(i), so both arrays must be filled in the same
  ''' order as cmbSound.Items.
  ''' </summary>
  Dim FileNames(500) As String
  Dim SoundID(500) As Integer
  Private Sub mnuAddRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Dim frmSounds As New frmSounds
    frmSounds.ShowDialog()
  End Sub

  Private Sub cmbSound_Fill()
    Dim str As String = ""
    Dim rs As New Recordset
    Dim cnt As Integer = 0
    cmbSound.Items.Clear()
    ' Ordering by SoundID keeps the combo position stable for the same set of rows.
    str = "SELECT*FROM Sounds ORDER BY SoundID"
    Dim cn As New Connection
    Dim DB As String = ""
    DB = "Provider=" & _
          "Microsoft.Jet.OLEDB.4.0" & _
        ";Data Source=" & Application.StartupPath & "\budilnik.mdb" & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

    Try
      cn.Open(DB)
    Catch ex As Exception
      MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub
    End Try
    rs.Open(str, cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
    While rs.EOF = False
      cmbSound.Items.Add(CStr(rs.Fields("SoundFileName").Value))
      FileNames(cnt) = CStr(rs.Fields("FullPath").Value)
      SoundID(cnt) = CInt(rs.Fields("SoundID").Value)
      cnt += 1
      rs.MoveNext()
    End While
    rs.Close()
    cn.Close()
    ' An empty table leaves SelectedIndex at -1.
    If cmbSound.Items.Count > 0 Then
      cmbSound.SelectedIndex = 0
    End If
  End Sub

  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    Me.Close()
  End Sub

  Private Sub mnuSounds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSounds.Click
    Dim SoundsForm As New budilnik.frmSounds
    SoundsForm.ShowDialog()
    ' Refilling after the dialog shows any sounds added or removed there.
    cmbSound_Fill()
  End Sub

  Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
    ' An error message appears only for en-US, cs-CZ and ru-RU. Under any other UI culture the
    ' method still returns, but nothing is shown.
    If Trim(txtAppPath.Text) = "" Then
      If System.Threading.Thread.CurrentThread.CurrentUICulture.ToString = "en-US" Then MessageBox.Show("Application path cannot be empty", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
      If System.Threading.Thread.CurrentThread.CurrentUICulture.ToString = "cs-CZ" Then MessageBox.Show("Cesta aplikace nemůže byt prázdna", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
      If System.Threading.Thread.CurrentThread.CurrentUICulture.ToString = "ru-RU" Then MessageBox.Show("Путь к приложению не может быть пустым", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
      Return
    End If
    Dim rs As New Recordset
    Dim cn As New Connection
    Dim DB As String = ""
    DB = "Provider=" & _
          "Microsoft.Jet.OLEDB.4.0" & _
        ";Data Source=" & Application.StartupPath & "\budilnik.mdb" & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

    Try
      cn.Open(DB)
    Catch ex As Exception
      MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub
    End Try
    ' A dynamic, optimistic recordset on the whole table allows the AddNew and Update calls below.
    rs.Open("Applications", cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic) 'Откроем таблицу

    rs.AddNew()
    rs.Fields("AppAct").Value = True
    rs.Fields("AppReg").Value = False
    rs.Fields("AppPath").Value = Trim(txtAppPath.Text)
    rs.Fields("AppParameters").Value = Trim(txtAppParameters.Text)
    ' Date and time are saved as short strings in the current culture, so the same moment can be
    ' stored as different text on other machines.
    rs.Fields("AppOneDate").Value = CDate(dtDate.Text).ToShortDateString
    rs.Fields("AppOneTime").Value = CDate(dtTime.Text).ToShortTimeString
    ' This stores the combo position, for example 0 for the row with the lowest SoundID.
    rs.Fields("AppSoundID").Value = cmbSound.SelectedIndex
    rs.Update()
    rs.Close()
    cn.Close()
    Me.Close()
  End Sub

  Private Sub cmbSound_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSound.SelectedIndexChanged
    Dim SoundPath As String = ""
    SoundPath = FileNames(cmbSound.SelectedIndex)
    Try
      ' Any error from setting the player's file is swallowed, so the selection still changes.
      mp1.FileName = SoundPath
    Catch a As Exception

    End Try
  End Sub

  Private Sub frmAddApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    cmbSound_Fill()
  End Sub

  Private Sub AddApp()

  End Sub

  Private Sub btnSelectApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectApp.Click
    ' Clearing the name first means that an empty name after the dialog closes shows it was
    ' cancelled, not that an earlier choice was kept.
    ofd1.FileName = ""
    ofd1.ShowDialog()
    If ofd1.FileName = "" Then Exit Sub
    txtAppPath.Text = ofd1.FileName
  End Sub
End Class
