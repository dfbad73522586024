<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLng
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLng))
        Me.picCzech = New System.Windows.Forms.PictureBox
        Me.picDeutsch = New System.Windows.Forms.PictureBox
        Me.picRussian = New System.Windows.Forms.PictureBox
        Me.picEn = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblCzech = New System.Windows.Forms.Label
        Me.lblEn = New System.Windows.Forms.Label
        Me.lblDe = New System.Windows.Forms.Label
        Me.lblRu = New System.Windows.Forms.Label
        CType(Me.picCzech, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDeutsch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRussian, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'picCzech
        '
        Me.picCzech.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCzech.Image = CType(resources.GetObject("picCzech.Image"), System.Drawing.Image)
        Me.picCzech.Location = New System.Drawing.Point(25, 16)
        Me.picCzech.Name = "picCzech"
        Me.picCzech.Size = New System.Drawing.Size(56, 40)
        Me.picCzech.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCzech.TabIndex = 21
        Me.picCzech.TabStop = False
        '
        'picDeutsch
        '
        Me.picDeutsch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picDeutsch.Image = CType(resources.GetObject("picDeutsch.Image"), System.Drawing.Image)
        Me.picDeutsch.Location = New System.Drawing.Point(25, 112)
        Me.picDeutsch.Name = "picDeutsch"
        Me.picDeutsch.Size = New System.Drawing.Size(56, 40)
        Me.picDeutsch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDeutsch.TabIndex = 20
        Me.picDeutsch.TabStop = False
        '
        'picRussian
        '
        Me.picRussian.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picRussian.Image = CType(resources.GetObject("picRussian.Image"), System.Drawing.Image)
        Me.picRussian.Location = New System.Drawing.Point(25, 160)
        Me.picRussian.Name = "picRussian"
        Me.picRussian.Size = New System.Drawing.Size(56, 40)
        Me.picRussian.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picRussian.TabIndex = 19
        Me.picRussian.TabStop = False
        '
        'picEn
        '
        Me.picEn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picEn.Image = CType(resources.GetObject("picEn.Image"), System.Drawing.Image)
        Me.picEn.Location = New System.Drawing.Point(25, 64)
        Me.picEn.Name = "picEn"
        Me.picEn.Size = New System.Drawing.Size(56, 40)
        Me.picEn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEn.TabIndex = 18
        Me.picEn.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.lblCzech)
        Me.GroupBox1.Controls.Add(Me.lblEn)
        Me.GroupBox1.Controls.Add(Me.lblDe)
        Me.GroupBox1.Controls.Add(Me.lblRu)
        Me.GroupBox1.Location = New System.Drawing.Point(1, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(168, 216)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        '
        'lblCzech
        '
        Me.lblCzech.BackColor = System.Drawing.Color.Transparent
        Me.lblCzech.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCzech.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblCzech.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblCzech.Location = New System.Drawing.Point(90, 30)
        Me.lblCzech.Name = "lblCzech"
        Me.lblCzech.Size = New System.Drawing.Size(64, 16)
        Me.lblCzech.TabIndex = 13
        Me.lblCzech.Text = "Česky"
        '
        'lblEn
        '
        Me.lblEn.BackColor = System.Drawing.Color.Transparent
        Me.lblEn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblEn.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblEn.Location = New System.Drawing.Point(90, 78)
        Me.lblEn.Name = "lblEn"
        Me.lblEn.Size = New System.Drawing.Size(64, 16)
        Me.lblEn.TabIndex = 14
        Me.lblEn.Text = "English"
        '
        'lblDe
        '
        Me.lblDe.BackColor = System.Drawing.Color.Transparent
        Me.lblDe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblDe.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblDe.Location = New System.Drawing.Point(90, 127)
        Me.lblDe.Name = "lblDe"
        Me.lblDe.Size = New System.Drawing.Size(64, 16)
        Me.lblDe.TabIndex = 15
        Me.lblDe.Text = "Deutsch"
        '
        'lblRu
        '
        Me.lblRu.BackColor = System.Drawing.Color.Transparent
        Me.lblRu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblRu.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblRu.Location = New System.Drawing.Point(90, 174)
        Me.lblRu.Name = "lblRu"
        Me.lblRu.Size = New System.Drawing.Size(72, 16)
        Me.lblRu.TabIndex = 16
        Me.lblRu.Text = "Русский"
        '
        'frmLng
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(170, 217)
        Me.Controls.Add(Me.picCzech)
        Me.Controls.Add(Me.picDeutsch)
        Me.Controls.Add(Me.picRussian)
        Me.Controls.Add(Me.picEn)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmLng"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmLng"
        CType(Me.picCzech, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDeutsch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRussian, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picCzech As System.Windows.Forms.PictureBox
    Friend WithEvents picDeutsch As System.Windows.Forms.PictureBox
    Friend WithEvents picRussian As System.Windows.Forms.PictureBox
    Friend WithEvents picEn As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCzech As System.Windows.Forms.Label
    Friend WithEvents lblEn As System.Windows.Forms.Label
    Friend WithEvents lblDe As System.Windows.Forms.Label
    Friend WithEvents lblRu As System.Windows.Forms.Label
End Class
