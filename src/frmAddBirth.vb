''' <summary>
''' Lets the user add a new birthday record or edit an existing one in the Birthday table of the
''' budilnik.mdb Access database, depending on the shared Add flag. On load it sets localized
''' captions and, in edit mode, fills the name, date and reminder controls from the row matching
''' BirthID. The button handler opens a fresh connection and either appends a new row or overwrites
''' that same row, then closes the form.
''' </summary>
Public Class frmAddBirth

    Private FileNames(500) As String
    Private SoundID(500) As Integer

    Private Sub frmAddBirth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Add chooses the mode: True only sets the add captions, while False sets the edit
        ' captions and then loads the existing record.
        If Add = True Then
            ' Captions are matched by exact culture name, so a culture such as en-GB matches none
            ' of the three blocks and keeps the designer text.
            If (Threading.Thread.CurrentThread.CurrentUICulture.ToString = "en-US") Then
                Me.Text = "Add birthday"
                btnAddBirth.Text = "Add"
            End If

            If (Threading.Thread.CurrentThread.CurrentUICulture.ToString = "cs-CZ") Then
                Me.Text = "Přidat narozeniny"
                btnAddBirth.Text = "Přidat"
            End If

            If (Threading.Thread.CurrentThread.CurrentUICulture.ToString = "ru-RU") Then
                Me.Text = "Добавить день рождения"
                btnAddBirth.Text = "Добавить"
            End If
        Else
            If (Threading.Thread.CurrentThread.CurrentUICulture.ToString = "en-US") Then
                Me.Text = "Edit birthday"
                btnAddBirth.Text = "Edit"
            End If

            If (Threading.Thread.CurrentThread.CurrentUICulture.ToString = "cs-CZ") Then
                Me.Text = "Opravit narozeniny"
                btnAddBirth.Text = "Opravit"
            End If

            If (Threading.Thread.CurrentThread.CurrentUICulture.ToString = "ru-RU") Then
                Me.Text = "Исправить день рождения"
                btnAddBirth.Text = "Исправить"
            End If

            Dim rsBirth As New ADODB.Recordset
            Dim sSQL As String = "SELECT*FROM Birthday WHERE BirthID=" & BirthID 'FROM - od -> databazove tabulky , where podminka 
            Dim DbBirth As New ADODB.Connection


            Dim ConnStr As String = ""

            ' The database file is expected in the application's startup folder and is opened
            ' through the Jet OLE DB provider.
            ConnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\budilnik.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

            Try
                DbBirth.Open(ConnStr)
            Catch eBirth As Exception
                MessageBox.Show(eBirth.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' If the connection fails, the controls keep their designer defaults and the form
                ' stays open.
                Exit Sub
            End Try

            ' Fields are read from the recordset's current row, the first row the query returns.
            rsBirth.Open(sSQL, DbBirth, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic, ADODB.CommandTypeEnum.adCmdUnspecified)
            txtName.Text = rsBirth.Fields("Name").Value.ToString
            dtBirthday.Value = CDate(rsBirth.Fields("BirthDate").Value)
            ' RemindMe is stored as an integer flag, and any value other than 1 leaves the box
            ' unchecked.
            If CInt(rsBirth.Fields("RemindMe").Value) = 1 Then
                ckRemind.Checked = True
            Else
                ckRemind.Checked = False
            End If

            rsBirth.Close()
            DbBirth.Close()

        End If
       
    End Sub

    Private Sub btnAddBirth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddBirth.Click
        ' With an empty name the click does nothing and the form stays open.
        If txtName.Text = "" Then
            Exit Sub
        End If

        Dim rs As New ADODB.Recordset
        Dim DbBirthday As New ADODB.Connection
        Dim sTable As String

        Dim ConnStr As String = ""

        ConnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\budilnik.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

        Try
            DbBirthday.Open(ConnStr)
        Catch eBirthday As Exception
            MessageBox.Show(eBirthday.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        If Add = True Then

            sTable = "Birthday"

            ' Opening the table by name and calling AddNew appends a row; BirthID is not assigned
            ' here.
            rs.Open(sTable, DbBirthday, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic, ADODB.CommandTypeEnum.adCmdUnspecified)
            rs.AddNew()
            rs.Fields("Name").Value = txtName.Text
            ' The date is written as a short date string, formatted by the current culture.
            rs.Fields("BirthDate").Value = dtBirthday.Value.ToShortDateString
            If ckRemind.Checked = True Then
                rs.Fields("RemindMe").Value = 1
            Else
                rs.Fields("RemindMe").Value = 0
            End If

            rs.Update()
            rs.Close()
        Else
            Dim sSQL As String = "SELECT*FROM Birthday WHERE BirthID=" & BirthID 'FROM - od -> databazove tabulky , where podminka 
            ' Edit mode reopens the row selected by BirthID and overwrites its three fields in
            ' place.
            rs.Open(sSQL, DbBirthday, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic, ADODB.CommandTypeEnum.adCmdUnspecified)
            rs.Fields("Name").Value = txtName.Text
            rs.Fields("BirthDate").Value = dtBirthday.Value.ToShortDateString
            If ckRemind.Checked = True Then
                rs.Fields("RemindMe").Value = 1
            Else
                rs.Fields("RemindMe").Value = 0
            End If

            rs.Update()
            rs.Close()
        End If

        DbBirthday.Close()
        ' The form closes only after a successful write, so a failed connection leaves it open for
        ' another try.
        Me.Close()

    End Sub
End Class
