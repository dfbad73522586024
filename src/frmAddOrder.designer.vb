<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddOrder
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Friend WithEvents dtDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtOrder As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cmbSound As System.Windows.Forms.ComboBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuSounds As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mp1 As AxMediaPlayer.AxMediaPlayer
    Friend WithEvents ServiceController1 As System.ServiceProcess.ServiceController

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddOrder))
        Me.dtDate = New System.Windows.Forms.DateTimePicker
        Me.dtTime = New System.Windows.Forms.DateTimePicker
        Me.txtOrder = New System.Windows.Forms.TextBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.cmbSound = New System.Windows.Forms.ComboBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuSounds = New System.Windows.Forms.ToolStripMenuItem
        Me.mp1 = New AxMediaPlayer.AxMediaPlayer
        Me.ServiceController1 = New System.ServiceProcess.ServiceController
        Me.MenuStrip1.SuspendLayout()
        CType(Me.mp1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtDate
        '
        Me.dtDate.AccessibleDescription = Nothing
        Me.dtDate.AccessibleName = Nothing
        resources.ApplyResources(Me.dtDate, "dtDate")
        Me.dtDate.BackgroundImage = Nothing
        Me.dtDate.CalendarFont = Nothing
        Me.dtDate.CustomFormat = Nothing
        Me.dtDate.Font = Nothing
        Me.dtDate.Name = "dtDate"
        '
        'dtTime
        '
        Me.dtTime.AccessibleDescription = Nothing
        Me.dtTime.AccessibleName = Nothing
        resources.ApplyResources(Me.dtTime, "dtTime")
        Me.dtTime.BackgroundImage = Nothing
        Me.dtTime.CalendarFont = Nothing
        Me.dtTime.CustomFormat = Nothing
        Me.dtTime.Font = Nothing
        Me.dtTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtTime.Name = "dtTime"
        Me.dtTime.ShowUpDown = True
        '
        'txtOrder
        '
        Me.txtOrder.AccessibleDescription = Nothing
        Me.txtOrder.AccessibleName = Nothing
        resources.ApplyResources(Me.txtOrder, "txtOrder")
        Me.txtOrder.BackgroundImage = Nothing
        Me.txtOrder.Font = Nothing
        Me.txtOrder.Name = "txtOrder"
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleDescription = Nothing
        Me.btnAdd.AccessibleName = Nothing
        resources.ApplyResources(Me.btnAdd, "btnAdd")
        Me.btnAdd.BackgroundImage = Nothing
        Me.btnAdd.Font = Nothing
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = Nothing
        Me.btnCancel.AccessibleName = Nothing
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.BackgroundImage = Nothing
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = Nothing
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cmbSound
        '
        Me.cmbSound.AccessibleDescription = Nothing
        Me.cmbSound.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbSound, "cmbSound")
        Me.cmbSound.BackgroundImage = Nothing
        Me.cmbSound.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSound.Font = Nothing
        Me.cmbSound.FormattingEnabled = True
        Me.cmbSound.Name = "cmbSound"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AccessibleDescription = Nothing
        Me.MenuStrip1.AccessibleName = Nothing
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.BackgroundImage = Nothing
        Me.MenuStrip1.Font = Nothing
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSounds})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'mnuSounds
        '
        Me.mnuSounds.AccessibleDescription = Nothing
        Me.mnuSounds.AccessibleName = Nothing
        resources.ApplyResources(Me.mnuSounds, "mnuSounds")
        Me.mnuSounds.BackgroundImage = Nothing
        Me.mnuSounds.Name = "mnuSounds"
        Me.mnuSounds.ShortcutKeyDisplayString = Nothing
        '
        'mp1
        '
        Me.mp1.AccessibleDescription = Nothing
        Me.mp1.AccessibleName = Nothing
        resources.ApplyResources(Me.mp1, "mp1")
        Me.mp1.Font = Nothing
        Me.mp1.MaximumSize = New System.Drawing.Size(265, 71)
        Me.mp1.MinimumSize = New System.Drawing.Size(71, 43)
        Me.mp1.Name = "mp1"
        Me.mp1.OcxState = CType(resources.GetObject("mp1.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'frmAddOrder
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.mp1)
        Me.Controls.Add(Me.cmbSound)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtOrder)
        Me.Controls.Add(Me.dtTime)
        Me.Controls.Add(Me.dtDate)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddOrder"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.mp1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
