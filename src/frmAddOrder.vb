' Provides the dialog for creating a new alarm task or editing an existing one in the Orders table
' of the budilnik.mdb Access database, choosing Add or edit mode from the shared Add flag and the
' row from OrderID. On load, cmbSound_Fill reads every Sounds row into the combo box and two
' parallel arrays; only after that can Load_Order find the stored sound's combo index.
' btnAdd_Click writes the text, date, time and the chosen sound's ID back through an ADODB
' recordset, and then closes the form.
Imports budilnik.Module1
Imports system.Threading

Public Class frmAddOrder

    ''' <summary>
    ''' Full sound file paths, held at the same index as the matching cmbSound item, for indexes 0
    ''' to 500.
    ''' </summary>
    Dim FileNames(500) As String
    ''' <summary>
    ''' Database SoundID for each cmbSound item, at the same index as that item and its FileNames
    ''' entry.
    ''' </summary>
    Dim SoundID(500) As Integer

#Region "Close and add form"

    Private Sub mnuAddRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim SoundsForm As New frmSounds
        SoundsForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fills the combo before Load_Order runs, because Load_Order searches SoundID to choose an
    ''' item. The button caption becomes "Save" only for the three cultures tested.
    ''' </summary>
    Private Sub frmAddOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbSound_Fill()
        If Add = False Then
            Load_Order()
            If Thread.CurrentThread.CurrentUICulture.ToString = "en-US" Then btnAdd.Text = "Save"
            If Thread.CurrentThread.CurrentUICulture.ToString = "cs-CZ" Then btnAdd.Text = "Uložit"
            If Thread.CurrentThread.CurrentUICulture.ToString = "ru-RU" Then btnAdd.Text = "Сохранить"
        End If
    End Sub

#End Region

#Region "Not for beginners"

    ''' <summary>
    ''' Reads the OrderID row and copies it into the controls.
    ''' </summary>
    Private Sub Load_Order()
        Dim SQL As String = "SELECT*FROM Orders WHERE OrderID=" & OrderID
        Dim Connection As New ADODB.Connection

        Dim ConnectionStr As String = ""

        Dim Recordset As New ADODB.Recordset
        ConnectionStr = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
             "Data Source=" & Application.StartupPath() & "\budilnik.mdb" & _
             ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"


        Try
            Connection.Open(ConnectionStr)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Recordset.Open(SQL, Connection, ADODB.CursorTypeEnum.adOpenDynamic, _
                ADODB.LockTypeEnum.adLockOptimistic)

        Dim I As Integer
        Dim n As Integer
        ' Finds the combo index of the stored SoundID. For example, SoundID = {1, 4, 7} and a
        ' stored value of 4 gives n = 1. If no entry matches, n stays 0 and the first sound is
        ' selected.
        For I = 0 To 500
            If SoundID(I) = CInt(Recordset.Fields("SoundID").Value) Then
                n = I
                Exit For
            End If
        Next

        txtOrder.Text = Recordset.Fields("Order").Value.ToString
        dtDate.Value = CDate(Recordset.Fields("OrderDate").Value)
        dtTime.Value = CDate(Recordset.Fields("OrderTime").Value)
        Try
            ' Any exception from setting the index is swallowed, so the rest of the form still
            ' loads.
            cmbSound.SelectedIndex = n
        Catch ex As Exception
        End Try

        Recordset.Close()
        Connection.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds cmbSound, FileNames and SoundID together in SoundID order, so index n means the
    ''' same sound in all three.
    ''' </summary>
    Private Sub cmbSound_Fill()
        Dim SQL As String = ""
        Dim Recordset As New ADODB.Recordset
        Dim n As Integer = 0

        cmbSound.Items.Clear()

        SQL = "SELECT*FROM Sounds ORDER BY SoundID"

        Dim Connection As New ADODB.Connection
        Dim ConnectionStr As String = ""
        ConnectionStr = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
             "Data Source=" & Application.StartupPath() & "\budilnik.mdb" & _
             ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"


        Try
            Connection.Open(ConnectionStr)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Recordset.Open(SQL, Connection, ADODB.CursorTypeEnum.adOpenDynamic, _
                ADODB.LockTypeEnum.adLockOptimistic)

        Do Until Recordset.EOF
            cmbSound.Items.Add(CStr(Recordset.Fields("SoundFileName").Value))
            FileNames(n) = CStr(Recordset.Fields("FullPath").Value)
            SoundID(n) = CInt(Recordset.Fields("SoundID").Value)
            n = n + 1
            Recordset.MoveNext()
        Loop

        Recordset.Close()
        Connection.Close()

        ' Selecting index 0 raises SelectedIndexChanged, which hands that sound's path to mp1.
        ' After every refill the first sound is selected.
        cmbSound.SelectedIndex = 0
    End Sub

#End Region

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Refills from the Sounds table once the dialog closes, so the combo matches the table's rows.
    ''' Any earlier selection is replaced by index 0.
    ''' </summary>
    Private Sub mnuSounds_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSounds.Click
        Dim SoundsForm As New frmSounds
        SoundsForm.ShowDialog()
        cmbSound_Fill()
    End Sub

#Region "Add or save task"

    ''' <summary>
    ''' Both branches reject a blank or whitespace-only description before touching the database.
    ''' The message appears only for en-US, cs-CZ or ru-RU, but the method exits in every culture.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If Add = True Then
            If Trim(txtOrder.Text) = "" Then
                If Thread.CurrentThread.CurrentUICulture.ToString = "en-US" Then MessageBox.Show("Task must have description", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If Thread.CurrentThread.CurrentUICulture.ToString = "cs-CZ" Then MessageBox.Show("Úkol musí mít popis", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If Thread.CurrentThread.CurrentUICulture.ToString = "ru-RU" Then MessageBox.Show("Для добавления задания необходимо добавить его описание", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
                Dim Recordset As New ADODB.Recordset
                Dim Connection As New ADODB.Connection
                Dim ConnectionStr As String = ""
                ConnectionStr = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                     "Data Source=" & Application.StartupPath() & "\budilnik.mdb" & _
                     ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"

                Try
                    Connection.Open(ConnectionStr)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End Try

                ' Opens the Orders table by name rather than by query, so AddNew can append a row
                ' to it.
                Recordset.Open("Orders", Connection, ADODB.CursorTypeEnum.adOpenDynamic, _
                        ADODB.LockTypeEnum.adLockOptimistic)

                Recordset.AddNew()
                Recordset.Fields("Order").Value = txtOrder.Text
                ' Date and time are stored as short strings, formatted by the current culture from
                ' the pickers' text.
                Recordset.Fields("OrderDate").Value = CDate(dtDate.Text).ToShortDateString
                Recordset.Fields("OrderTime").Value = CDate(dtTime.Text).ToShortTimeString
                ' The selected combo index is translated into the database SoundID through the
                ' parallel array.
                Recordset.Fields("SoundID").Value = SoundID(cmbSound.SelectedIndex)
                Recordset.Update()

                Recordset.Close()
                Connection.Close()
        Else


            If Trim(txtOrder.Text) = "" Then
                If Thread.CurrentThread.CurrentUICulture.ToString = "en-US" Then MessageBox.Show("Task must have description", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If Thread.CurrentThread.CurrentUICulture.ToString = "cs-CZ" Then MessageBox.Show("Úkol musí mít popis", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If Thread.CurrentThread.CurrentUICulture.ToString = "ru-RU" Then MessageBox.Show("Описание задания не может быть пустым", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim Recordset As New ADODB.Recordset

            ' The edit branch opens only the OrderID row and overwrites its four fields in place,
            ' then calls Update.
            Dim SQL As String = "SELECT*FROM Orders WHERE OrderID=" & OrderID
            Dim Connection As New ADODB.Connection
            Dim ConnectionStr As String = ""
            ConnectionStr = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                 "Data Source=" & Application.StartupPath() & "\budilnik.mdb" & _
                 ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
            Try
                Connection.Open(ConnectionStr)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            Recordset.Open(SQL, Connection, ADODB.CursorTypeEnum.adOpenDynamic, _
                    ADODB.LockTypeEnum.adLockOptimistic)

            Recordset.Fields("Order").Value = txtOrder.Text
            Recordset.Fields("OrderDate").Value = CDate(Me.dtDate.Text).ToShortDateString
            Recordset.Fields("OrderTime").Value = CDate(Me.dtTime.Text).ToShortTimeString
            Recordset.Fields("SoundID").Value = SoundID(cmbSound.SelectedIndex)

            Recordset.Update()
            Recordset.Close()
            Connection.Close()
        End If
        ' Reached only after a successful insert or update; the early exits leave the form open.
        Me.Close()
    End Sub

#End Region

    ''' <summary>
    ''' Looks up the selected item's path in FileNames and gives it to mp1. Any exception from that
    ''' assignment is ignored, so a failing path does not interrupt the selection.
    ''' </summary>
    Private Sub cmbSound_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSound.SelectedIndexChanged
        Dim str As String = ""
        str = FileNames(cmbSound.SelectedIndex)
        Try
            mp1.FileName = str
        Catch ex As Exception
        End Try
    End Sub


End Class
