<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddBirth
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddBirth))
        Me.ckRemind = New System.Windows.Forms.CheckBox
        Me.btnAddBirth = New System.Windows.Forms.Button
        Me.dtBirthday = New System.Windows.Forms.DateTimePicker
        Me.txtName = New System.Windows.Forms.TextBox
        Me.mp1 = New AxMediaPlayer.AxMediaPlayer
        CType(Me.mp1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ckRemind
        '
        Me.ckRemind.AccessibleDescription = Nothing
        Me.ckRemind.AccessibleName = Nothing
        resources.ApplyResources(Me.ckRemind, "ckRemind")
        Me.ckRemind.BackgroundImage = Nothing
        Me.ckRemind.Checked = True
        Me.ckRemind.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckRemind.Font = Nothing
        Me.ckRemind.Name = "ckRemind"
        Me.ckRemind.UseVisualStyleBackColor = True
        '
        'btnAddBirth
        '
        Me.btnAddBirth.AccessibleDescription = Nothing
        Me.btnAddBirth.AccessibleName = Nothing
        resources.ApplyResources(Me.btnAddBirth, "btnAddBirth")
        Me.btnAddBirth.BackgroundImage = Nothing
        Me.btnAddBirth.Font = Nothing
        Me.btnAddBirth.Name = "btnAddBirth"
        Me.btnAddBirth.UseVisualStyleBackColor = True
        '
        'dtBirthday
        '
        Me.dtBirthday.AccessibleDescription = Nothing
        Me.dtBirthday.AccessibleName = Nothing
        resources.ApplyResources(Me.dtBirthday, "dtBirthday")
        Me.dtBirthday.BackgroundImage = Nothing
        Me.dtBirthday.CalendarFont = Nothing
        Me.dtBirthday.CustomFormat = Nothing
        Me.dtBirthday.Font = Nothing
        Me.dtBirthday.Name = "dtBirthday"
        Me.dtBirthday.ShowUpDown = True
        '
        'txtName
        '
        Me.txtName.AccessibleDescription = Nothing
        Me.txtName.AccessibleName = Nothing
        resources.ApplyResources(Me.txtName, "txtName")
        Me.txtName.BackgroundImage = Nothing
        Me.txtName.Font = Nothing
        Me.txtName.Name = "txtName"
        '
        'mp1
        '
        Me.mp1.AccessibleDescription = Nothing
        Me.mp1.AccessibleName = Nothing
        resources.ApplyResources(Me.mp1, "mp1")
        Me.mp1.Font = Nothing
        Me.mp1.Name = "mp1"
        Me.mp1.OcxState = CType(resources.GetObject("mp1.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'frmAddBirth
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.mp1)
        Me.Controls.Add(Me.ckRemind)
        Me.Controls.Add(Me.btnAddBirth)
        Me.Controls.Add(Me.dtBirthday)
        Me.Controls.Add(Me.txtName)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddBirth"
        CType(Me.mp1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ckRemind As System.Windows.Forms.CheckBox
    Friend WithEvents btnAddBirth As System.Windows.Forms.Button
    Friend WithEvents dtBirthday As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents mp1 As AxMediaPlayer.AxMediaPlayer
End Class
