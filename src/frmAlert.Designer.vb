<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlert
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlert))
        Me.txtOrder = New System.Windows.Forms.TextBox
        Me.mp1 = New AxMediaPlayer.AxMediaPlayer
        Me.ckRemember = New System.Windows.Forms.CheckBox
        Me.cmbPeriod = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnDone = New System.Windows.Forms.Button
        CType(Me.mp1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtOrder
        '
        Me.txtOrder.AccessibleDescription = Nothing
        Me.txtOrder.AccessibleName = Nothing
        resources.ApplyResources(Me.txtOrder, "txtOrder")
        Me.txtOrder.BackColor = System.Drawing.Color.White
        Me.txtOrder.BackgroundImage = Nothing
        Me.txtOrder.ForeColor = System.Drawing.Color.Blue
        Me.txtOrder.Name = "txtOrder"
        Me.txtOrder.ReadOnly = True
        '
        'mp1
        '
        Me.mp1.AccessibleDescription = Nothing
        Me.mp1.AccessibleName = Nothing
        resources.ApplyResources(Me.mp1, "mp1")
        Me.mp1.Font = Nothing
        Me.mp1.MaximumSize = New System.Drawing.Size(70, 43)
        Me.mp1.Name = "mp1"
        Me.mp1.OcxState = CType(resources.GetObject("mp1.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'ckRemember
        '
        Me.ckRemember.AccessibleDescription = Nothing
        Me.ckRemember.AccessibleName = Nothing
        resources.ApplyResources(Me.ckRemember, "ckRemember")
        Me.ckRemember.BackgroundImage = Nothing
        Me.ckRemember.Font = Nothing
        Me.ckRemember.Name = "ckRemember"
        Me.ckRemember.UseVisualStyleBackColor = True
        '
        'cmbPeriod
        '
        Me.cmbPeriod.AccessibleDescription = Nothing
        Me.cmbPeriod.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbPeriod, "cmbPeriod")
        Me.cmbPeriod.BackgroundImage = Nothing
        Me.cmbPeriod.Font = Nothing
        Me.cmbPeriod.FormattingEnabled = True
        Me.cmbPeriod.Items.AddRange(New Object() {resources.GetString("cmbPeriod.Items"), resources.GetString("cmbPeriod.Items1"), resources.GetString("cmbPeriod.Items2"), resources.GetString("cmbPeriod.Items3"), resources.GetString("cmbPeriod.Items4"), resources.GetString("cmbPeriod.Items5"), resources.GetString("cmbPeriod.Items6"), resources.GetString("cmbPeriod.Items7"), resources.GetString("cmbPeriod.Items8"), resources.GetString("cmbPeriod.Items9"), resources.GetString("cmbPeriod.Items10")})
        Me.cmbPeriod.Name = "cmbPeriod"
        '
        'btnOK
        '
        Me.btnOK.AccessibleDescription = Nothing
        Me.btnOK.AccessibleName = Nothing
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.BackgroundImage = Nothing
        Me.btnOK.Font = Nothing
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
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
        'btnDone
        '
        Me.btnDone.AccessibleDescription = Nothing
        Me.btnDone.AccessibleName = Nothing
        resources.ApplyResources(Me.btnDone, "btnDone")
        Me.btnDone.BackgroundImage = Nothing
        Me.btnDone.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnDone.Font = Nothing
        Me.btnDone.Name = "btnDone"
        Me.btnDone.UseVisualStyleBackColor = True
        '
        'frmAlert
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cmbPeriod)
        Me.Controls.Add(Me.ckRemember)
        Me.Controls.Add(Me.mp1)
        Me.Controls.Add(Me.txtOrder)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAlert"
        CType(Me.mp1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtOrder As System.Windows.Forms.TextBox
    Friend WithEvents mp1 As AxMediaPlayer.AxMediaPlayer
    Friend WithEvents ckRemember As System.Windows.Forms.CheckBox
    Friend WithEvents cmbPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnDone As System.Windows.Forms.Button
End Class
