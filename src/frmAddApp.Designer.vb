<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddApp
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddApp))
        Me.dtDate = New System.Windows.Forms.DateTimePicker
        Me.dtTime = New System.Windows.Forms.DateTimePicker
        Me.txtAppPath = New System.Windows.Forms.TextBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.cmbSound = New System.Windows.Forms.ComboBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuSounds = New System.Windows.Forms.ToolStripMenuItem
        Me.mp1 = New AxMediaPlayer.AxMediaPlayer
        Me.ServiceController1 = New System.ServiceProcess.ServiceController
        Me.btnSelectApp = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtAppParameters = New System.Windows.Forms.TextBox
        Me.ofd1 = New System.Windows.Forms.OpenFileDialog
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
        'txtAppPath
        '
        Me.txtAppPath.AccessibleDescription = Nothing
        Me.txtAppPath.AccessibleName = Nothing
        resources.ApplyResources(Me.txtAppPath, "txtAppPath")
        Me.txtAppPath.BackgroundImage = Nothing
        Me.txtAppPath.Font = Nothing
        Me.txtAppPath.Name = "txtAppPath"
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
        'btnSelectApp
        '
        Me.btnSelectApp.AccessibleDescription = Nothing
        Me.btnSelectApp.AccessibleName = Nothing
        resources.ApplyResources(Me.btnSelectApp, "btnSelectApp")
        Me.btnSelectApp.BackgroundImage = Nothing
        Me.btnSelectApp.Font = Nothing
        Me.btnSelectApp.Name = "btnSelectApp"
        Me.btnSelectApp.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Font = Nothing
        Me.Label1.Name = "Label1"
        '
        'txtAppParameters
        '
        Me.txtAppParameters.AccessibleDescription = Nothing
        Me.txtAppParameters.AccessibleName = Nothing
        resources.ApplyResources(Me.txtAppParameters, "txtAppParameters")
        Me.txtAppParameters.BackgroundImage = Nothing
        Me.txtAppParameters.Font = Nothing
        Me.txtAppParameters.Name = "txtAppParameters"
        '
        'ofd1
        '
        resources.ApplyResources(Me.ofd1, "ofd1")
        '
        'frmAddApp
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.txtAppParameters)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnSelectApp)
        Me.Controls.Add(Me.mp1)
        Me.Controls.Add(Me.cmbSound)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtAppPath)
        Me.Controls.Add(Me.dtTime)
        Me.Controls.Add(Me.dtDate)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddApp"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.mp1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtAppPath As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cmbSound As System.Windows.Forms.ComboBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuSounds As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mp1 As AxMediaPlayer.AxMediaPlayer
    Friend WithEvents ServiceController1 As System.ServiceProcess.ServiceController
    Friend WithEvents btnSelectApp As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAppParameters As System.Windows.Forms.TextBox
    Friend WithEvents ofd1 As System.Windows.Forms.OpenFileDialog
End Class
