<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTab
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTab))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tbOrders = New System.Windows.Forms.TabPage
        Me.txtOrder = New System.Windows.Forms.TextBox
        Me.List1 = New System.Windows.Forms.ListView
        Me.cnmnuList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cnmnuDone = New System.Windows.Forms.ToolStripMenuItem
        Me.cnAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.cnEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.cnDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.ckSounds = New System.Windows.Forms.CheckBox
        Me.btnDel = New System.Windows.Forms.Button
        Me.rbNotDone = New System.Windows.Forms.RadioButton
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.dtDateTo = New System.Windows.Forms.DateTimePicker
        Me.rbPeriod = New System.Windows.Forms.RadioButton
        Me.rbDate = New System.Windows.Forms.RadioButton
        Me.dtdate = New System.Windows.Forms.DateTimePicker
        Me.rbAll = New System.Windows.Forms.RadioButton
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuSounds = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDatabase = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRestore = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHide = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLng = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRegister = New System.Windows.Forms.ToolStripMenuItem
        Me.tbBirthday = New System.Windows.Forms.TabPage
        Me.btnDelBirth = New System.Windows.Forms.Button
        Me.btnEditBirth = New System.Windows.Forms.Button
        Me.btnAddBirth = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbToday = New System.Windows.Forms.RadioButton
        Me.rbNear = New System.Windows.Forms.RadioButton
        Me.rbAllBirth = New System.Windows.Forms.RadioButton
        Me.ListBirth = New System.Windows.Forms.ListView
        Me.cnmnuBirth = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cnmnuAddBirth = New System.Windows.Forms.ToolStripMenuItem
        Me.cnmnuEditBirth = New System.Windows.Forms.ToolStripMenuItem
        Me.cnmnuDelBirth = New System.Windows.Forms.ToolStripMenuItem
        Me.cnmnuRemindBirth = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBirthday = New System.Windows.Forms.MenuStrip
        Me.mnuBirth = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddBirth = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditBirth = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDelBirth = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRemindBirth = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHideBirth = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.tbPeriodicRemind = New System.Windows.Forms.TabPage
        Me.txtBud1 = New System.Windows.Forms.TextBox
        Me.ListBud = New System.Windows.Forms.ListView
        Me.cnmnubud = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cnmnuDelBud = New System.Windows.Forms.ToolStripMenuItem
        Me.grpAdd = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnDelBud = New System.Windows.Forms.Button
        Me.ckActive = New System.Windows.Forms.CheckBox
        Me.btnEditBud = New System.Windows.Forms.Button
        Me.btnAddBud = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbBud = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtBud = New System.Windows.Forms.TextBox
        Me.tp6 = New System.Windows.Forms.DateTimePicker
        Me.tp5 = New System.Windows.Forms.DateTimePicker
        Me.tp4 = New System.Windows.Forms.DateTimePicker
        Me.tp3 = New System.Windows.Forms.DateTimePicker
        Me.tp2 = New System.Windows.Forms.DateTimePicker
        Me.tp1 = New System.Windows.Forms.DateTimePicker
        Me.ck1 = New System.Windows.Forms.CheckBox
        Me.ck7 = New System.Windows.Forms.CheckBox
        Me.ck6 = New System.Windows.Forms.CheckBox
        Me.ck5 = New System.Windows.Forms.CheckBox
        Me.ck4 = New System.Windows.Forms.CheckBox
        Me.ck3 = New System.Windows.Forms.CheckBox
        Me.ck2 = New System.Windows.Forms.CheckBox
        Me.mp1 = New AxMediaPlayer.AxMediaPlayer
        Me.mnuPeriodic = New System.Windows.Forms.MenuStrip
        Me.mnuSound1 = New System.Windows.Forms.ToolStripMenuItem
        Me.tbExtApp = New System.Windows.Forms.TabPage
        Me.ListApp = New System.Windows.Forms.ListView
        Me.cnmnuApp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cnmnuDelApp = New System.Windows.Forms.ToolStripMenuItem
        Me.cnmnuAppStartNow = New System.Windows.Forms.ToolStripMenuItem
        Me.cnmnuAddApp = New System.Windows.Forms.ToolStripMenuItem
        Me.ListAppReg = New System.Windows.Forms.ListView
        Me.cnmnuAppReg = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cnmnuDelAppReg = New System.Windows.Forms.ToolStripMenuItem
        Me.cnmnuAppRegStartNow = New System.Windows.Forms.ToolStripMenuItem
        Me.btnAddAppOneTime = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtAppPath = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtApp = New System.Windows.Forms.TextBox
        Me.btnSelectApp = New System.Windows.Forms.Button
        Me.btnDelApp = New System.Windows.Forms.Button
        Me.ckAppAct = New System.Windows.Forms.CheckBox
        Me.btnEditApp = New System.Windows.Forms.Button
        Me.btnAddAppReg = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbSndApp = New System.Windows.Forms.ComboBox
        Me.dt6 = New System.Windows.Forms.DateTimePicker
        Me.dt5 = New System.Windows.Forms.DateTimePicker
        Me.dt4 = New System.Windows.Forms.DateTimePicker
        Me.dt3 = New System.Windows.Forms.DateTimePicker
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.ckPon = New System.Windows.Forms.CheckBox
        Me.ckVoskr = New System.Windows.Forms.CheckBox
        Me.ckSub = New System.Windows.Forms.CheckBox
        Me.ckPyat = New System.Windows.Forms.CheckBox
        Me.ckChetv = New System.Windows.Forms.CheckBox
        Me.ckSr = New System.Windows.Forms.CheckBox
        Me.ckVt = New System.Windows.Forms.CheckBox
        Me.mpApp = New AxMediaPlayer.AxMediaPlayer
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.tsl1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tslB1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tslB2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tslApp = New System.Windows.Forms.ToolStripStatusLabel
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ni1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.cnmnuTray = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddOrder = New System.Windows.Forms.ToolStripMenuItem
        Me.cnmnuShow = New System.Windows.Forms.ToolStripMenuItem
        Me.cnmnuHide = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAvtor = New System.Windows.Forms.ToolStripMenuItem
        Me.cnmnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.TimerBirth = New System.Windows.Forms.Timer(Me.components)
        Me.TimerBud = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ofd1 = New System.Windows.Forms.OpenFileDialog
        Me.ofdApp = New System.Windows.Forms.OpenFileDialog
        Me.TimerApp = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAppReg = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.tbOrders.SuspendLayout()
        Me.cnmnuList.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.tbBirthday.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.cnmnuBirth.SuspendLayout()
        Me.mnuBirthday.SuspendLayout()
        Me.tbPeriodicRemind.SuspendLayout()
        Me.cnmnubud.SuspendLayout()
        Me.grpAdd.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.mp1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuPeriodic.SuspendLayout()
        Me.tbExtApp.SuspendLayout()
        Me.cnmnuApp.SuspendLayout()
        Me.cnmnuAppReg.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.mpApp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.cnmnuTray.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.AccessibleDescription = Nothing
        Me.TabControl1.AccessibleName = Nothing
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.BackgroundImage = Nothing
        Me.TabControl1.Controls.Add(Me.tbOrders)
        Me.TabControl1.Controls.Add(Me.tbBirthday)
        Me.TabControl1.Controls.Add(Me.tbPeriodicRemind)
        Me.TabControl1.Controls.Add(Me.tbExtApp)
        Me.TabControl1.Font = Nothing
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        '
        'tbOrders
        '
        Me.tbOrders.AccessibleDescription = Nothing
        Me.tbOrders.AccessibleName = Nothing
        resources.ApplyResources(Me.tbOrders, "tbOrders")
        Me.tbOrders.BackgroundImage = Nothing
        Me.tbOrders.Controls.Add(Me.txtOrder)
        Me.tbOrders.Controls.Add(Me.List1)
        Me.tbOrders.Controls.Add(Me.ckSounds)
        Me.tbOrders.Controls.Add(Me.btnDel)
        Me.tbOrders.Controls.Add(Me.rbNotDone)
        Me.tbOrders.Controls.Add(Me.btnEdit)
        Me.tbOrders.Controls.Add(Me.btnAdd)
        Me.tbOrders.Controls.Add(Me.dtDateTo)
        Me.tbOrders.Controls.Add(Me.rbPeriod)
        Me.tbOrders.Controls.Add(Me.rbDate)
        Me.tbOrders.Controls.Add(Me.dtdate)
        Me.tbOrders.Controls.Add(Me.rbAll)
        Me.tbOrders.Controls.Add(Me.MenuStrip1)
        Me.tbOrders.Font = Nothing
        Me.tbOrders.Name = "tbOrders"
        Me.tbOrders.UseVisualStyleBackColor = True
        '
        'txtOrder
        '
        Me.txtOrder.AccessibleDescription = Nothing
        Me.txtOrder.AccessibleName = Nothing
        resources.ApplyResources(Me.txtOrder, "txtOrder")
        Me.txtOrder.BackColor = System.Drawing.Color.White
        Me.txtOrder.BackgroundImage = Nothing
        Me.txtOrder.Font = Nothing
        Me.txtOrder.Name = "txtOrder"
        Me.txtOrder.ReadOnly = True
        '
        'List1
        '
        Me.List1.AccessibleDescription = Nothing
        Me.List1.AccessibleName = Nothing
        resources.ApplyResources(Me.List1, "List1")
        Me.List1.BackgroundImage = Nothing
        Me.List1.ContextMenuStrip = Me.cnmnuList
        Me.List1.Font = Nothing
        Me.List1.GridLines = True
        Me.List1.MultiSelect = False
        Me.List1.Name = "List1"
        Me.List1.ShowItemToolTips = True
        Me.List1.UseCompatibleStateImageBehavior = False
        '
        'cnmnuList
        '
        Me.cnmnuList.AccessibleDescription = Nothing
        Me.cnmnuList.AccessibleName = Nothing
        resources.ApplyResources(Me.cnmnuList, "cnmnuList")
        Me.cnmnuList.BackgroundImage = Nothing
        Me.cnmnuList.Font = Nothing
        Me.cnmnuList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cnmnuDone, Me.cnAdd, Me.cnEdit, Me.cnDelete})
        Me.cnmnuList.Name = "cnmnuList"
        '
        'cnmnuDone
        '
        Me.cnmnuDone.AccessibleDescription = Nothing
        Me.cnmnuDone.AccessibleName = Nothing
        resources.ApplyResources(Me.cnmnuDone, "cnmnuDone")
        Me.cnmnuDone.BackgroundImage = Nothing
        Me.cnmnuDone.Name = "cnmnuDone"
        Me.cnmnuDone.ShortcutKeyDisplayString = Nothing
        '
        'cnAdd
        '
        Me.cnAdd.AccessibleDescription = Nothing
        Me.cnAdd.AccessibleName = Nothing
        resources.ApplyResources(Me.cnAdd, "cnAdd")
        Me.cnAdd.BackgroundImage = Nothing
        Me.cnAdd.Name = "cnAdd"
        Me.cnAdd.ShortcutKeyDisplayString = Nothing
        '
        'cnEdit
        '
        Me.cnEdit.AccessibleDescription = Nothing
        Me.cnEdit.AccessibleName = Nothing
        resources.ApplyResources(Me.cnEdit, "cnEdit")
        Me.cnEdit.BackgroundImage = Nothing
        Me.cnEdit.Name = "cnEdit"
        Me.cnEdit.ShortcutKeyDisplayString = Nothing
        '
        'cnDelete
        '
        Me.cnDelete.AccessibleDescription = Nothing
        Me.cnDelete.AccessibleName = Nothing
        resources.ApplyResources(Me.cnDelete, "cnDelete")
        Me.cnDelete.BackgroundImage = Nothing
        Me.cnDelete.Name = "cnDelete"
        Me.cnDelete.ShortcutKeyDisplayString = Nothing
        '
        'ckSounds
        '
        Me.ckSounds.AccessibleDescription = Nothing
        Me.ckSounds.AccessibleName = Nothing
        resources.ApplyResources(Me.ckSounds, "ckSounds")
        Me.ckSounds.BackgroundImage = Nothing
        Me.ckSounds.Font = Nothing
        Me.ckSounds.Name = "ckSounds"
        Me.ckSounds.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.AccessibleDescription = Nothing
        Me.btnDel.AccessibleName = Nothing
        resources.ApplyResources(Me.btnDel, "btnDel")
        Me.btnDel.BackgroundImage = Nothing
        Me.btnDel.Font = Nothing
        Me.btnDel.Name = "btnDel"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'rbNotDone
        '
        Me.rbNotDone.AccessibleDescription = Nothing
        Me.rbNotDone.AccessibleName = Nothing
        resources.ApplyResources(Me.rbNotDone, "rbNotDone")
        Me.rbNotDone.BackgroundImage = Nothing
        Me.rbNotDone.Font = Nothing
        Me.rbNotDone.Name = "rbNotDone"
        Me.rbNotDone.TabStop = True
        Me.rbNotDone.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.AccessibleDescription = Nothing
        Me.btnEdit.AccessibleName = Nothing
        resources.ApplyResources(Me.btnEdit, "btnEdit")
        Me.btnEdit.BackgroundImage = Nothing
        Me.btnEdit.Font = Nothing
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.UseVisualStyleBackColor = True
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
        'dtDateTo
        '
        Me.dtDateTo.AccessibleDescription = Nothing
        Me.dtDateTo.AccessibleName = Nothing
        resources.ApplyResources(Me.dtDateTo, "dtDateTo")
        Me.dtDateTo.BackgroundImage = Nothing
        Me.dtDateTo.CalendarFont = Nothing
        Me.dtDateTo.CustomFormat = Nothing
        Me.dtDateTo.Font = Nothing
        Me.dtDateTo.Name = "dtDateTo"
        '
        'rbPeriod
        '
        Me.rbPeriod.AccessibleDescription = Nothing
        Me.rbPeriod.AccessibleName = Nothing
        resources.ApplyResources(Me.rbPeriod, "rbPeriod")
        Me.rbPeriod.BackgroundImage = Nothing
        Me.rbPeriod.Font = Nothing
        Me.rbPeriod.Name = "rbPeriod"
        Me.rbPeriod.TabStop = True
        Me.rbPeriod.UseVisualStyleBackColor = True
        '
        'rbDate
        '
        Me.rbDate.AccessibleDescription = Nothing
        Me.rbDate.AccessibleName = Nothing
        resources.ApplyResources(Me.rbDate, "rbDate")
        Me.rbDate.BackgroundImage = Nothing
        Me.rbDate.Checked = True
        Me.rbDate.Font = Nothing
        Me.rbDate.Name = "rbDate"
        Me.rbDate.TabStop = True
        Me.rbDate.UseVisualStyleBackColor = True
        '
        'dtdate
        '
        Me.dtdate.AccessibleDescription = Nothing
        Me.dtdate.AccessibleName = Nothing
        resources.ApplyResources(Me.dtdate, "dtdate")
        Me.dtdate.BackgroundImage = Nothing
        Me.dtdate.CalendarFont = Nothing
        Me.dtdate.CustomFormat = Nothing
        Me.dtdate.Font = Nothing
        Me.dtdate.Name = "dtdate"
        '
        'rbAll
        '
        Me.rbAll.AccessibleDescription = Nothing
        Me.rbAll.AccessibleName = Nothing
        resources.ApplyResources(Me.rbAll, "rbAll")
        Me.rbAll.BackgroundImage = Nothing
        Me.rbAll.Font = Nothing
        Me.rbAll.Name = "rbAll"
        Me.rbAll.TabStop = True
        Me.rbAll.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AccessibleDescription = Nothing
        Me.MenuStrip1.AccessibleName = Nothing
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.BackgroundImage = Nothing
        Me.MenuStrip1.Font = Nothing
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSounds, Me.mnuDatabase, Me.mnuHide, Me.mnuLng, Me.mnuHelp})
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
        'mnuDatabase
        '
        Me.mnuDatabase.AccessibleDescription = Nothing
        Me.mnuDatabase.AccessibleName = Nothing
        resources.ApplyResources(Me.mnuDatabase, "mnuDatabase")
        Me.mnuDatabase.BackgroundImage = Nothing
        Me.mnuDatabase.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSave, Me.mnuRestore})
        Me.mnuDatabase.Name = "mnuDatabase"
        Me.mnuDatabase.ShortcutKeyDisplayString = Nothing
        '
        'mnuSave
        '
        Me.mnuSave.AccessibleDescription = Nothing
        Me.mnuSave.AccessibleName = Nothing
        resources.ApplyResources(Me.mnuSave, "mnuSave")
        Me.mnuSave.BackgroundImage = Nothing
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.ShortcutKeyDisplayString = Nothing
        '
        'mnuRestore
        '
        Me.mnuRestore.AccessibleDescription = Nothing
        Me.mnuRestore.AccessibleName = Nothing
        resources.ApplyResources(Me.mnuRestore, "mnuRestore")
        Me.mnuRestore.BackgroundImage = Nothing
        Me.mnuRestore.Name = "mnuRestore"
        Me.mnuRestore.ShortcutKeyDisplayString = Nothing
        '
        'mnuHide
        '
        Me.mnuHide.AccessibleDescription = Nothing
        Me.mnuHide.AccessibleName = Nothing
        resources.ApplyResources(Me.mnuHide, "mnuHide")
        Me.mnuHide.BackgroundImage = Nothing
        Me.mnuHide.Name = "mnuHide"
        Me.mnuHide.ShortcutKeyDisplayString = Nothing
        '
        'mnuLng
        '
        Me.mnuLng.AccessibleDescription = Nothing
        Me.mnuLng.AccessibleName = Nothing
        resources.ApplyResources(Me.mnuLng, "mnuLng")
        Me.mnuLng.BackgroundImage = Nothing
        Me.mnuLng.Name = "mnuLng"
        Me.mnuLng.ShortcutKeyDisplayString = Nothing
        '
        'mnuHelp
        '
        Me.mnuHelp.AccessibleDescription = Nothing
        Me.mnuHelp.AccessibleName = Nothing
        resources.ApplyResources(Me.mnuHelp, "mnuHelp")
        Me.mnuHelp.BackgroundImage = Nothing
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbout, Me.mnuRegister})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.ShortcutKeyDisplayString = Nothing
        '
        'mnuAbout
        '
        Me.mnuAbout.AccessibleDescription = Nothing
        Me.mnuAbout.AccessibleName = Nothing
        resources.ApplyResources(Me.mnuAbout, "mnuAbout")
        Me.mnuAbout.BackgroundImage = Nothing
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.ShortcutKeyDisplayString = Nothing
        '
        'mnuRegister
        '
        Me.mnuRegister.AccessibleDescription = Nothing
        Me.mnuRegister.AccessibleName = Nothing
        resources.ApplyResources(Me.mnuRegister, "mnuRegister")
        Me.mnuRegister.BackgroundImage = Nothing
        Me.mnuRegister.Name = "mnuRegister"
        Me.mnuRegister.ShortcutKeyDisplayString = Nothing
        '
        'tbBirthday
        '
        Me.tbBirthday.AccessibleDescription = Nothing
        Me.tbBirthday.AccessibleName = Nothing
        resources.ApplyResources(Me.tbBirthday, "tbBirthday")
        Me.tbBirthday.BackgroundImage = Nothing
        Me.tbBirthday.Controls.Add(Me.btnDelBirth)
        Me.tbBirthday.Controls.Add(Me.btnEditBirth)
        Me.tbBirthday.Controls.Add(Me.btnAddBirth)
        Me.tbBirthday.Controls.Add(Me.GroupBox1)
        Me.tbBirthday.Controls.Add(Me.ListBirth)
        Me.tbBirthday.Controls.Add(Me.mnuBirthday)
        Me.tbBirthday.Font = Nothing
        Me.tbBirthday.Name = "tbBirthday"
        Me.tbBirthday.UseVisualStyleBackColor = True
        '
        'btnDelBirth
        '
        Me.btnDelBirth.AccessibleDescription = Nothing
        Me.btnDelBirth.AccessibleName = Nothing
        resources.ApplyResources(Me.btnDelBirth, "btnDelBirth")
        Me.btnDelBirth.BackgroundImage = Nothing
        Me.btnDelBirth.Font = Nothing
        Me.btnDelBirth.Name = "btnDelBirth"
        Me.btnDelBirth.UseVisualStyleBackColor = True
        '
        'btnEditBirth
        '
        Me.btnEditBirth.AccessibleDescription = Nothing
        Me.btnEditBirth.AccessibleName = Nothing
        resources.ApplyResources(Me.btnEditBirth, "btnEditBirth")
        Me.btnEditBirth.BackgroundImage = Nothing
        Me.btnEditBirth.Font = Nothing
        Me.btnEditBirth.Name = "btnEditBirth"
        Me.btnEditBirth.UseVisualStyleBackColor = True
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
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Controls.Add(Me.rbToday)
        Me.GroupBox1.Controls.Add(Me.rbNear)
        Me.GroupBox1.Controls.Add(Me.rbAllBirth)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox1.Font = Nothing
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'rbToday
        '
        Me.rbToday.AccessibleDescription = Nothing
        Me.rbToday.AccessibleName = Nothing
        resources.ApplyResources(Me.rbToday, "rbToday")
        Me.rbToday.BackgroundImage = Nothing
        Me.rbToday.Checked = True
        Me.rbToday.Font = Nothing
        Me.rbToday.Name = "rbToday"
        Me.rbToday.TabStop = True
        Me.rbToday.UseVisualStyleBackColor = True
        '
        'rbNear
        '
        Me.rbNear.AccessibleDescription = Nothing
        Me.rbNear.AccessibleName = Nothing
        resources.ApplyResources(Me.rbNear, "rbNear")
        Me.rbNear.BackgroundImage = Nothing
        Me.rbNear.Font = Nothing
        Me.rbNear.Name = "rbNear"
        Me.rbNear.UseVisualStyleBackColor = True
        '
        'rbAllBirth
        '
        Me.rbAllBirth.AccessibleDescription = Nothing
        Me.rbAllBirth.AccessibleName = Nothing
        resources.ApplyResources(Me.rbAllBirth, "rbAllBirth")
        Me.rbAllBirth.BackgroundImage = Nothing
        Me.rbAllBirth.Font = Nothing
        Me.rbAllBirth.Name = "rbAllBirth"
        Me.rbAllBirth.UseVisualStyleBackColor = True
        '
        'ListBirth
        '
        Me.ListBirth.AccessibleDescription = Nothing
        Me.ListBirth.AccessibleName = Nothing
        resources.ApplyResources(Me.ListBirth, "ListBirth")
        Me.ListBirth.BackgroundImage = Nothing
        Me.ListBirth.ContextMenuStrip = Me.cnmnuBirth
        Me.ListBirth.Font = Nothing
        Me.ListBirth.Name = "ListBirth"
        Me.ListBirth.UseCompatibleStateImageBehavior = False
        '
        'cnmnuBirth
        '
        Me.cnmnuBirth.AccessibleDescription = Nothing
        Me.cnmnuBirth.AccessibleName = Nothing
        resources.ApplyResources(Me.cnmnuBirth, "cnmnuBirth")
        Me.cnmnuBirth.BackgroundImage = Nothing
        Me.cnmnuBirth.Font = Nothing
        Me.cnmnuBirth.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cnmnuAddBirth, Me.cnmnuEditBirth, Me.cnmnuDelBirth, Me.cnmnuRemindBirth})
        Me.cnmnuBirth.Name = "cnmnuBirth"
        '
        'cnmnuAddBirth
        '
        Me.cnmnuAddBirth.AccessibleDescription = Nothing
        Me.cnmnuAddBirth.AccessibleName = Nothing
        resources.ApplyResources(Me.cnmnuAddBirth, "cnmnuAddBirth")
        Me.cnmnuAddBirth.BackgroundImage = Nothing
        Me.cnmnuAddBirth.Name = "cnmnuAddBirth"
        Me.cnmnuAddBirth.ShortcutKeyDisplayString = Nothing
        '
        'cnmnuEditBirth
        '
        Me.cnmnuEditBirth.AccessibleDescription = Nothing
        Me.cnmnuEditBirth.AccessibleName = Nothing
        resources.ApplyResources(Me.cnmnuEditBirth, "cnmnuEditBirth")
        Me.cnmnuEditBirth.BackgroundImage = Nothing
        Me.cnmnuEditBirth.Name = "cnmnuEditBirth"
        Me.cnmnuEditBirth.ShortcutKeyDisplayString = Nothing
        '
        'cnmnuDelBirth
        '
        Me.cnmnuDelBirth.AccessibleDescription = Nothing
        Me.cnmnuDelBirth.AccessibleName = Nothing
        resources.ApplyResources(Me.cnmnuDelBirth, "cnmnuDelBirth")
        Me.cnmnuDelBirth.BackgroundImage = Nothing
        Me.cnmnuDelBirth.Name = "cnmnuDelBirth"
        Me.cnmnuDelBirth.ShortcutKeyDisplayString = Nothing
        '
        'cnmnuRemindBirth
        '
        Me.cnmnuRemindBirth.AccessibleDescription = Nothing
        Me.cnmnuRemindBirth.AccessibleName = Nothing
        resources.ApplyResources(Me.cnmnuRemindBirth, "cnmnuRemindBirth")
        Me.cnmnuRemindBirth.BackgroundImage = Nothing
        Me.cnmnuRemindBirth.Name = "cnmnuRemindBirth"
        Me.cnmnuRemindBirth.ShortcutKeyDisplayString = Nothing
        '
        'mnuBirthday
        '
        Me.mnuBirthday.AccessibleDescription = Nothing
        Me.mnuBirthday.AccessibleName = Nothing
        resources.ApplyResources(Me.mnuBirthday, "mnuBirthday")
        Me.mnuBirthday.BackColor = System.Drawing.Color.Bisque
        Me.mnuBirthday.BackgroundImage = Nothing
        Me.mnuBirthday.Font = Nothing
        Me.mnuBirthday.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBirth, Me.mnuHideBirth, Me.ToolStripMenuItem1})
        Me.mnuBirthday.Name = "mnuBirthday"
        '
        'mnuBirth
        '
        Me.mnuBirth.AccessibleDescription = Nothing
        Me.mnuBirth.AccessibleName = Nothing
        resources.ApplyResources(Me.mnuBirth, "mnuBirth")
        Me.mnuBirth.BackgroundImage = Nothing
        Me.mnuBirth.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddBirth, Me.mnuEditBirth, Me.mnuDelBirth, Me.mnuRemindBirth})
        Me.mnuBirth.Name = "mnuBirth"
        Me.mnuBirth.ShortcutKeyDisplayString = Nothing
        '
        'mnuAddBirth
        '
        Me.mnuAddBirth.AccessibleDescription = Nothing
        Me.mnuAddBirth.AccessibleName = Nothing
        resources.ApplyResources(Me.mnuAddBirth, "mnuAddBirth")
        Me.mnuAddBirth.BackgroundImage = Nothing
        Me.mnuAddBirth.Name = "mnuAddBirth"
        Me.mnuAddBirth.ShortcutKeyDisplayString = Nothing
        '
        'mnuEditBirth
        '
        Me.mnuEditBirth.AccessibleDescription = Nothing
        Me.mnuEditBirth.AccessibleName = Nothing
        resources.ApplyResources(Me.mnuEditBirth, "mnuEditBirth")
        Me.mnuEditBirth.BackgroundImage = Nothing
        Me.mnuEditBirth.Name = "mnuEditBirth"
        Me.mnuEditBirth.ShortcutKeyDisplayString = Nothing
        '
        'mnuDelBirth
        '
        Me.mnuDelBirth.AccessibleDescription = Nothing
        Me.mnuDelBirth.AccessibleName = Nothing
        resources.ApplyResources(Me.mnuDelBirth, "mnuDelBirth")
        Me.mnuDelBirth.BackgroundImage = Nothing
        Me.mnuDelBirth.Name = "mnuDelBirth"
        Me.mnuDelBirth.ShortcutKeyDisplayString = Nothing
        '
        'mnuRemindBirth
        '
        Me.mnuRemindBirth.AccessibleDescription = Nothing
        Me.mnuRemindBirth.AccessibleName = Nothing
        resources.ApplyResources(Me.mnuRemindBirth, "mnuRemindBirth")
        Me.mnuRemindBirth.BackgroundImage = Nothing
        Me.mnuRemindBirth.Name = "mnuRemindBirth"
        Me.mnuRemindBirth.ShortcutKeyDisplayString = Nothing
        '
        'mnuHideBirth
        '
        Me.mnuHideBirth.AccessibleDescription = Nothing
        Me.mnuHideBirth.AccessibleName = Nothing
        resources.ApplyResources(Me.mnuHideBirth, "mnuHideBirth")
        Me.mnuHideBirth.BackgroundImage = Nothing
        Me.mnuHideBirth.Name = "mnuHideBirth"
        Me.mnuHideBirth.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.AccessibleDescription = Nothing
        Me.ToolStripMenuItem1.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        Me.ToolStripMenuItem1.BackgroundImage = Nothing
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.ShortcutKeyDisplayString = Nothing
        '
        'tbPeriodicRemind
        '
        Me.tbPeriodicRemind.AccessibleDescription = Nothing
        Me.tbPeriodicRemind.AccessibleName = Nothing
        resources.ApplyResources(Me.tbPeriodicRemind, "tbPeriodicRemind")
        Me.tbPeriodicRemind.BackgroundImage = Nothing
        Me.tbPeriodicRemind.Controls.Add(Me.txtBud1)
        Me.tbPeriodicRemind.Controls.Add(Me.ListBud)
        Me.tbPeriodicRemind.Controls.Add(Me.grpAdd)
        Me.tbPeriodicRemind.Controls.Add(Me.mnuPeriodic)
        Me.tbPeriodicRemind.Font = Nothing
        Me.tbPeriodicRemind.Name = "tbPeriodicRemind"
        Me.tbPeriodicRemind.UseVisualStyleBackColor = True
        '
        'txtBud1
        '
        Me.txtBud1.AccessibleDescription = Nothing
        Me.txtBud1.AccessibleName = Nothing
        resources.ApplyResources(Me.txtBud1, "txtBud1")
        Me.txtBud1.BackColor = System.Drawing.Color.White
        Me.txtBud1.BackgroundImage = Nothing
        Me.txtBud1.Font = Nothing
        Me.txtBud1.Name = "txtBud1"
        Me.txtBud1.ReadOnly = True
        '
        'ListBud
        '
        Me.ListBud.AccessibleDescription = Nothing
        Me.ListBud.AccessibleName = Nothing
        resources.ApplyResources(Me.ListBud, "ListBud")
        Me.ListBud.BackgroundImage = Nothing
        Me.ListBud.CheckBoxes = True
        Me.ListBud.ContextMenuStrip = Me.cnmnubud
        Me.ListBud.Font = Nothing
        Me.ListBud.HideSelection = False
        Me.ListBud.Name = "ListBud"
        Me.ListBud.UseCompatibleStateImageBehavior = False
        '
        'cnmnubud
        '
        Me.cnmnubud.AccessibleDescription = Nothing
        Me.cnmnubud.AccessibleName = Nothing
        resources.ApplyResources(Me.cnmnubud, "cnmnubud")
        Me.cnmnubud.BackgroundImage = Nothing
        Me.cnmnubud.Font = Nothing
        Me.cnmnubud.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cnmnuDelBud})
        Me.cnmnubud.Name = "cnmnubud"
        '
        'cnmnuDelBud
        '
        Me.cnmnuDelBud.AccessibleDescription = Nothing
        Me.cnmnuDelBud.AccessibleName = Nothing
        resources.ApplyResources(Me.cnmnuDelBud, "cnmnuDelBud")
        Me.cnmnuDelBud.BackgroundImage = Nothing
        Me.cnmnuDelBud.Name = "cnmnuDelBud"
        Me.cnmnuDelBud.ShortcutKeyDisplayString = Nothing
        '
        'grpAdd
        '
        Me.grpAdd.AccessibleDescription = Nothing
        Me.grpAdd.AccessibleName = Nothing
        resources.ApplyResources(Me.grpAdd, "grpAdd")
        Me.grpAdd.BackColor = System.Drawing.Color.Gainsboro
        Me.grpAdd.BackgroundImage = Nothing
        Me.grpAdd.Controls.Add(Me.GroupBox2)
        Me.grpAdd.Font = Nothing
        Me.grpAdd.Name = "grpAdd"
        Me.grpAdd.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = Nothing
        Me.GroupBox2.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.BackgroundImage = Nothing
        Me.GroupBox2.Controls.Add(Me.btnDelBud)
        Me.GroupBox2.Controls.Add(Me.ckActive)
        Me.GroupBox2.Controls.Add(Me.btnEditBud)
        Me.GroupBox2.Controls.Add(Me.btnAddBud)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cmbBud)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtBud)
        Me.GroupBox2.Controls.Add(Me.tp6)
        Me.GroupBox2.Controls.Add(Me.tp5)
        Me.GroupBox2.Controls.Add(Me.tp4)
        Me.GroupBox2.Controls.Add(Me.tp3)
        Me.GroupBox2.Controls.Add(Me.tp2)
        Me.GroupBox2.Controls.Add(Me.tp1)
        Me.GroupBox2.Controls.Add(Me.ck1)
        Me.GroupBox2.Controls.Add(Me.ck7)
        Me.GroupBox2.Controls.Add(Me.ck6)
        Me.GroupBox2.Controls.Add(Me.ck5)
        Me.GroupBox2.Controls.Add(Me.ck4)
        Me.GroupBox2.Controls.Add(Me.ck3)
        Me.GroupBox2.Controls.Add(Me.ck2)
        Me.GroupBox2.Controls.Add(Me.mp1)
        Me.GroupBox2.Font = Nothing
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'btnDelBud
        '
        Me.btnDelBud.AccessibleDescription = Nothing
        Me.btnDelBud.AccessibleName = Nothing
        resources.ApplyResources(Me.btnDelBud, "btnDelBud")
        Me.btnDelBud.BackgroundImage = Nothing
        Me.btnDelBud.Font = Nothing
        Me.btnDelBud.Name = "btnDelBud"
        Me.btnDelBud.UseVisualStyleBackColor = True
        '
        'ckActive
        '
        Me.ckActive.AccessibleDescription = Nothing
        Me.ckActive.AccessibleName = Nothing
        resources.ApplyResources(Me.ckActive, "ckActive")
        Me.ckActive.BackgroundImage = Nothing
        Me.ckActive.Checked = True
        Me.ckActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckActive.Font = Nothing
        Me.ckActive.Name = "ckActive"
        Me.ckActive.UseVisualStyleBackColor = True
        '
        'btnEditBud
        '
        Me.btnEditBud.AccessibleDescription = Nothing
        Me.btnEditBud.AccessibleName = Nothing
        resources.ApplyResources(Me.btnEditBud, "btnEditBud")
        Me.btnEditBud.BackgroundImage = Nothing
        Me.btnEditBud.Font = Nothing
        Me.btnEditBud.Name = "btnEditBud"
        Me.btnEditBud.UseVisualStyleBackColor = True
        '
        'btnAddBud
        '
        Me.btnAddBud.AccessibleDescription = Nothing
        Me.btnAddBud.AccessibleName = Nothing
        resources.ApplyResources(Me.btnAddBud, "btnAddBud")
        Me.btnAddBud.BackgroundImage = Nothing
        Me.btnAddBud.Font = Nothing
        Me.btnAddBud.Name = "btnAddBud"
        Me.btnAddBud.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Font = Nothing
        Me.Label2.Name = "Label2"
        '
        'cmbBud
        '
        Me.cmbBud.AccessibleDescription = Nothing
        Me.cmbBud.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbBud, "cmbBud")
        Me.cmbBud.BackgroundImage = Nothing
        Me.cmbBud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBud.Font = Nothing
        Me.cmbBud.FormattingEnabled = True
        Me.cmbBud.Name = "cmbBud"
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Font = Nothing
        Me.Label1.Name = "Label1"
        '
        'txtBud
        '
        Me.txtBud.AccessibleDescription = Nothing
        Me.txtBud.AccessibleName = Nothing
        resources.ApplyResources(Me.txtBud, "txtBud")
        Me.txtBud.BackgroundImage = Nothing
        Me.txtBud.Font = Nothing
        Me.txtBud.Name = "txtBud"
        '
        'tp6
        '
        Me.tp6.AccessibleDescription = Nothing
        Me.tp6.AccessibleName = Nothing
        resources.ApplyResources(Me.tp6, "tp6")
        Me.tp6.BackgroundImage = Nothing
        Me.tp6.CalendarFont = Nothing
        Me.tp6.Checked = False
        Me.tp6.CustomFormat = Nothing
        Me.tp6.Font = Nothing
        Me.tp6.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.tp6.Name = "tp6"
        Me.tp6.ShowCheckBox = True
        Me.tp6.ShowUpDown = True
        Me.tp6.Value = New Date(2007, 12, 4, 16, 33, 0, 0)
        '
        'tp5
        '
        Me.tp5.AccessibleDescription = Nothing
        Me.tp5.AccessibleName = Nothing
        resources.ApplyResources(Me.tp5, "tp5")
        Me.tp5.BackgroundImage = Nothing
        Me.tp5.CalendarFont = Nothing
        Me.tp5.Checked = False
        Me.tp5.CustomFormat = Nothing
        Me.tp5.Font = Nothing
        Me.tp5.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.tp5.Name = "tp5"
        Me.tp5.ShowCheckBox = True
        Me.tp5.ShowUpDown = True
        Me.tp5.Value = New Date(2007, 12, 4, 16, 33, 0, 0)
        '
        'tp4
        '
        Me.tp4.AccessibleDescription = Nothing
        Me.tp4.AccessibleName = Nothing
        resources.ApplyResources(Me.tp4, "tp4")
        Me.tp4.BackgroundImage = Nothing
        Me.tp4.CalendarFont = Nothing
        Me.tp4.Checked = False
        Me.tp4.CustomFormat = Nothing
        Me.tp4.Font = Nothing
        Me.tp4.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.tp4.Name = "tp4"
        Me.tp4.ShowCheckBox = True
        Me.tp4.ShowUpDown = True
        Me.tp4.Value = New Date(2007, 12, 4, 16, 33, 0, 0)
        '
        'tp3
        '
        Me.tp3.AccessibleDescription = Nothing
        Me.tp3.AccessibleName = Nothing
        resources.ApplyResources(Me.tp3, "tp3")
        Me.tp3.BackgroundImage = Nothing
        Me.tp3.CalendarFont = Nothing
        Me.tp3.Checked = False
        Me.tp3.CustomFormat = Nothing
        Me.tp3.Font = Nothing
        Me.tp3.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.tp3.Name = "tp3"
        Me.tp3.ShowCheckBox = True
        Me.tp3.ShowUpDown = True
        Me.tp3.Value = New Date(2007, 12, 4, 16, 33, 0, 0)
        '
        'tp2
        '
        Me.tp2.AccessibleDescription = Nothing
        Me.tp2.AccessibleName = Nothing
        resources.ApplyResources(Me.tp2, "tp2")
        Me.tp2.BackgroundImage = Nothing
        Me.tp2.CalendarFont = Nothing
        Me.tp2.Checked = False
        Me.tp2.CustomFormat = Nothing
        Me.tp2.Font = Nothing
        Me.tp2.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.tp2.Name = "tp2"
        Me.tp2.ShowCheckBox = True
        Me.tp2.ShowUpDown = True
        Me.tp2.Value = New Date(2007, 12, 4, 16, 33, 0, 0)
        '
        'tp1
        '
        Me.tp1.AccessibleDescription = Nothing
        Me.tp1.AccessibleName = Nothing
        resources.ApplyResources(Me.tp1, "tp1")
        Me.tp1.BackgroundImage = Nothing
        Me.tp1.CalendarFont = Nothing
        Me.tp1.Checked = False
        Me.tp1.CustomFormat = Nothing
        Me.tp1.Font = Nothing
        Me.tp1.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.tp1.Name = "tp1"
        Me.tp1.ShowCheckBox = True
        Me.tp1.ShowUpDown = True
        Me.tp1.Value = New Date(2007, 12, 4, 16, 33, 0, 0)
        '
        'ck1
        '
        Me.ck1.AccessibleDescription = Nothing
        Me.ck1.AccessibleName = Nothing
        resources.ApplyResources(Me.ck1, "ck1")
        Me.ck1.BackgroundImage = Nothing
        Me.ck1.Font = Nothing
        Me.ck1.Name = "ck1"
        Me.ck1.UseVisualStyleBackColor = True
        '
        'ck7
        '
        Me.ck7.AccessibleDescription = Nothing
        Me.ck7.AccessibleName = Nothing
        resources.ApplyResources(Me.ck7, "ck7")
        Me.ck7.BackgroundImage = Nothing
        Me.ck7.Font = Nothing
        Me.ck7.Name = "ck7"
        Me.ck7.UseVisualStyleBackColor = True
        '
        'ck6
        '
        Me.ck6.AccessibleDescription = Nothing
        Me.ck6.AccessibleName = Nothing
        resources.ApplyResources(Me.ck6, "ck6")
        Me.ck6.BackgroundImage = Nothing
        Me.ck6.Font = Nothing
        Me.ck6.Name = "ck6"
        Me.ck6.UseVisualStyleBackColor = True
        '
        'ck5
        '
        Me.ck5.AccessibleDescription = Nothing
        Me.ck5.AccessibleName = Nothing
        resources.ApplyResources(Me.ck5, "ck5")
        Me.ck5.BackgroundImage = Nothing
        Me.ck5.Font = Nothing
        Me.ck5.Name = "ck5"
        Me.ck5.UseVisualStyleBackColor = True
        '
        'ck4
        '
        Me.ck4.AccessibleDescription = Nothing
        Me.ck4.AccessibleName = Nothing
        resources.ApplyResources(Me.ck4, "ck4")
        Me.ck4.BackgroundImage = Nothing
        Me.ck4.Font = Nothing
        Me.ck4.Name = "ck4"
        Me.ck4.UseVisualStyleBackColor = True
        '
        'ck3
        '
        Me.ck3.AccessibleDescription = Nothing
        Me.ck3.AccessibleName = Nothing
        resources.ApplyResources(Me.ck3, "ck3")
        Me.ck3.BackgroundImage = Nothing
        Me.ck3.Font = Nothing
        Me.ck3.Name = "ck3"
        Me.ck3.UseVisualStyleBackColor = True
        '
        'ck2
        '
        Me.ck2.AccessibleDescription = Nothing
        Me.ck2.AccessibleName = Nothing
        resources.ApplyResources(Me.ck2, "ck2")
        Me.ck2.BackgroundImage = Nothing
        Me.ck2.Font = Nothing
        Me.ck2.Name = "ck2"
        Me.ck2.UseVisualStyleBackColor = True
        '
        'mp1
        '
        Me.mp1.AccessibleDescription = Nothing
        Me.mp1.AccessibleName = Nothing
        resources.ApplyResources(Me.mp1, "mp1")
        Me.mp1.Font = Nothing
        Me.mp1.MaximumSize = New System.Drawing.Size(70, 23)
        Me.mp1.Name = "mp1"
        '
        'mnuPeriodic
        '
        Me.mnuPeriodic.AccessibleDescription = Nothing
        Me.mnuPeriodic.AccessibleName = Nothing
        resources.ApplyResources(Me.mnuPeriodic, "mnuPeriodic")
        Me.mnuPeriodic.BackColor = System.Drawing.Color.Thistle
        Me.mnuPeriodic.BackgroundImage = Nothing
        Me.mnuPeriodic.Font = Nothing
        Me.mnuPeriodic.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSound1})
        Me.mnuPeriodic.Name = "mnuPeriodic"
        '
        'mnuSound1
        '
        Me.mnuSound1.AccessibleDescription = Nothing
        Me.mnuSound1.AccessibleName = Nothing
        resources.ApplyResources(Me.mnuSound1, "mnuSound1")
        Me.mnuSound1.BackgroundImage = Nothing
        Me.mnuSound1.Name = "mnuSound1"
        Me.mnuSound1.ShortcutKeyDisplayString = Nothing
        '
        'tbExtApp
        '
        Me.tbExtApp.AccessibleDescription = Nothing
        Me.tbExtApp.AccessibleName = Nothing
        resources.ApplyResources(Me.tbExtApp, "tbExtApp")
        Me.tbExtApp.BackgroundImage = Nothing
        Me.tbExtApp.Controls.Add(Me.ListApp)
        Me.tbExtApp.Controls.Add(Me.ListAppReg)
        Me.tbExtApp.Controls.Add(Me.btnAddAppOneTime)
        Me.tbExtApp.Controls.Add(Me.GroupBox3)
        Me.tbExtApp.Controls.Add(Me.MenuStrip2)
        Me.tbExtApp.Font = Nothing
        Me.tbExtApp.Name = "tbExtApp"
        Me.tbExtApp.UseVisualStyleBackColor = True
        '
        'ListApp
        '
        Me.ListApp.AccessibleDescription = Nothing
        Me.ListApp.AccessibleName = Nothing
        resources.ApplyResources(Me.ListApp, "ListApp")
        Me.ListApp.BackgroundImage = Nothing
        Me.ListApp.CheckBoxes = True
        Me.ListApp.ContextMenuStrip = Me.cnmnuApp
        Me.ListApp.Font = Nothing
        Me.ListApp.HideSelection = False
        Me.ListApp.Name = "ListApp"
        Me.ListApp.UseCompatibleStateImageBehavior = False
        '
        'cnmnuApp
        '
        Me.cnmnuApp.AccessibleDescription = Nothing
        Me.cnmnuApp.AccessibleName = Nothing
        resources.ApplyResources(Me.cnmnuApp, "cnmnuApp")
        Me.cnmnuApp.BackgroundImage = Nothing
        Me.cnmnuApp.Font = Nothing
        Me.cnmnuApp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cnmnuDelApp, Me.cnmnuAppStartNow, Me.cnmnuAddApp})
        Me.cnmnuApp.Name = "cnmnuApp"
        '
        'cnmnuDelApp
        '
        Me.cnmnuDelApp.AccessibleDescription = Nothing
        Me.cnmnuDelApp.AccessibleName = Nothing
        resources.ApplyResources(Me.cnmnuDelApp, "cnmnuDelApp")
        Me.cnmnuDelApp.BackgroundImage = Nothing
        Me.cnmnuDelApp.Name = "cnmnuDelApp"
        Me.cnmnuDelApp.ShortcutKeyDisplayString = Nothing
        '
        'cnmnuAppStartNow
        '
        Me.cnmnuAppStartNow.AccessibleDescription = Nothing
        Me.cnmnuAppStartNow.AccessibleName = Nothing
        resources.ApplyResources(Me.cnmnuAppStartNow, "cnmnuAppStartNow")
        Me.cnmnuAppStartNow.BackgroundImage = Nothing
        Me.cnmnuAppStartNow.Name = "cnmnuAppStartNow"
        Me.cnmnuAppStartNow.ShortcutKeyDisplayString = Nothing
        '
        'cnmnuAddApp
        '
        Me.cnmnuAddApp.AccessibleDescription = Nothing
        Me.cnmnuAddApp.AccessibleName = Nothing
        resources.ApplyResources(Me.cnmnuAddApp, "cnmnuAddApp")
        Me.cnmnuAddApp.BackgroundImage = Nothing
        Me.cnmnuAddApp.Name = "cnmnuAddApp"
        Me.cnmnuAddApp.ShortcutKeyDisplayString = Nothing
        '
        'ListAppReg
        '
        Me.ListAppReg.AccessibleDescription = Nothing
        Me.ListAppReg.AccessibleName = Nothing
        resources.ApplyResources(Me.ListAppReg, "ListAppReg")
        Me.ListAppReg.BackgroundImage = Nothing
        Me.ListAppReg.CheckBoxes = True
        Me.ListAppReg.ContextMenuStrip = Me.cnmnuAppReg
        Me.ListAppReg.Font = Nothing
        Me.ListAppReg.HideSelection = False
        Me.ListAppReg.Name = "ListAppReg"
        Me.ListAppReg.UseCompatibleStateImageBehavior = False
        '
        'cnmnuAppReg
        '
        Me.cnmnuAppReg.AccessibleDescription = Nothing
        Me.cnmnuAppReg.AccessibleName = Nothing
        resources.ApplyResources(Me.cnmnuAppReg, "cnmnuAppReg")
        Me.cnmnuAppReg.BackgroundImage = Nothing
        Me.cnmnuAppReg.Font = Nothing
        Me.cnmnuAppReg.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cnmnuDelAppReg, Me.cnmnuAppRegStartNow})
        Me.cnmnuAppReg.Name = "cnmnuApp"
        '
        'cnmnuDelAppReg
        '
        Me.cnmnuDelAppReg.AccessibleDescription = Nothing
        Me.cnmnuDelAppReg.AccessibleName = Nothing
        resources.ApplyResources(Me.cnmnuDelAppReg, "cnmnuDelAppReg")
        Me.cnmnuDelAppReg.BackgroundImage = Nothing
        Me.cnmnuDelAppReg.Name = "cnmnuDelAppReg"
        Me.cnmnuDelAppReg.ShortcutKeyDisplayString = Nothing
        '
        'cnmnuAppRegStartNow
        '
        Me.cnmnuAppRegStartNow.AccessibleDescription = Nothing
        Me.cnmnuAppRegStartNow.AccessibleName = Nothing
        resources.ApplyResources(Me.cnmnuAppRegStartNow, "cnmnuAppRegStartNow")
        Me.cnmnuAppRegStartNow.BackgroundImage = Nothing
        Me.cnmnuAppRegStartNow.Name = "cnmnuAppRegStartNow"
        Me.cnmnuAppRegStartNow.ShortcutKeyDisplayString = Nothing
        '
        'btnAddAppOneTime
        '
        Me.btnAddAppOneTime.AccessibleDescription = Nothing
        Me.btnAddAppOneTime.AccessibleName = Nothing
        resources.ApplyResources(Me.btnAddAppOneTime, "btnAddAppOneTime")
        Me.btnAddAppOneTime.BackgroundImage = Nothing
        Me.btnAddAppOneTime.Font = Nothing
        Me.btnAddAppOneTime.Name = "btnAddAppOneTime"
        Me.btnAddAppOneTime.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.AccessibleDescription = Nothing
        Me.GroupBox3.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GroupBox3.BackgroundImage = Nothing
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.btnDelApp)
        Me.GroupBox3.Controls.Add(Me.ckAppAct)
        Me.GroupBox3.Controls.Add(Me.btnEditApp)
        Me.GroupBox3.Controls.Add(Me.btnAddAppReg)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.cmbSndApp)
        Me.GroupBox3.Controls.Add(Me.dt6)
        Me.GroupBox3.Controls.Add(Me.dt5)
        Me.GroupBox3.Controls.Add(Me.dt4)
        Me.GroupBox3.Controls.Add(Me.dt3)
        Me.GroupBox3.Controls.Add(Me.dt2)
        Me.GroupBox3.Controls.Add(Me.dt1)
        Me.GroupBox3.Controls.Add(Me.ckPon)
        Me.GroupBox3.Controls.Add(Me.ckVoskr)
        Me.GroupBox3.Controls.Add(Me.ckSub)
        Me.GroupBox3.Controls.Add(Me.ckPyat)
        Me.GroupBox3.Controls.Add(Me.ckChetv)
        Me.GroupBox3.Controls.Add(Me.ckSr)
        Me.GroupBox3.Controls.Add(Me.ckVt)
        Me.GroupBox3.Controls.Add(Me.mpApp)
        Me.GroupBox3.Font = Nothing
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.AccessibleDescription = Nothing
        Me.GroupBox4.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.GroupBox4.BackgroundImage = Nothing
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.txtAppPath)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.txtApp)
        Me.GroupBox4.Controls.Add(Me.btnSelectApp)
        Me.GroupBox4.Font = Nothing
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Font = Nothing
        Me.Label5.Name = "Label5"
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
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Font = Nothing
        Me.Label4.Name = "Label4"
        '
        'txtApp
        '
        Me.txtApp.AccessibleDescription = Nothing
        Me.txtApp.AccessibleName = Nothing
        resources.ApplyResources(Me.txtApp, "txtApp")
        Me.txtApp.BackgroundImage = Nothing
        Me.txtApp.Font = Nothing
        Me.txtApp.Name = "txtApp"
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
        'btnDelApp
        '
        Me.btnDelApp.AccessibleDescription = Nothing
        Me.btnDelApp.AccessibleName = Nothing
        resources.ApplyResources(Me.btnDelApp, "btnDelApp")
        Me.btnDelApp.BackgroundImage = Nothing
        Me.btnDelApp.Font = Nothing
        Me.btnDelApp.Name = "btnDelApp"
        Me.btnDelApp.UseVisualStyleBackColor = True
        '
        'ckAppAct
        '
        Me.ckAppAct.AccessibleDescription = Nothing
        Me.ckAppAct.AccessibleName = Nothing
        resources.ApplyResources(Me.ckAppAct, "ckAppAct")
        Me.ckAppAct.BackgroundImage = Nothing
        Me.ckAppAct.Checked = True
        Me.ckAppAct.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckAppAct.Font = Nothing
        Me.ckAppAct.Name = "ckAppAct"
        Me.ckAppAct.UseVisualStyleBackColor = True
        '
        'btnEditApp
        '
        Me.btnEditApp.AccessibleDescription = Nothing
        Me.btnEditApp.AccessibleName = Nothing
        resources.ApplyResources(Me.btnEditApp, "btnEditApp")
        Me.btnEditApp.BackgroundImage = Nothing
        Me.btnEditApp.Font = Nothing
        Me.btnEditApp.Name = "btnEditApp"
        Me.btnEditApp.UseVisualStyleBackColor = True
        '
        'btnAddAppReg
        '
        Me.btnAddAppReg.AccessibleDescription = Nothing
        Me.btnAddAppReg.AccessibleName = Nothing
        resources.ApplyResources(Me.btnAddAppReg, "btnAddAppReg")
        Me.btnAddAppReg.BackgroundImage = Nothing
        Me.btnAddAppReg.Font = Nothing
        Me.btnAddAppReg.Name = "btnAddAppReg"
        Me.btnAddAppReg.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Font = Nothing
        Me.Label3.Name = "Label3"
        '
        'cmbSndApp
        '
        Me.cmbSndApp.AccessibleDescription = Nothing
        Me.cmbSndApp.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbSndApp, "cmbSndApp")
        Me.cmbSndApp.BackgroundImage = Nothing
        Me.cmbSndApp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSndApp.Font = Nothing
        Me.cmbSndApp.FormattingEnabled = True
        Me.cmbSndApp.Name = "cmbSndApp"
        '
        'dt6
        '
        Me.dt6.AccessibleDescription = Nothing
        Me.dt6.AccessibleName = Nothing
        resources.ApplyResources(Me.dt6, "dt6")
        Me.dt6.BackgroundImage = Nothing
        Me.dt6.CalendarFont = Nothing
        Me.dt6.Checked = False
        Me.dt6.CustomFormat = Nothing
        Me.dt6.Font = Nothing
        Me.dt6.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dt6.Name = "dt6"
        Me.dt6.ShowCheckBox = True
        Me.dt6.ShowUpDown = True
        Me.dt6.Value = New Date(2007, 12, 4, 16, 33, 0, 0)
        '
        'dt5
        '
        Me.dt5.AccessibleDescription = Nothing
        Me.dt5.AccessibleName = Nothing
        resources.ApplyResources(Me.dt5, "dt5")
        Me.dt5.BackgroundImage = Nothing
        Me.dt5.CalendarFont = Nothing
        Me.dt5.Checked = False
        Me.dt5.CustomFormat = Nothing
        Me.dt5.Font = Nothing
        Me.dt5.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dt5.Name = "dt5"
        Me.dt5.ShowCheckBox = True
        Me.dt5.ShowUpDown = True
        Me.dt5.Value = New Date(2007, 12, 4, 16, 33, 0, 0)
        '
        'dt4
        '
        Me.dt4.AccessibleDescription = Nothing
        Me.dt4.AccessibleName = Nothing
        resources.ApplyResources(Me.dt4, "dt4")
        Me.dt4.BackgroundImage = Nothing
        Me.dt4.CalendarFont = Nothing
        Me.dt4.Checked = False
        Me.dt4.CustomFormat = Nothing
        Me.dt4.Font = Nothing
        Me.dt4.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dt4.Name = "dt4"
        Me.dt4.ShowCheckBox = True
        Me.dt4.ShowUpDown = True
        Me.dt4.Value = New Date(2007, 12, 4, 16, 33, 0, 0)
        '
        'dt3
        '
        Me.dt3.AccessibleDescription = Nothing
        Me.dt3.AccessibleName = Nothing
        resources.ApplyResources(Me.dt3, "dt3")
        Me.dt3.BackgroundImage = Nothing
        Me.dt3.CalendarFont = Nothing
        Me.dt3.Checked = False
        Me.dt3.CustomFormat = Nothing
        Me.dt3.Font = Nothing
        Me.dt3.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dt3.Name = "dt3"
        Me.dt3.ShowCheckBox = True
        Me.dt3.ShowUpDown = True
        Me.dt3.Value = New Date(2007, 12, 4, 16, 33, 0, 0)
        '
        'dt2
        '
        Me.dt2.AccessibleDescription = Nothing
        Me.dt2.AccessibleName = Nothing
        resources.ApplyResources(Me.dt2, "dt2")
        Me.dt2.BackgroundImage = Nothing
        Me.dt2.CalendarFont = Nothing
        Me.dt2.Checked = False
        Me.dt2.CustomFormat = Nothing
        Me.dt2.Font = Nothing
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dt2.Name = "dt2"
        Me.dt2.ShowCheckBox = True
        Me.dt2.ShowUpDown = True
        Me.dt2.Value = New Date(2007, 12, 4, 16, 33, 0, 0)
        '
        'dt1
        '
        Me.dt1.AccessibleDescription = Nothing
        Me.dt1.AccessibleName = Nothing
        resources.ApplyResources(Me.dt1, "dt1")
        Me.dt1.BackgroundImage = Nothing
        Me.dt1.CalendarFont = Nothing
        Me.dt1.Checked = False
        Me.dt1.CustomFormat = Nothing
        Me.dt1.Font = Nothing
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dt1.Name = "dt1"
        Me.dt1.ShowCheckBox = True
        Me.dt1.ShowUpDown = True
        Me.dt1.Value = New Date(2007, 12, 4, 16, 33, 0, 0)
        '
        'ckPon
        '
        Me.ckPon.AccessibleDescription = Nothing
        Me.ckPon.AccessibleName = Nothing
        resources.ApplyResources(Me.ckPon, "ckPon")
        Me.ckPon.BackgroundImage = Nothing
        Me.ckPon.Font = Nothing
        Me.ckPon.Name = "ckPon"
        Me.ckPon.UseVisualStyleBackColor = True
        '
        'ckVoskr
        '
        Me.ckVoskr.AccessibleDescription = Nothing
        Me.ckVoskr.AccessibleName = Nothing
        resources.ApplyResources(Me.ckVoskr, "ckVoskr")
        Me.ckVoskr.BackgroundImage = Nothing
        Me.ckVoskr.Font = Nothing
        Me.ckVoskr.Name = "ckVoskr"
        Me.ckVoskr.UseVisualStyleBackColor = True
        '
        'ckSub
        '
        Me.ckSub.AccessibleDescription = Nothing
        Me.ckSub.AccessibleName = Nothing
        resources.ApplyResources(Me.ckSub, "ckSub")
        Me.ckSub.BackgroundImage = Nothing
        Me.ckSub.Font = Nothing
        Me.ckSub.Name = "ckSub"
        Me.ckSub.UseVisualStyleBackColor = True
        '
        'ckPyat
        '
        Me.ckPyat.AccessibleDescription = Nothing
        Me.ckPyat.AccessibleName = Nothing
        resources.ApplyResources(Me.ckPyat, "ckPyat")
        Me.ckPyat.BackgroundImage = Nothing
        Me.ckPyat.Font = Nothing
        Me.ckPyat.Name = "ckPyat"
        Me.ckPyat.UseVisualStyleBackColor = True
        '
        'ckChetv
        '
        Me.ckChetv.AccessibleDescription = Nothing
        Me.ckChetv.AccessibleName = Nothing
        resources.ApplyResources(Me.ckChetv, "ckChetv")
        Me.ckChetv.BackgroundImage = Nothing
        Me.ckChetv.Font = Nothing
        Me.ckChetv.Name = "ckChetv"
        Me.ckChetv.UseVisualStyleBackColor = True
        '
        'ckSr
        '
        Me.ckSr.AccessibleDescription = Nothing
        Me.ckSr.AccessibleName = Nothing
        resources.ApplyResources(Me.ckSr, "ckSr")
        Me.ckSr.BackgroundImage = Nothing
        Me.ckSr.Font = Nothing
        Me.ckSr.Name = "ckSr"
        Me.ckSr.UseVisualStyleBackColor = True
        '
        'ckVt
        '
        Me.ckVt.AccessibleDescription = Nothing
        Me.ckVt.AccessibleName = Nothing
        resources.ApplyResources(Me.ckVt, "ckVt")
        Me.ckVt.BackgroundImage = Nothing
        Me.ckVt.Font = Nothing
        Me.ckVt.Name = "ckVt"
        Me.ckVt.UseVisualStyleBackColor = True
        '
        'mpApp
        '
        Me.mpApp.AccessibleDescription = Nothing
        Me.mpApp.AccessibleName = Nothing
        resources.ApplyResources(Me.mpApp, "mpApp")
        Me.mpApp.Font = Nothing
        Me.mpApp.MaximumSize = New System.Drawing.Size(70, 23)
        Me.mpApp.Name = "mpApp"
        Me.mpApp.OcxState = CType(resources.GetObject("mpApp.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AccessibleDescription = Nothing
        Me.MenuStrip2.AccessibleName = Nothing
        resources.ApplyResources(Me.MenuStrip2, "MenuStrip2")
        Me.MenuStrip2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.MenuStrip2.BackgroundImage = Nothing
        Me.MenuStrip2.Font = Nothing
        Me.MenuStrip2.Name = "MenuStrip2"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AccessibleDescription = Nothing
        Me.StatusStrip1.AccessibleName = Nothing
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.BackgroundImage = Nothing
        Me.StatusStrip1.Font = Nothing
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsl1, Me.tslB1, Me.tslB2, Me.tslApp})
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'tsl1
        '
        Me.tsl1.AccessibleDescription = Nothing
        Me.tsl1.AccessibleName = Nothing
        resources.ApplyResources(Me.tsl1, "tsl1")
        Me.tsl1.BackgroundImage = Nothing
        Me.tsl1.Name = "tsl1"
        '
        'tslB1
        '
        Me.tslB1.AccessibleDescription = Nothing
        Me.tslB1.AccessibleName = Nothing
        resources.ApplyResources(Me.tslB1, "tslB1")
        Me.tslB1.BackgroundImage = Nothing
        Me.tslB1.Name = "tslB1"
        '
        'tslB2
        '
        Me.tslB2.AccessibleDescription = Nothing
        Me.tslB2.AccessibleName = Nothing
        resources.ApplyResources(Me.tslB2, "tslB2")
        Me.tslB2.BackgroundImage = Nothing
        Me.tslB2.Name = "tslB2"
        '
        'tslApp
        '
        Me.tslApp.AccessibleDescription = Nothing
        Me.tslApp.AccessibleName = Nothing
        resources.ApplyResources(Me.tslApp, "tslApp")
        Me.tslApp.BackgroundImage = Nothing
        Me.tslApp.Name = "tslApp"
        '
        'ni1
        '
        resources.ApplyResources(Me.ni1, "ni1")
        Me.ni1.ContextMenuStrip = Me.cnmnuTray
        '
        'cnmnuTray
        '
        Me.cnmnuTray.AccessibleDescription = Nothing
        Me.cnmnuTray.AccessibleName = Nothing
        resources.ApplyResources(Me.cnmnuTray, "cnmnuTray")
        Me.cnmnuTray.BackgroundImage = Nothing
        Me.cnmnuTray.Font = Nothing
        Me.cnmnuTray.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddOrder, Me.cnmnuShow, Me.cnmnuHide, Me.mnuAvtor, Me.cnmnuExit})
        Me.cnmnuTray.Name = "ContextMenuStrip1"
        '
        'mnuAddOrder
        '
        Me.mnuAddOrder.AccessibleDescription = Nothing
        Me.mnuAddOrder.AccessibleName = Nothing
        resources.ApplyResources(Me.mnuAddOrder, "mnuAddOrder")
        Me.mnuAddOrder.BackgroundImage = Nothing
        Me.mnuAddOrder.Name = "mnuAddOrder"
        Me.mnuAddOrder.ShortcutKeyDisplayString = Nothing
        '
        'cnmnuShow
        '
        Me.cnmnuShow.AccessibleDescription = Nothing
        Me.cnmnuShow.AccessibleName = Nothing
        resources.ApplyResources(Me.cnmnuShow, "cnmnuShow")
        Me.cnmnuShow.BackgroundImage = Nothing
        Me.cnmnuShow.Name = "cnmnuShow"
        Me.cnmnuShow.ShortcutKeyDisplayString = Nothing
        '
        'cnmnuHide
        '
        Me.cnmnuHide.AccessibleDescription = Nothing
        Me.cnmnuHide.AccessibleName = Nothing
        resources.ApplyResources(Me.cnmnuHide, "cnmnuHide")
        Me.cnmnuHide.BackgroundImage = Nothing
        Me.cnmnuHide.Name = "cnmnuHide"
        Me.cnmnuHide.ShortcutKeyDisplayString = Nothing
        '
        'mnuAvtor
        '
        Me.mnuAvtor.AccessibleDescription = Nothing
        Me.mnuAvtor.AccessibleName = Nothing
        resources.ApplyResources(Me.mnuAvtor, "mnuAvtor")
        Me.mnuAvtor.BackgroundImage = Nothing
        Me.mnuAvtor.Name = "mnuAvtor"
        Me.mnuAvtor.ShortcutKeyDisplayString = Nothing
        '
        'cnmnuExit
        '
        Me.cnmnuExit.AccessibleDescription = Nothing
        Me.cnmnuExit.AccessibleName = Nothing
        resources.ApplyResources(Me.cnmnuExit, "cnmnuExit")
        Me.cnmnuExit.BackgroundImage = Nothing
        Me.cnmnuExit.Name = "cnmnuExit"
        Me.cnmnuExit.ShortcutKeyDisplayString = Nothing
        '
        'SaveFileDialog1
        '
        resources.ApplyResources(Me.SaveFileDialog1, "SaveFileDialog1")
        '
        'ofd1
        '
        resources.ApplyResources(Me.ofd1, "ofd1")
        '
        'ofdApp
        '
        resources.ApplyResources(Me.ofdApp, "ofdApp")
        '
        'frmTab
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = Nothing
        Me.MainMenuStrip = Me.mnuBirthday
        Me.Name = "frmTab"
        Me.TabControl1.ResumeLayout(False)
        Me.tbOrders.ResumeLayout(False)
        Me.tbOrders.PerformLayout()
        Me.cnmnuList.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tbBirthday.ResumeLayout(False)
        Me.tbBirthday.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.cnmnuBirth.ResumeLayout(False)
        Me.mnuBirthday.ResumeLayout(False)
        Me.mnuBirthday.PerformLayout()
        Me.tbPeriodicRemind.ResumeLayout(False)
        Me.tbPeriodicRemind.PerformLayout()
        Me.cnmnubud.ResumeLayout(False)
        Me.grpAdd.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.mp1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuPeriodic.ResumeLayout(False)
        Me.mnuPeriodic.PerformLayout()
        Me.tbExtApp.ResumeLayout(False)
        Me.tbExtApp.PerformLayout()
        Me.cnmnuApp.ResumeLayout(False)
        Me.cnmnuAppReg.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.mpApp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.cnmnuTray.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tbOrders As System.Windows.Forms.TabPage
    Friend WithEvents txtOrder As System.Windows.Forms.TextBox
    Friend WithEvents List1 As System.Windows.Forms.ListView
    Friend WithEvents cnmnuList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cnmnuDone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cnAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cnEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cnDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ckSounds As System.Windows.Forms.CheckBox
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents rbNotDone As System.Windows.Forms.RadioButton
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents dtDateTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents rbPeriod As System.Windows.Forms.RadioButton
    Friend WithEvents rbDate As System.Windows.Forms.RadioButton
    Friend WithEvents dtdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents rbAll As System.Windows.Forms.RadioButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuSounds As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRestore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLng As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegister As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbBirthday As System.Windows.Forms.TabPage
    Friend WithEvents btnDelBirth As System.Windows.Forms.Button
    Friend WithEvents btnEditBirth As System.Windows.Forms.Button
    Friend WithEvents btnAddBirth As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbToday As System.Windows.Forms.RadioButton
    Friend WithEvents rbNear As System.Windows.Forms.RadioButton
    Friend WithEvents rbAllBirth As System.Windows.Forms.RadioButton
    Friend WithEvents ListBirth As System.Windows.Forms.ListView
    Friend WithEvents cnmnuBirth As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cnmnuAddBirth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cnmnuEditBirth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cnmnuDelBirth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cnmnuRemindBirth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBirthday As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuBirth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddBirth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditBirth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelBirth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRemindBirth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHideBirth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbPeriodicRemind As System.Windows.Forms.TabPage
    Friend WithEvents txtBud1 As System.Windows.Forms.TextBox
    Friend WithEvents cnmnubud As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cnmnuDelBud As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grpAdd As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDelBud As System.Windows.Forms.Button
    Friend WithEvents btnEditBud As System.Windows.Forms.Button
    Friend WithEvents btnAddBud As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbBud As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBud As System.Windows.Forms.TextBox
    Friend WithEvents tp6 As System.Windows.Forms.DateTimePicker
    Friend WithEvents tp5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents tp4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents tp3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents tp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents tp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ck1 As System.Windows.Forms.CheckBox
    Friend WithEvents ck7 As System.Windows.Forms.CheckBox
    Friend WithEvents ck6 As System.Windows.Forms.CheckBox
    Friend WithEvents ck5 As System.Windows.Forms.CheckBox
    Friend WithEvents ck3 As System.Windows.Forms.CheckBox
    Friend WithEvents ck2 As System.Windows.Forms.CheckBox
    Friend WithEvents mp1 As AxMediaPlayer.AxMediaPlayer
    Friend WithEvents mnuPeriodic As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuSound1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbExtApp As System.Windows.Forms.TabPage
    Friend WithEvents cnmnuApp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cnmnuAddApp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cnmnuAppReg As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnAddAppOneTime As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnSelectApp As System.Windows.Forms.Button
    Friend WithEvents btnAddAppReg As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tsl1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslB1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslB2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslApp As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ni1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents cnmnuTray As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAddOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cnmnuShow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cnmnuHide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAvtor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cnmnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimerBirth As System.Windows.Forms.Timer
    Friend WithEvents TimerBud As System.Windows.Forms.Timer
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ofd1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ofdApp As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TimerApp As System.Windows.Forms.Timer
    Friend WithEvents TimerAppReg As System.Windows.Forms.Timer
End Class
