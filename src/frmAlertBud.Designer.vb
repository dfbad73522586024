<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlertBud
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlertBud))
        Me.lblText = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.TimerRptSound = New System.Windows.Forms.Timer(Me.components)
        Me.lblTime = New System.Windows.Forms.Label
        Me.mp1 = New AxMediaPlayer.AxMediaPlayer
        Me.ckPlaySoundBud = New System.Windows.Forms.CheckBox
        CType(Me.mp1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblText
        '
        Me.lblText.AccessibleDescription = Nothing
        Me.lblText.AccessibleName = Nothing
        resources.ApplyResources(Me.lblText, "lblText")
        Me.lblText.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblText.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblText.Name = "lblText"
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
        'TimerRptSound
        '
        '
        'lblTime
        '
        Me.lblTime.AccessibleDescription = Nothing
        Me.lblTime.AccessibleName = Nothing
        resources.ApplyResources(Me.lblTime, "lblTime")
        Me.lblTime.Name = "lblTime"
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
        'ckPlaySoundBud
        '
        Me.ckPlaySoundBud.AccessibleDescription = Nothing
        Me.ckPlaySoundBud.AccessibleName = Nothing
        resources.ApplyResources(Me.ckPlaySoundBud, "ckPlaySoundBud")
        Me.ckPlaySoundBud.BackgroundImage = Nothing
        Me.ckPlaySoundBud.Checked = True
        Me.ckPlaySoundBud.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckPlaySoundBud.Font = Nothing
        Me.ckPlaySoundBud.Name = "ckPlaySoundBud"
        Me.ckPlaySoundBud.UseVisualStyleBackColor = True
        '
        'frmAlertBud
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Khaki
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.ckPlaySoundBud)
        Me.Controls.Add(Me.mp1)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblText)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "frmAlertBud"
        CType(Me.mp1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents TimerRptSound As System.Windows.Forms.Timer
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents mp1 As AxMediaPlayer.AxMediaPlayer
    Friend WithEvents ckPlaySoundBud As System.Windows.Forms.CheckBox
End Class
