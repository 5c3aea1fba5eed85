Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        DataGridViewCellStyle14 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle15 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle16 = New System.Windows.Forms.DataGridViewCellStyle
        Me.dvGetStatus1 = New System.Windows.Forms.DataGridView
        Me.dvGetStatus1Cvar = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dvGetStatus1Value = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dvGetStatus2 = New System.Windows.Forms.DataGridView
        Me.dvGetStatus2Index = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dvGetStatus2Name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dvGetStatus2Frags = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dvGetStatus2Ping = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dvGetStatusNameRaw = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dvStatus = New System.Windows.Forms.DataGridView
        Me.dvStatusSlotSort = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dvStatusSlot = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dvStatusFrags = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dvStatusPing = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dvStatusName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dvStatusAddress = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dvStatusPort = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dvStatusMessage = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dvStatusQPort = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dvStatusRate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dvStatusNameRaw = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmsStatus = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsStatusDumpuser = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.cmsStatusForceTeam = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsStatusForceToPlay = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsStatusForceToBlue = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsStatusForceToRed = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsStatusForceToSpec = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsStatusWarnings = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsStatusWarningLevel1 = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsStatusWarningLevel2 = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsStatusWarningLevel3 = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsStatusWarningLevel4 = New System.Windows.Forms.ToolStripMenuItem
        Me.SayToPlayerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.cmsStatusKickPlayer = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsStatusBanIP = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsStatusBanIPAndKick = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsUnBanIPAddress = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdLoadServerList = New System.Windows.Forms.Button
        Me.AutoTimer = New System.Windows.Forms.Timer(Me.components)
        Me.txtConfigName = New System.Windows.Forms.Label
        Me.txtMapName = New System.Windows.Forms.Label
        Me.txtFragLimit = New System.Windows.Forms.Label
        Me.txtHostName = New System.Windows.Forms.Label
        Me.txtGameName = New System.Windows.Forms.Label
        Me.txtVersion = New System.Windows.Forms.Label
        Me.txtGameType = New System.Windows.Forms.Label
        Me.txtPlayerCount = New System.Windows.Forms.Label
        Me.txtPing = New System.Windows.Forms.Label
        Me.txtProtocol = New System.Windows.Forms.Label
        Me.pbLagMeter = New System.Windows.Forms.ProgressBar
        Me.txtTimeLimit = New System.Windows.Forms.Label
        Me.txtCaptureLimit = New System.Windows.Forms.Label
        Me.gbDisplayInfo = New System.Windows.Forms.GroupBox
        Me.pbReady = New System.Windows.Forms.PictureBox
        Me.pbBusy = New System.Windows.Forms.PictureBox
        Me.txtTimerInterval = New System.Windows.Forms.Label
        Me.chkPauseUpdate = New System.Windows.Forms.CheckBox
        Me.dvServerList = New System.Windows.Forms.DataGridView
        Me.dvServerListIPAddress = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dvServerListNickName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dvServerListPassword = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dvServerListDefault = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmdSetServer = New System.Windows.Forms.Button
        Me.tcMain = New System.Windows.Forms.TabControl
        Me.tpServerList = New System.Windows.Forms.TabPage
        Me.gbSortServerList = New System.Windows.Forms.GroupBox
        Me.rbServerListIPAddress = New System.Windows.Forms.RadioButton
        Me.rbServerListNickName = New System.Windows.Forms.RadioButton
        Me.cmdStopMonitoring = New System.Windows.Forms.Button
        Me.cmdSaveServerList = New System.Windows.Forms.Button
        Me.tpGetStatus = New System.Windows.Forms.TabPage
        Me.chkFilterGetStatusData = New System.Windows.Forms.CheckBox
        Me.chkPauseGetStatusGrid = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbGetStatusCvar = New System.Windows.Forms.RadioButton
        Me.rbGetStatusValue = New System.Windows.Forms.RadioButton
        Me.tpStatus = New System.Windows.Forms.TabPage
        Me.chkFilterStatusData = New System.Windows.Forms.CheckBox
        Me.chkPauseStatusGrid = New System.Windows.Forms.CheckBox
        Me.gbSortStatus = New System.Windows.Forms.GroupBox
        Me.rbStatusSlot = New System.Windows.Forms.RadioButton
        Me.rbStatusAddress = New System.Windows.Forms.RadioButton
        Me.rbStatusName = New System.Windows.Forms.RadioButton
        Me.tpRCONConsole = New System.Windows.Forms.TabPage
        Me.chkFilterRConsoleData = New System.Windows.Forms.CheckBox
        Me.txtCommand = New System.Windows.Forms.TextBox
        Me.cmdSendCommand = New System.Windows.Forms.Button
        Me.txtRCONConsole = New System.Windows.Forms.TextBox
        Me.tpLogConsole = New System.Windows.Forms.TabPage
        Me.chkFilterLConsoleData = New System.Windows.Forms.CheckBox
        Me.txtLogConsole = New System.Windows.Forms.TextBox
        Me.tpSettings = New System.Windows.Forms.TabPage
        Me.chkAutoKickPHRG = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rbLConsoleLog2 = New System.Windows.Forms.RadioButton
        Me.rbLConsoleLog1 = New System.Windows.Forms.RadioButton
        Me.rbLConsoleLog0 = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkFilterDisplayData = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkFilterAllGridData = New System.Windows.Forms.CheckBox
        Me.gbRConsoleLog = New System.Windows.Forms.GroupBox
        Me.rbRConsoleLog2 = New System.Windows.Forms.RadioButton
        Me.rbRConsoleLog1 = New System.Windows.Forms.RadioButton
        Me.rbRConsoleLog0 = New System.Windows.Forms.RadioButton
        Me.msStatus = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.msFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.msStatusCommands = New System.Windows.Forms.ToolStripMenuItem
        Me.msStatusKickMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.msStatusKickAllPlayers = New System.Windows.Forms.ToolStripMenuItem
        Me.msStatusKickAllBots = New System.Windows.Forms.ToolStripMenuItem
        Me.msStatusKickPlayer = New System.Windows.Forms.ToolStripMenuItem
        Me.msStatusSayMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.msStatusSayToAll = New System.Windows.Forms.ToolStripMenuItem
        Me.msStatusSayToPlayer = New System.Windows.Forms.ToolStripMenuItem
        Me.msStatusTeamMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.msStatusForceToPlay = New System.Windows.Forms.ToolStripMenuItem
        Me.msStatusForceToBlue = New System.Windows.Forms.ToolStripMenuItem
        Me.msStatusForceToRed = New System.Windows.Forms.ToolStripMenuItem
        Me.msStatusForceToSpec = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.msStatusMapMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMapRestart = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNextMap = New System.Windows.Forms.ToolStripMenuItem
        Me.msStatusServerMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuKillServer = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuQuitServer = New System.Windows.Forms.ToolStripMenuItem
        Me.ttMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.AllBotsTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.dvGetStatus1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvGetStatus2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsStatus.SuspendLayout()
        Me.gbDisplayInfo.SuspendLayout()
        CType(Me.pbReady, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBusy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvServerList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcMain.SuspendLayout()
        Me.tpServerList.SuspendLayout()
        Me.gbSortServerList.SuspendLayout()
        Me.tpGetStatus.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tpStatus.SuspendLayout()
        Me.gbSortStatus.SuspendLayout()
        Me.tpRCONConsole.SuspendLayout()
        Me.tpLogConsole.SuspendLayout()
        Me.tpSettings.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gbRConsoleLog.SuspendLayout()
        Me.msStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'dvGetStatus1
        '
        Me.dvGetStatus1.AllowUserToAddRows = False
        Me.dvGetStatus1.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.dvGetStatus1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dvGetStatus1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dvGetStatus1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dvGetStatus1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dvGetStatus1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dvGetStatus1Cvar, Me.dvGetStatus1Value})
        Me.dvGetStatus1.Location = New System.Drawing.Point(3, 33)
        Me.dvGetStatus1.Name = "dvGetStatus1"
        Me.dvGetStatus1.ReadOnly = True
        Me.dvGetStatus1.RowHeadersWidth = 25
        Me.dvGetStatus1.Size = New System.Drawing.Size(705, 128)
        Me.dvGetStatus1.TabIndex = 1
        '
        'dvGetStatus1Cvar
        '
        Me.dvGetStatus1Cvar.HeaderText = "Cvar"
        Me.dvGetStatus1Cvar.Name = "dvGetStatus1Cvar"
        Me.dvGetStatus1Cvar.ReadOnly = True
        Me.dvGetStatus1Cvar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dvGetStatus1Value
        '
        Me.dvGetStatus1Value.HeaderText = "Value"
        Me.dvGetStatus1Value.Name = "dvGetStatus1Value"
        Me.dvGetStatus1Value.ReadOnly = True
        Me.dvGetStatus1Value.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dvGetStatus2
        '
        Me.dvGetStatus2.AllowUserToAddRows = False
        Me.dvGetStatus2.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.dvGetStatus2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dvGetStatus2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dvGetStatus2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dvGetStatus2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dvGetStatus2Index, Me.dvGetStatus2Name, Me.dvGetStatus2Frags, Me.dvGetStatus2Ping, Me.dvGetStatusNameRaw})
        Me.dvGetStatus2.Location = New System.Drawing.Point(412, 68)
        Me.dvGetStatus2.Name = "dvGetStatus2"
        Me.dvGetStatus2.ReadOnly = True
        Me.dvGetStatus2.RowHeadersWidth = 25
        Me.dvGetStatus2.Size = New System.Drawing.Size(69, 39)
        Me.dvGetStatus2.TabIndex = 13
        Me.dvGetStatus2.Visible = False
        '
        'dvGetStatus2Index
        '
        Me.dvGetStatus2Index.HeaderText = "Index"
        Me.dvGetStatus2Index.Name = "dvGetStatus2Index"
        Me.dvGetStatus2Index.ReadOnly = True
        Me.dvGetStatus2Index.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dvGetStatus2Index.Visible = False
        '
        'dvGetStatus2Name
        '
        Me.dvGetStatus2Name.HeaderText = "Name"
        Me.dvGetStatus2Name.Name = "dvGetStatus2Name"
        Me.dvGetStatus2Name.ReadOnly = True
        Me.dvGetStatus2Name.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dvGetStatus2Name.Width = 150
        '
        'dvGetStatus2Frags
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dvGetStatus2Frags.DefaultCellStyle = DataGridViewCellStyle3
        Me.dvGetStatus2Frags.HeaderText = "Frags"
        Me.dvGetStatus2Frags.Name = "dvGetStatus2Frags"
        Me.dvGetStatus2Frags.ReadOnly = True
        Me.dvGetStatus2Frags.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dvGetStatus2Frags.Width = 60
        '
        'dvGetStatus2Ping
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dvGetStatus2Ping.DefaultCellStyle = DataGridViewCellStyle4
        Me.dvGetStatus2Ping.HeaderText = "Ping"
        Me.dvGetStatus2Ping.Name = "dvGetStatus2Ping"
        Me.dvGetStatus2Ping.ReadOnly = True
        Me.dvGetStatus2Ping.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dvGetStatus2Ping.Width = 60
        '
        'dvGetStatusNameRaw
        '
        Me.dvGetStatusNameRaw.HeaderText = "NameRaw"
        Me.dvGetStatusNameRaw.Name = "dvGetStatusNameRaw"
        Me.dvGetStatusNameRaw.ReadOnly = True
        Me.dvGetStatusNameRaw.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dvGetStatusNameRaw.Visible = False
        '
        'dvStatus
        '
        Me.dvStatus.AllowUserToAddRows = False
        Me.dvStatus.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.dvStatus.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dvStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dvStatus.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dvStatus.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dvStatusSlotSort, Me.dvStatusSlot, Me.dvStatusFrags, Me.dvStatusPing, Me.dvStatusName, Me.dvStatusAddress, Me.dvStatusPort, Me.dvStatusMessage, Me.dvStatusQPort, Me.dvStatusRate, Me.dvStatusNameRaw})
        Me.dvStatus.ContextMenuStrip = Me.cmsStatus
        Me.dvStatus.Location = New System.Drawing.Point(3, 33)
        Me.dvStatus.Name = "dvStatus"
        Me.dvStatus.ReadOnly = True
        Me.dvStatus.RowHeadersWidth = 25
        Me.dvStatus.Size = New System.Drawing.Size(705, 131)
        Me.dvStatus.TabIndex = 14
        '
        'dvStatusSlotSort
        '
        Me.dvStatusSlotSort.HeaderText = "SlotSort"
        Me.dvStatusSlotSort.Name = "dvStatusSlotSort"
        Me.dvStatusSlotSort.ReadOnly = True
        Me.dvStatusSlotSort.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dvStatusSlotSort.Visible = False
        '
        'dvStatusSlot
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.NullValue = Nothing
        Me.dvStatusSlot.DefaultCellStyle = DataGridViewCellStyle6
        Me.dvStatusSlot.HeaderText = "Slot"
        Me.dvStatusSlot.Name = "dvStatusSlot"
        Me.dvStatusSlot.ReadOnly = True
        Me.dvStatusSlot.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dvStatusSlot.Width = 50
        '
        'dvStatusFrags
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dvStatusFrags.DefaultCellStyle = DataGridViewCellStyle7
        Me.dvStatusFrags.HeaderText = "Frags"
        Me.dvStatusFrags.Name = "dvStatusFrags"
        Me.dvStatusFrags.ReadOnly = True
        Me.dvStatusFrags.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dvStatusFrags.Width = 50
        '
        'dvStatusPing
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dvStatusPing.DefaultCellStyle = DataGridViewCellStyle8
        Me.dvStatusPing.HeaderText = "Ping"
        Me.dvStatusPing.Name = "dvStatusPing"
        Me.dvStatusPing.ReadOnly = True
        Me.dvStatusPing.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dvStatusPing.Width = 50
        '
        'dvStatusName
        '
        Me.dvStatusName.HeaderText = "Name"
        Me.dvStatusName.Name = "dvStatusName"
        Me.dvStatusName.ReadOnly = True
        Me.dvStatusName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dvStatusName.Width = 150
        '
        'dvStatusAddress
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dvStatusAddress.DefaultCellStyle = DataGridViewCellStyle9
        Me.dvStatusAddress.HeaderText = "Address"
        Me.dvStatusAddress.Name = "dvStatusAddress"
        Me.dvStatusAddress.ReadOnly = True
        Me.dvStatusAddress.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'dvStatusPort
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dvStatusPort.DefaultCellStyle = DataGridViewCellStyle10
        Me.dvStatusPort.HeaderText = "Port"
        Me.dvStatusPort.Name = "dvStatusPort"
        Me.dvStatusPort.ReadOnly = True
        Me.dvStatusPort.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dvStatusPort.Width = 50
        '
        'dvStatusMessage
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dvStatusMessage.DefaultCellStyle = DataGridViewCellStyle11
        Me.dvStatusMessage.HeaderText = "Message"
        Me.dvStatusMessage.Name = "dvStatusMessage"
        Me.dvStatusMessage.ReadOnly = True
        Me.dvStatusMessage.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dvStatusMessage.Width = 75
        '
        'dvStatusQPort
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dvStatusQPort.DefaultCellStyle = DataGridViewCellStyle12
        Me.dvStatusQPort.HeaderText = "QPort"
        Me.dvStatusQPort.Name = "dvStatusQPort"
        Me.dvStatusQPort.ReadOnly = True
        Me.dvStatusQPort.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dvStatusQPort.Width = 50
        '
        'dvStatusRate
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dvStatusRate.DefaultCellStyle = DataGridViewCellStyle13
        Me.dvStatusRate.HeaderText = "Rate"
        Me.dvStatusRate.Name = "dvStatusRate"
        Me.dvStatusRate.ReadOnly = True
        Me.dvStatusRate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dvStatusRate.Width = 50
        '
        'dvStatusNameRaw
        '
        Me.dvStatusNameRaw.HeaderText = "NameRaw"
        Me.dvStatusNameRaw.Name = "dvStatusNameRaw"
        Me.dvStatusNameRaw.ReadOnly = True
        Me.dvStatusNameRaw.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dvStatusNameRaw.Visible = False
        '
        'cmsStatus
        '
        Me.cmsStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsStatusDumpuser, Me.ToolStripSeparator5, Me.cmsStatusForceTeam, Me.cmsStatusWarnings, Me.SayToPlayerToolStripMenuItem, Me.ToolStripSeparator1, Me.cmsStatusKickPlayer, Me.cmsStatusBanIP, Me.cmsStatusBanIPAndKick, Me.cmsUnBanIPAddress})
        Me.cmsStatus.Name = "cmsStatus"
        Me.cmsStatus.Size = New System.Drawing.Size(234, 192)
        '
        'cmsStatusDumpuser
        '
        Me.cmsStatusDumpuser.Name = "cmsStatusDumpuser"
        Me.cmsStatusDumpuser.Size = New System.Drawing.Size(233, 22)
        Me.cmsStatusDumpuser.Text = "Get Player Info"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(230, 6)
        '
        'cmsStatusForceTeam
        '
        Me.cmsStatusForceTeam.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsStatusForceToPlay, Me.cmsStatusForceToBlue, Me.cmsStatusForceToRed, Me.cmsStatusForceToSpec})
        Me.cmsStatusForceTeam.Name = "cmsStatusForceTeam"
        Me.cmsStatusForceTeam.Size = New System.Drawing.Size(233, 22)
        Me.cmsStatusForceTeam.Text = "Force To Team"
        '
        'cmsStatusForceToPlay
        '
        Me.cmsStatusForceToPlay.Name = "cmsStatusForceToPlay"
        Me.cmsStatusForceToPlay.Size = New System.Drawing.Size(177, 22)
        Me.cmsStatusForceToPlay.Text = "Force To Play"
        '
        'cmsStatusForceToBlue
        '
        Me.cmsStatusForceToBlue.Name = "cmsStatusForceToBlue"
        Me.cmsStatusForceToBlue.Size = New System.Drawing.Size(177, 22)
        Me.cmsStatusForceToBlue.Text = "Force to Blue Team"
        '
        'cmsStatusForceToRed
        '
        Me.cmsStatusForceToRed.Name = "cmsStatusForceToRed"
        Me.cmsStatusForceToRed.Size = New System.Drawing.Size(177, 22)
        Me.cmsStatusForceToRed.Text = "Force to Red Team"
        '
        'cmsStatusForceToSpec
        '
        Me.cmsStatusForceToSpec.Name = "cmsStatusForceToSpec"
        Me.cmsStatusForceToSpec.Size = New System.Drawing.Size(177, 22)
        Me.cmsStatusForceToSpec.Text = "Force to Spectator"
        '
        'cmsStatusWarnings
        '
        Me.cmsStatusWarnings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsStatusWarningLevel1, Me.cmsStatusWarningLevel2, Me.cmsStatusWarningLevel3, Me.cmsStatusWarningLevel4})
        Me.cmsStatusWarnings.Name = "cmsStatusWarnings"
        Me.cmsStatusWarnings.Size = New System.Drawing.Size(233, 22)
        Me.cmsStatusWarnings.Text = "Warnings"
        '
        'cmsStatusWarningLevel1
        '
        Me.cmsStatusWarningLevel1.Name = "cmsStatusWarningLevel1"
        Me.cmsStatusWarningLevel1.Size = New System.Drawing.Size(145, 22)
        Me.cmsStatusWarningLevel1.Text = "1st Offense"
        '
        'cmsStatusWarningLevel2
        '
        Me.cmsStatusWarningLevel2.Name = "cmsStatusWarningLevel2"
        Me.cmsStatusWarningLevel2.Size = New System.Drawing.Size(145, 22)
        Me.cmsStatusWarningLevel2.Text = "2nd Offense"
        '
        'cmsStatusWarningLevel3
        '
        Me.cmsStatusWarningLevel3.Name = "cmsStatusWarningLevel3"
        Me.cmsStatusWarningLevel3.Size = New System.Drawing.Size(145, 22)
        Me.cmsStatusWarningLevel3.Text = "3rd Offense"
        '
        'cmsStatusWarningLevel4
        '
        Me.cmsStatusWarningLevel4.Name = "cmsStatusWarningLevel4"
        Me.cmsStatusWarningLevel4.Size = New System.Drawing.Size(145, 22)
        Me.cmsStatusWarningLevel4.Text = "4th Offense"
        '
        'SayToPlayerToolStripMenuItem
        '
        Me.SayToPlayerToolStripMenuItem.Name = "SayToPlayerToolStripMenuItem"
        Me.SayToPlayerToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.SayToPlayerToolStripMenuItem.Text = "Say To Player"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(230, 6)
        '
        'cmsStatusKickPlayer
        '
        Me.cmsStatusKickPlayer.Name = "cmsStatusKickPlayer"
        Me.cmsStatusKickPlayer.Size = New System.Drawing.Size(233, 22)
        Me.cmsStatusKickPlayer.Text = "Kick Player"
        '
        'cmsStatusBanIP
        '
        Me.cmsStatusBanIP.Name = "cmsStatusBanIP"
        Me.cmsStatusBanIP.Size = New System.Drawing.Size(233, 22)
        Me.cmsStatusBanIP.Text = "Ban IP Address"
        '
        'cmsStatusBanIPAndKick
        '
        Me.cmsStatusBanIPAndKick.Name = "cmsStatusBanIPAndKick"
        Me.cmsStatusBanIPAndKick.Size = New System.Drawing.Size(233, 22)
        Me.cmsStatusBanIPAndKick.Text = "Ban IP Address and Kick Player"
        '
        'cmsUnBanIPAddress
        '
        Me.cmsUnBanIPAddress.Name = "cmsUnBanIPAddress"
        Me.cmsUnBanIPAddress.Size = New System.Drawing.Size(233, 22)
        Me.cmsUnBanIPAddress.Text = "UnBan IPAddress"
        '
        'cmdLoadServerList
        '
        Me.cmdLoadServerList.Location = New System.Drawing.Point(3, 4)
        Me.cmdLoadServerList.Name = "cmdLoadServerList"
        Me.cmdLoadServerList.Size = New System.Drawing.Size(97, 23)
        Me.cmdLoadServerList.TabIndex = 16
        Me.cmdLoadServerList.Text = "Load Server List"
        Me.ttMain.SetToolTip(Me.cmdLoadServerList, "Press to Load the Server List to the Data Grid")
        Me.cmdLoadServerList.UseVisualStyleBackColor = True
        '
        'AutoTimer
        '
        Me.AutoTimer.Interval = 1000
        '
        'txtConfigName
        '
        Me.txtConfigName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtConfigName.Location = New System.Drawing.Point(511, 16)
        Me.txtConfigName.Name = "txtConfigName"
        Me.txtConfigName.Size = New System.Drawing.Size(197, 18)
        Me.txtConfigName.TabIndex = 41
        Me.ttMain.SetToolTip(Me.txtConfigName, "cvar: configname")
        '
        'txtMapName
        '
        Me.txtMapName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtMapName.Location = New System.Drawing.Point(283, 35)
        Me.txtMapName.Name = "txtMapName"
        Me.txtMapName.Size = New System.Drawing.Size(222, 16)
        Me.txtMapName.TabIndex = 47
        Me.ttMain.SetToolTip(Me.txtMapName, "cvar: mapname")
        '
        'txtFragLimit
        '
        Me.txtFragLimit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtFragLimit.Location = New System.Drawing.Point(359, 51)
        Me.txtFragLimit.Name = "txtFragLimit"
        Me.txtFragLimit.Size = New System.Drawing.Size(70, 16)
        Me.txtFragLimit.TabIndex = 42
        Me.txtFragLimit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ttMain.SetToolTip(Me.txtFragLimit, "cvar: fraglimit")
        '
        'txtHostName
        '
        Me.txtHostName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtHostName.Location = New System.Drawing.Point(12, 19)
        Me.txtHostName.Name = "txtHostName"
        Me.txtHostName.Size = New System.Drawing.Size(265, 16)
        Me.txtHostName.TabIndex = 35
        Me.ttMain.SetToolTip(Me.txtHostName, "cvar: sv_hostname")
        '
        'txtGameName
        '
        Me.txtGameName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtGameName.Location = New System.Drawing.Point(12, 35)
        Me.txtGameName.Name = "txtGameName"
        Me.txtGameName.Size = New System.Drawing.Size(265, 16)
        Me.txtGameName.TabIndex = 36
        Me.ttMain.SetToolTip(Me.txtGameName, "cvar: gamename")
        '
        'txtVersion
        '
        Me.txtVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtVersion.Location = New System.Drawing.Point(12, 51)
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.Size = New System.Drawing.Size(233, 16)
        Me.txtVersion.TabIndex = 37
        Me.ttMain.SetToolTip(Me.txtVersion, "cvar: version")
        '
        'txtGameType
        '
        Me.txtGameType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtGameType.Location = New System.Drawing.Point(283, 19)
        Me.txtGameType.Name = "txtGameType"
        Me.txtGameType.Size = New System.Drawing.Size(113, 16)
        Me.txtGameType.TabIndex = 38
        Me.ttMain.SetToolTip(Me.txtGameType, "Game Name")
        '
        'txtPlayerCount
        '
        Me.txtPlayerCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtPlayerCount.Location = New System.Drawing.Point(402, 19)
        Me.txtPlayerCount.Name = "txtPlayerCount"
        Me.txtPlayerCount.Size = New System.Drawing.Size(103, 16)
        Me.txtPlayerCount.TabIndex = 39
        Me.ttMain.SetToolTip(Me.txtPlayerCount, "Player Count")
        '
        'txtPing
        '
        Me.txtPing.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtPing.Location = New System.Drawing.Point(511, 35)
        Me.txtPing.Name = "txtPing"
        Me.txtPing.Size = New System.Drawing.Size(100, 18)
        Me.txtPing.TabIndex = 40
        Me.ttMain.SetToolTip(Me.txtPing, "Ping")
        '
        'txtProtocol
        '
        Me.txtProtocol.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtProtocol.Location = New System.Drawing.Point(251, 51)
        Me.txtProtocol.Name = "txtProtocol"
        Me.txtProtocol.Size = New System.Drawing.Size(26, 16)
        Me.txtProtocol.TabIndex = 43
        Me.txtProtocol.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ttMain.SetToolTip(Me.txtProtocol, "cvar: protocol")
        '
        'pbLagMeter
        '
        Me.pbLagMeter.Location = New System.Drawing.Point(511, 56)
        Me.pbLagMeter.Name = "pbLagMeter"
        Me.pbLagMeter.Size = New System.Drawing.Size(177, 11)
        Me.pbLagMeter.TabIndex = 44
        Me.ttMain.SetToolTip(Me.pbLagMeter, "Lag-o-meter")
        '
        'txtTimeLimit
        '
        Me.txtTimeLimit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTimeLimit.Location = New System.Drawing.Point(283, 51)
        Me.txtTimeLimit.Name = "txtTimeLimit"
        Me.txtTimeLimit.Size = New System.Drawing.Size(70, 16)
        Me.txtTimeLimit.TabIndex = 45
        Me.txtTimeLimit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ttMain.SetToolTip(Me.txtTimeLimit, "cvar: timelimit")
        '
        'txtCaptureLimit
        '
        Me.txtCaptureLimit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCaptureLimit.Location = New System.Drawing.Point(435, 51)
        Me.txtCaptureLimit.Name = "txtCaptureLimit"
        Me.txtCaptureLimit.Size = New System.Drawing.Size(70, 16)
        Me.txtCaptureLimit.TabIndex = 46
        Me.txtCaptureLimit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ttMain.SetToolTip(Me.txtCaptureLimit, "cvar: capturelimit")
        '
        'gbDisplayInfo
        '
        Me.gbDisplayInfo.Controls.Add(Me.txtHostName)
        Me.gbDisplayInfo.Controls.Add(Me.pbReady)
        Me.gbDisplayInfo.Controls.Add(Me.txtProtocol)
        Me.gbDisplayInfo.Controls.Add(Me.pbBusy)
        Me.gbDisplayInfo.Controls.Add(Me.txtPlayerCount)
        Me.gbDisplayInfo.Controls.Add(Me.txtTimerInterval)
        Me.gbDisplayInfo.Controls.Add(Me.txtCaptureLimit)
        Me.gbDisplayInfo.Controls.Add(Me.txtGameName)
        Me.gbDisplayInfo.Controls.Add(Me.pbLagMeter)
        Me.gbDisplayInfo.Controls.Add(Me.txtMapName)
        Me.gbDisplayInfo.Controls.Add(Me.txtVersion)
        Me.gbDisplayInfo.Controls.Add(Me.txtPing)
        Me.gbDisplayInfo.Controls.Add(Me.txtConfigName)
        Me.gbDisplayInfo.Controls.Add(Me.txtTimeLimit)
        Me.gbDisplayInfo.Controls.Add(Me.txtGameType)
        Me.gbDisplayInfo.Controls.Add(Me.txtFragLimit)
        Me.gbDisplayInfo.Location = New System.Drawing.Point(12, 27)
        Me.gbDisplayInfo.Name = "gbDisplayInfo"
        Me.gbDisplayInfo.Size = New System.Drawing.Size(719, 76)
        Me.gbDisplayInfo.TabIndex = 48
        Me.gbDisplayInfo.TabStop = False
        Me.gbDisplayInfo.Text = "Server Info"
        '
        'pbReady
        '
        Me.pbReady.Image = CType(resources.GetObject("pbReady.Image"), System.Drawing.Image)
        Me.pbReady.Location = New System.Drawing.Point(694, 56)
        Me.pbReady.Name = "pbReady"
        Me.pbReady.Size = New System.Drawing.Size(14, 14)
        Me.pbReady.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbReady.TabIndex = 63
        Me.pbReady.TabStop = False
        Me.ttMain.SetToolTip(Me.pbReady, "Activity Light")
        '
        'pbBusy
        '
        Me.pbBusy.Image = CType(resources.GetObject("pbBusy.Image"), System.Drawing.Image)
        Me.pbBusy.Location = New System.Drawing.Point(694, 56)
        Me.pbBusy.Name = "pbBusy"
        Me.pbBusy.Size = New System.Drawing.Size(14, 14)
        Me.pbBusy.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbBusy.TabIndex = 64
        Me.pbBusy.TabStop = False
        Me.ttMain.SetToolTip(Me.pbBusy, "Activity Light")
        '
        'txtTimerInterval
        '
        Me.txtTimerInterval.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTimerInterval.Location = New System.Drawing.Point(617, 35)
        Me.txtTimerInterval.Name = "txtTimerInterval"
        Me.txtTimerInterval.Size = New System.Drawing.Size(91, 18)
        Me.txtTimerInterval.TabIndex = 65
        Me.ttMain.SetToolTip(Me.txtTimerInterval, "Auto Timer Interval")
        '
        'chkPauseUpdate
        '
        Me.chkPauseUpdate.AutoSize = True
        Me.chkPauseUpdate.Location = New System.Drawing.Point(6, 19)
        Me.chkPauseUpdate.Name = "chkPauseUpdate"
        Me.chkPauseUpdate.Size = New System.Drawing.Size(108, 17)
        Me.chkPauseUpdate.TabIndex = 17
        Me.chkPauseUpdate.Text = "Pause All Update"
        Me.chkPauseUpdate.UseVisualStyleBackColor = True
        '
        'dvServerList
        '
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.dvServerList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.dvServerList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dvServerList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dvServerList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dvServerListIPAddress, Me.dvServerListNickName, Me.dvServerListPassword, Me.dvServerListDefault})
        Me.dvServerList.Location = New System.Drawing.Point(3, 33)
        Me.dvServerList.Name = "dvServerList"
        Me.dvServerList.RowHeadersWidth = 25
        Me.dvServerList.Size = New System.Drawing.Size(705, 138)
        Me.dvServerList.TabIndex = 50
        '
        'dvServerListIPAddress
        '
        Me.dvServerListIPAddress.HeaderText = "IP Address"
        Me.dvServerListIPAddress.Name = "dvServerListIPAddress"
        Me.dvServerListIPAddress.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dvServerListIPAddress.Width = 125
        '
        'dvServerListNickName
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dvServerListNickName.DefaultCellStyle = DataGridViewCellStyle15
        Me.dvServerListNickName.HeaderText = "Nick Name"
        Me.dvServerListNickName.Name = "dvServerListNickName"
        Me.dvServerListNickName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dvServerListNickName.Width = 150
        '
        'dvServerListPassword
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dvServerListPassword.DefaultCellStyle = DataGridViewCellStyle16
        Me.dvServerListPassword.HeaderText = "Password"
        Me.dvServerListPassword.Name = "dvServerListPassword"
        Me.dvServerListPassword.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dvServerListPassword.Width = 125
        '
        'dvServerListDefault
        '
        Me.dvServerListDefault.HeaderText = "Default"
        Me.dvServerListDefault.Name = "dvServerListDefault"
        Me.dvServerListDefault.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dvServerListDefault.Width = 75
        '
        'cmdSetServer
        '
        Me.cmdSetServer.Location = New System.Drawing.Point(209, 4)
        Me.cmdSetServer.Name = "cmdSetServer"
        Me.cmdSetServer.Size = New System.Drawing.Size(127, 23)
        Me.cmdSetServer.TabIndex = 51
        Me.cmdSetServer.Text = "Start Monitoring Server"
        Me.ttMain.SetToolTip(Me.cmdSetServer, "Press to start monitoring the selected server")
        Me.cmdSetServer.UseVisualStyleBackColor = True
        '
        'tcMain
        '
        Me.tcMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcMain.Controls.Add(Me.tpServerList)
        Me.tcMain.Controls.Add(Me.tpGetStatus)
        Me.tcMain.Controls.Add(Me.tpStatus)
        Me.tcMain.Controls.Add(Me.tpRCONConsole)
        Me.tcMain.Controls.Add(Me.tpLogConsole)
        Me.tcMain.Controls.Add(Me.tpSettings)
        Me.tcMain.Location = New System.Drawing.Point(12, 109)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(719, 202)
        Me.tcMain.TabIndex = 52
        '
        'tpServerList
        '
        Me.tpServerList.Controls.Add(Me.gbSortServerList)
        Me.tpServerList.Controls.Add(Me.cmdStopMonitoring)
        Me.tpServerList.Controls.Add(Me.dvServerList)
        Me.tpServerList.Controls.Add(Me.cmdLoadServerList)
        Me.tpServerList.Controls.Add(Me.cmdSaveServerList)
        Me.tpServerList.Controls.Add(Me.cmdSetServer)
        Me.tpServerList.Location = New System.Drawing.Point(4, 22)
        Me.tpServerList.Name = "tpServerList"
        Me.tpServerList.Padding = New System.Windows.Forms.Padding(3)
        Me.tpServerList.Size = New System.Drawing.Size(711, 176)
        Me.tpServerList.TabIndex = 0
        Me.tpServerList.Text = "Server List"
        Me.tpServerList.UseVisualStyleBackColor = True
        '
        'gbSortServerList
        '
        Me.gbSortServerList.Controls.Add(Me.rbServerListIPAddress)
        Me.gbSortServerList.Controls.Add(Me.rbServerListNickName)
        Me.gbSortServerList.Location = New System.Drawing.Point(543, 0)
        Me.gbSortServerList.Name = "gbSortServerList"
        Me.gbSortServerList.Size = New System.Drawing.Size(168, 31)
        Me.gbSortServerList.TabIndex = 53
        Me.gbSortServerList.TabStop = False
        '
        'rbServerListIPAddress
        '
        Me.rbServerListIPAddress.AutoSize = True
        Me.rbServerListIPAddress.Checked = True
        Me.rbServerListIPAddress.Location = New System.Drawing.Point(6, 10)
        Me.rbServerListIPAddress.Name = "rbServerListIPAddress"
        Me.rbServerListIPAddress.Size = New System.Drawing.Size(76, 17)
        Me.rbServerListIPAddress.TabIndex = 2
        Me.rbServerListIPAddress.TabStop = True
        Me.rbServerListIPAddress.Text = "IP Address"
        Me.ttMain.SetToolTip(Me.rbServerListIPAddress, "Press to sort by IP Address")
        Me.rbServerListIPAddress.UseVisualStyleBackColor = True
        '
        'rbServerListNickName
        '
        Me.rbServerListNickName.AutoSize = True
        Me.rbServerListNickName.Location = New System.Drawing.Point(84, 10)
        Me.rbServerListNickName.Name = "rbServerListNickName"
        Me.rbServerListNickName.Size = New System.Drawing.Size(78, 17)
        Me.rbServerListNickName.TabIndex = 0
        Me.rbServerListNickName.Text = "Nick Name"
        Me.ttMain.SetToolTip(Me.rbServerListNickName, "Press to sort by Nick Name")
        Me.rbServerListNickName.UseVisualStyleBackColor = True
        '
        'cmdStopMonitoring
        '
        Me.cmdStopMonitoring.Location = New System.Drawing.Point(342, 4)
        Me.cmdStopMonitoring.Name = "cmdStopMonitoring"
        Me.cmdStopMonitoring.Size = New System.Drawing.Size(127, 23)
        Me.cmdStopMonitoring.TabIndex = 52
        Me.cmdStopMonitoring.Text = "Stop Monitoring Server"
        Me.ttMain.SetToolTip(Me.cmdStopMonitoring, "Press to stop monitoring the current server")
        Me.cmdStopMonitoring.UseVisualStyleBackColor = True
        '
        'cmdSaveServerList
        '
        Me.cmdSaveServerList.Location = New System.Drawing.Point(106, 4)
        Me.cmdSaveServerList.Name = "cmdSaveServerList"
        Me.cmdSaveServerList.Size = New System.Drawing.Size(97, 23)
        Me.cmdSaveServerList.TabIndex = 12
        Me.cmdSaveServerList.Text = "Save Server List"
        Me.ttMain.SetToolTip(Me.cmdSaveServerList, "Press to save the Data Grid to the Server  List file")
        Me.cmdSaveServerList.UseVisualStyleBackColor = True
        '
        'tpGetStatus
        '
        Me.tpGetStatus.Controls.Add(Me.chkFilterGetStatusData)
        Me.tpGetStatus.Controls.Add(Me.chkPauseGetStatusGrid)
        Me.tpGetStatus.Controls.Add(Me.GroupBox1)
        Me.tpGetStatus.Controls.Add(Me.dvGetStatus1)
        Me.tpGetStatus.Controls.Add(Me.dvGetStatus2)
        Me.tpGetStatus.Location = New System.Drawing.Point(4, 22)
        Me.tpGetStatus.Name = "tpGetStatus"
        Me.tpGetStatus.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGetStatus.Size = New System.Drawing.Size(711, 176)
        Me.tpGetStatus.TabIndex = 1
        Me.tpGetStatus.Text = "Get Status"
        Me.tpGetStatus.UseVisualStyleBackColor = True
        '
        'chkFilterGetStatusData
        '
        Me.chkFilterGetStatusData.AutoSize = True
        Me.chkFilterGetStatusData.Location = New System.Drawing.Point(156, 11)
        Me.chkFilterGetStatusData.Name = "chkFilterGetStatusData"
        Me.chkFilterGetStatusData.Size = New System.Drawing.Size(122, 17)
        Me.chkFilterGetStatusData.TabIndex = 56
        Me.chkFilterGetStatusData.Text = "Filter Data Grid Data"
        Me.ttMain.SetToolTip(Me.chkFilterGetStatusData, "If checked, the Data Grid will filter out color codes.")
        Me.chkFilterGetStatusData.UseVisualStyleBackColor = True
        '
        'chkPauseGetStatusGrid
        '
        Me.chkPauseGetStatusGrid.AutoSize = True
        Me.chkPauseGetStatusGrid.Location = New System.Drawing.Point(8, 11)
        Me.chkPauseGetStatusGrid.Name = "chkPauseGetStatusGrid"
        Me.chkPauseGetStatusGrid.Size = New System.Drawing.Size(142, 17)
        Me.chkPauseGetStatusGrid.TabIndex = 55
        Me.chkPauseGetStatusGrid.Text = "Pause Data Grid Update"
        Me.ttMain.SetToolTip(Me.chkPauseGetStatusGrid, "If checked, Data Grid will not update.  The LOG Console will continue to update.")
        Me.chkPauseGetStatusGrid.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbGetStatusCvar)
        Me.GroupBox1.Controls.Add(Me.rbGetStatusValue)
        Me.GroupBox1.Location = New System.Drawing.Point(543, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(168, 31)
        Me.GroupBox1.TabIndex = 54
        Me.GroupBox1.TabStop = False
        '
        'rbGetStatusCvar
        '
        Me.rbGetStatusCvar.AutoSize = True
        Me.rbGetStatusCvar.Checked = True
        Me.rbGetStatusCvar.Location = New System.Drawing.Point(6, 10)
        Me.rbGetStatusCvar.Name = "rbGetStatusCvar"
        Me.rbGetStatusCvar.Size = New System.Drawing.Size(47, 17)
        Me.rbGetStatusCvar.TabIndex = 2
        Me.rbGetStatusCvar.TabStop = True
        Me.rbGetStatusCvar.Text = "Cvar"
        Me.ttMain.SetToolTip(Me.rbGetStatusCvar, "Press to sort by IP Address")
        Me.rbGetStatusCvar.UseVisualStyleBackColor = True
        '
        'rbGetStatusValue
        '
        Me.rbGetStatusValue.AutoSize = True
        Me.rbGetStatusValue.Location = New System.Drawing.Point(84, 10)
        Me.rbGetStatusValue.Name = "rbGetStatusValue"
        Me.rbGetStatusValue.Size = New System.Drawing.Size(52, 17)
        Me.rbGetStatusValue.TabIndex = 0
        Me.rbGetStatusValue.Text = "Value"
        Me.ttMain.SetToolTip(Me.rbGetStatusValue, "Press to sort by Nick Name")
        Me.rbGetStatusValue.UseVisualStyleBackColor = True
        '
        'tpStatus
        '
        Me.tpStatus.Controls.Add(Me.chkFilterStatusData)
        Me.tpStatus.Controls.Add(Me.chkPauseStatusGrid)
        Me.tpStatus.Controls.Add(Me.gbSortStatus)
        Me.tpStatus.Controls.Add(Me.dvStatus)
        Me.tpStatus.Location = New System.Drawing.Point(4, 22)
        Me.tpStatus.Name = "tpStatus"
        Me.tpStatus.Padding = New System.Windows.Forms.Padding(3)
        Me.tpStatus.Size = New System.Drawing.Size(711, 176)
        Me.tpStatus.TabIndex = 2
        Me.tpStatus.Text = "Status"
        Me.tpStatus.UseVisualStyleBackColor = True
        '
        'chkFilterStatusData
        '
        Me.chkFilterStatusData.AutoSize = True
        Me.chkFilterStatusData.Location = New System.Drawing.Point(156, 11)
        Me.chkFilterStatusData.Name = "chkFilterStatusData"
        Me.chkFilterStatusData.Size = New System.Drawing.Size(122, 17)
        Me.chkFilterStatusData.TabIndex = 19
        Me.chkFilterStatusData.Text = "Filter Data Grid Data"
        Me.ttMain.SetToolTip(Me.chkFilterStatusData, "If checked, the Data Grid will filter out color codes.")
        Me.chkFilterStatusData.UseVisualStyleBackColor = True
        '
        'chkPauseStatusGrid
        '
        Me.chkPauseStatusGrid.AutoSize = True
        Me.chkPauseStatusGrid.Location = New System.Drawing.Point(8, 11)
        Me.chkPauseStatusGrid.Name = "chkPauseStatusGrid"
        Me.chkPauseStatusGrid.Size = New System.Drawing.Size(142, 17)
        Me.chkPauseStatusGrid.TabIndex = 18
        Me.chkPauseStatusGrid.Text = "Pause Data Grid Update"
        Me.ttMain.SetToolTip(Me.chkPauseStatusGrid, "If checked, Data Grid will not update.  The LOG Console will continue to update.")
        Me.chkPauseStatusGrid.UseVisualStyleBackColor = True
        '
        'gbSortStatus
        '
        Me.gbSortStatus.Controls.Add(Me.rbStatusSlot)
        Me.gbSortStatus.Controls.Add(Me.rbStatusAddress)
        Me.gbSortStatus.Controls.Add(Me.rbStatusName)
        Me.gbSortStatus.Location = New System.Drawing.Point(528, 0)
        Me.gbSortStatus.Name = "gbSortStatus"
        Me.gbSortStatus.Size = New System.Drawing.Size(183, 31)
        Me.gbSortStatus.TabIndex = 16
        Me.gbSortStatus.TabStop = False
        '
        'rbStatusSlot
        '
        Me.rbStatusSlot.AutoSize = True
        Me.rbStatusSlot.Checked = True
        Me.rbStatusSlot.Location = New System.Drawing.Point(6, 10)
        Me.rbStatusSlot.Name = "rbStatusSlot"
        Me.rbStatusSlot.Size = New System.Drawing.Size(43, 17)
        Me.rbStatusSlot.TabIndex = 2
        Me.rbStatusSlot.TabStop = True
        Me.rbStatusSlot.Text = "Slot"
        Me.ttMain.SetToolTip(Me.rbStatusSlot, "Press press to sort by Slot Number")
        Me.rbStatusSlot.UseVisualStyleBackColor = True
        '
        'rbStatusAddress
        '
        Me.rbStatusAddress.AutoSize = True
        Me.rbStatusAddress.Location = New System.Drawing.Point(114, 10)
        Me.rbStatusAddress.Name = "rbStatusAddress"
        Me.rbStatusAddress.Size = New System.Drawing.Size(63, 17)
        Me.rbStatusAddress.TabIndex = 1
        Me.rbStatusAddress.Text = "Address"
        Me.ttMain.SetToolTip(Me.rbStatusAddress, "Press to sort by IP Address")
        Me.rbStatusAddress.UseVisualStyleBackColor = True
        '
        'rbStatusName
        '
        Me.rbStatusName.AutoSize = True
        Me.rbStatusName.Location = New System.Drawing.Point(54, 10)
        Me.rbStatusName.Name = "rbStatusName"
        Me.rbStatusName.Size = New System.Drawing.Size(53, 17)
        Me.rbStatusName.TabIndex = 0
        Me.rbStatusName.Text = "Name"
        Me.ttMain.SetToolTip(Me.rbStatusName, "Press to sort by Player Name")
        Me.rbStatusName.UseVisualStyleBackColor = True
        '
        'tpRCONConsole
        '
        Me.tpRCONConsole.Controls.Add(Me.chkFilterRConsoleData)
        Me.tpRCONConsole.Controls.Add(Me.txtCommand)
        Me.tpRCONConsole.Controls.Add(Me.cmdSendCommand)
        Me.tpRCONConsole.Controls.Add(Me.txtRCONConsole)
        Me.tpRCONConsole.Location = New System.Drawing.Point(4, 22)
        Me.tpRCONConsole.Name = "tpRCONConsole"
        Me.tpRCONConsole.Padding = New System.Windows.Forms.Padding(3)
        Me.tpRCONConsole.Size = New System.Drawing.Size(711, 176)
        Me.tpRCONConsole.TabIndex = 3
        Me.tpRCONConsole.Text = "RCON Console"
        Me.tpRCONConsole.UseVisualStyleBackColor = True
        '
        'chkFilterRConsoleData
        '
        Me.chkFilterRConsoleData.AutoSize = True
        Me.chkFilterRConsoleData.Location = New System.Drawing.Point(589, 7)
        Me.chkFilterRConsoleData.Name = "chkFilterRConsoleData"
        Me.chkFilterRConsoleData.Size = New System.Drawing.Size(115, 17)
        Me.chkFilterRConsoleData.TabIndex = 35
        Me.chkFilterRConsoleData.Text = "Filter Console Data"
        Me.ttMain.SetToolTip(Me.chkFilterRConsoleData, "If checked, the Data Grid will filter out color codes.")
        Me.chkFilterRConsoleData.UseVisualStyleBackColor = True
        '
        'txtCommand
        '
        Me.txtCommand.AutoCompleteCustomSource.AddRange(New String() {"botlist", "cmdlist", "cvar_restart", "cvarlist", "devmap", "dir", "dumpuser", "exec", "fdir", "fdir *.bsp", "heartbeat", "kick", "killserver", "listip", "map", "map_restart", "net_restart", "path", "quit", "reset", "status", "say", "sectorlist", "serverinfo", "set", "seta", "sets", "setu", "svsay", "systeminfo", "toggle", "vminfo", "vstr", "writeconfig"})
        Me.txtCommand.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtCommand.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtCommand.Location = New System.Drawing.Point(3, 5)
        Me.txtCommand.Name = "txtCommand"
        Me.txtCommand.Size = New System.Drawing.Size(265, 20)
        Me.txtCommand.TabIndex = 33
        '
        'cmdSendCommand
        '
        Me.cmdSendCommand.Location = New System.Drawing.Point(279, 3)
        Me.cmdSendCommand.Name = "cmdSendCommand"
        Me.cmdSendCommand.Size = New System.Drawing.Size(220, 23)
        Me.cmdSendCommand.TabIndex = 34
        Me.cmdSendCommand.Text = "Send Command"
        Me.cmdSendCommand.UseVisualStyleBackColor = True
        '
        'txtRCONConsole
        '
        Me.txtRCONConsole.AcceptsReturn = True
        Me.txtRCONConsole.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRCONConsole.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txtRCONConsole.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRCONConsole.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRCONConsole.ForeColor = System.Drawing.Color.Black
        Me.txtRCONConsole.Location = New System.Drawing.Point(3, 31)
        Me.txtRCONConsole.MaxLength = 0
        Me.txtRCONConsole.Multiline = True
        Me.txtRCONConsole.Name = "txtRCONConsole"
        Me.txtRCONConsole.ReadOnly = True
        Me.txtRCONConsole.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRCONConsole.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRCONConsole.Size = New System.Drawing.Size(705, 133)
        Me.txtRCONConsole.TabIndex = 29
        Me.txtRCONConsole.TabStop = False
        Me.txtRCONConsole.WordWrap = False
        '
        'tpLogConsole
        '
        Me.tpLogConsole.Controls.Add(Me.chkFilterLConsoleData)
        Me.tpLogConsole.Controls.Add(Me.txtLogConsole)
        Me.tpLogConsole.Location = New System.Drawing.Point(4, 22)
        Me.tpLogConsole.Name = "tpLogConsole"
        Me.tpLogConsole.Padding = New System.Windows.Forms.Padding(3)
        Me.tpLogConsole.Size = New System.Drawing.Size(711, 176)
        Me.tpLogConsole.TabIndex = 4
        Me.tpLogConsole.Text = "LOG Console"
        Me.tpLogConsole.UseVisualStyleBackColor = True
        '
        'chkFilterLConsoleData
        '
        Me.chkFilterLConsoleData.AutoSize = True
        Me.chkFilterLConsoleData.Location = New System.Drawing.Point(589, 7)
        Me.chkFilterLConsoleData.Name = "chkFilterLConsoleData"
        Me.chkFilterLConsoleData.Size = New System.Drawing.Size(115, 17)
        Me.chkFilterLConsoleData.TabIndex = 36
        Me.chkFilterLConsoleData.Text = "Filter Console Data"
        Me.ttMain.SetToolTip(Me.chkFilterLConsoleData, "If checked, the Data Grid will filter out color codes.")
        Me.chkFilterLConsoleData.UseVisualStyleBackColor = True
        '
        'txtLogConsole
        '
        Me.txtLogConsole.AcceptsReturn = True
        Me.txtLogConsole.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLogConsole.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txtLogConsole.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLogConsole.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogConsole.ForeColor = System.Drawing.Color.Black
        Me.txtLogConsole.Location = New System.Drawing.Point(3, 31)
        Me.txtLogConsole.MaxLength = 0
        Me.txtLogConsole.Multiline = True
        Me.txtLogConsole.Name = "txtLogConsole"
        Me.txtLogConsole.ReadOnly = True
        Me.txtLogConsole.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLogConsole.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLogConsole.Size = New System.Drawing.Size(705, 142)
        Me.txtLogConsole.TabIndex = 27
        Me.txtLogConsole.TabStop = False
        Me.txtLogConsole.WordWrap = False
        '
        'tpSettings
        '
        Me.tpSettings.Controls.Add(Me.chkAutoKickPHRG)
        Me.tpSettings.Controls.Add(Me.GroupBox4)
        Me.tpSettings.Controls.Add(Me.GroupBox3)
        Me.tpSettings.Controls.Add(Me.GroupBox2)
        Me.tpSettings.Controls.Add(Me.gbRConsoleLog)
        Me.tpSettings.Location = New System.Drawing.Point(4, 22)
        Me.tpSettings.Name = "tpSettings"
        Me.tpSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSettings.Size = New System.Drawing.Size(711, 176)
        Me.tpSettings.TabIndex = 5
        Me.tpSettings.Text = "Settings"
        Me.tpSettings.UseVisualStyleBackColor = True
        '
        'chkAutoKickPHRG
        '
        Me.chkAutoKickPHRG.AutoSize = True
        Me.chkAutoKickPHRG.Location = New System.Drawing.Point(14, 101)
        Me.chkAutoKickPHRG.Name = "chkAutoKickPHRG"
        Me.chkAutoKickPHRG.Size = New System.Drawing.Size(106, 17)
        Me.chkAutoKickPHRG.TabIndex = 24
        Me.chkAutoKickPHRG.Text = "Auto Kick PHRG"
        Me.ttMain.SetToolTip(Me.chkAutoKickPHRG, "Feature for ForceMod III users who are annoyed by the clan PHRG.")
        Me.chkAutoKickPHRG.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbLConsoleLog2)
        Me.GroupBox4.Controls.Add(Me.rbLConsoleLog1)
        Me.GroupBox4.Controls.Add(Me.rbLConsoleLog0)
        Me.GroupBox4.Location = New System.Drawing.Point(214, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(200, 88)
        Me.GroupBox4.TabIndex = 18
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "LConsole Logging Options"
        Me.ttMain.SetToolTip(Me.GroupBox4, "LOG Console Logging")
        '
        'rbLConsoleLog2
        '
        Me.rbLConsoleLog2.AutoSize = True
        Me.rbLConsoleLog2.Location = New System.Drawing.Point(6, 65)
        Me.rbLConsoleLog2.Name = "rbLConsoleLog2"
        Me.rbLConsoleLog2.Size = New System.Drawing.Size(129, 17)
        Me.rbLConsoleLog2.TabIndex = 2
        Me.rbLConsoleLog2.TabStop = True
        Me.rbLConsoleLog2.Text = "Log Response Details"
        Me.rbLConsoleLog2.UseVisualStyleBackColor = True
        '
        'rbLConsoleLog1
        '
        Me.rbLConsoleLog1.AutoSize = True
        Me.rbLConsoleLog1.Location = New System.Drawing.Point(6, 42)
        Me.rbLConsoleLog1.Name = "rbLConsoleLog1"
        Me.rbLConsoleLog1.Size = New System.Drawing.Size(106, 17)
        Me.rbLConsoleLog1.TabIndex = 1
        Me.rbLConsoleLog1.TabStop = True
        Me.rbLConsoleLog1.Text = "Log Auto Update"
        Me.rbLConsoleLog1.UseVisualStyleBackColor = True
        '
        'rbLConsoleLog0
        '
        Me.rbLConsoleLog0.AutoSize = True
        Me.rbLConsoleLog0.Location = New System.Drawing.Point(6, 19)
        Me.rbLConsoleLog0.Name = "rbLConsoleLog0"
        Me.rbLConsoleLog0.Size = New System.Drawing.Size(66, 17)
        Me.rbLConsoleLog0.TabIndex = 0
        Me.rbLConsoleLog0.TabStop = True
        Me.rbLConsoleLog0.Text = "Disabled"
        Me.rbLConsoleLog0.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkFilterDisplayData)
        Me.GroupBox3.Location = New System.Drawing.Point(552, 82)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(153, 70)
        Me.GroupBox3.TabIndex = 23
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Server Info Area"
        '
        'chkFilterDisplayData
        '
        Me.chkFilterDisplayData.AutoSize = True
        Me.chkFilterDisplayData.Location = New System.Drawing.Point(6, 19)
        Me.chkFilterDisplayData.Name = "chkFilterDisplayData"
        Me.chkFilterDisplayData.Size = New System.Drawing.Size(129, 17)
        Me.chkFilterDisplayData.TabIndex = 20
        Me.chkFilterDisplayData.Text = "Filter Server Info Data"
        Me.chkFilterDisplayData.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkPauseUpdate)
        Me.GroupBox2.Controls.Add(Me.chkFilterAllGridData)
        Me.GroupBox2.Location = New System.Drawing.Point(552, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(153, 70)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Program Wide"
        '
        'chkFilterAllGridData
        '
        Me.chkFilterAllGridData.AutoSize = True
        Me.chkFilterAllGridData.Location = New System.Drawing.Point(6, 42)
        Me.chkFilterAllGridData.Name = "chkFilterAllGridData"
        Me.chkFilterAllGridData.Size = New System.Drawing.Size(88, 17)
        Me.chkFilterAllGridData.TabIndex = 21
        Me.chkFilterAllGridData.Text = "Filter All Data"
        Me.chkFilterAllGridData.UseVisualStyleBackColor = True
        '
        'gbRConsoleLog
        '
        Me.gbRConsoleLog.Controls.Add(Me.rbRConsoleLog2)
        Me.gbRConsoleLog.Controls.Add(Me.rbRConsoleLog1)
        Me.gbRConsoleLog.Controls.Add(Me.rbRConsoleLog0)
        Me.gbRConsoleLog.Location = New System.Drawing.Point(8, 6)
        Me.gbRConsoleLog.Name = "gbRConsoleLog"
        Me.gbRConsoleLog.Size = New System.Drawing.Size(200, 88)
        Me.gbRConsoleLog.TabIndex = 17
        Me.gbRConsoleLog.TabStop = False
        Me.gbRConsoleLog.Text = "RConsole Logging Options"
        Me.ttMain.SetToolTip(Me.gbRConsoleLog, "RCON Console Logging")
        '
        'rbRConsoleLog2
        '
        Me.rbRConsoleLog2.AutoSize = True
        Me.rbRConsoleLog2.Location = New System.Drawing.Point(6, 65)
        Me.rbRConsoleLog2.Name = "rbRConsoleLog2"
        Me.rbRConsoleLog2.Size = New System.Drawing.Size(177, 17)
        Me.rbRConsoleLog2.TabIndex = 2
        Me.rbRConsoleLog2.TabStop = True
        Me.rbRConsoleLog2.Text = "RConsole and Menu Commands"
        Me.rbRConsoleLog2.UseVisualStyleBackColor = True
        '
        'rbRConsoleLog1
        '
        Me.rbRConsoleLog1.AutoSize = True
        Me.rbRConsoleLog1.Location = New System.Drawing.Point(6, 42)
        Me.rbRConsoleLog1.Name = "rbRConsoleLog1"
        Me.rbRConsoleLog1.Size = New System.Drawing.Size(126, 17)
        Me.rbRConsoleLog1.TabIndex = 1
        Me.rbRConsoleLog1.TabStop = True
        Me.rbRConsoleLog1.Text = "RConsole Commands"
        Me.rbRConsoleLog1.UseVisualStyleBackColor = True
        '
        'rbRConsoleLog0
        '
        Me.rbRConsoleLog0.AutoSize = True
        Me.rbRConsoleLog0.Location = New System.Drawing.Point(6, 19)
        Me.rbRConsoleLog0.Name = "rbRConsoleLog0"
        Me.rbRConsoleLog0.Size = New System.Drawing.Size(66, 17)
        Me.rbRConsoleLog0.TabIndex = 0
        Me.rbRConsoleLog0.TabStop = True
        Me.rbRConsoleLog0.Text = "Disabled"
        Me.rbRConsoleLog0.UseVisualStyleBackColor = True
        '
        'msStatus
        '
        Me.msStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.msStatusCommands})
        Me.msStatus.Location = New System.Drawing.Point(0, 0)
        Me.msStatus.Name = "msStatus"
        Me.msStatus.Size = New System.Drawing.Size(749, 24)
        Me.msStatus.TabIndex = 63
        Me.msStatus.Text = "Menu Strip Status"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(35, 20)
        Me.mnuFile.Text = "File"
        '
        'msFileExit
        '
        Me.msFileExit.Name = "msFileExit"
        Me.msFileExit.Size = New System.Drawing.Size(146, 22)
        Me.msFileExit.Text = "Exit Program"
        '
        'msStatusCommands
        '
        Me.msStatusCommands.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msStatusKickMenu, Me.msStatusSayMenu, Me.msStatusTeamMenu, Me.ToolStripSeparator4, Me.msStatusMapMenu, Me.msStatusServerMenu})
        Me.msStatusCommands.Name = "msStatusCommands"
        Me.msStatusCommands.Size = New System.Drawing.Size(71, 20)
        Me.msStatusCommands.Text = "Commands"
        '
        'msStatusKickMenu
        '
        Me.msStatusKickMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msStatusKickAllPlayers, Me.msStatusKickAllBots, Me.msStatusKickPlayer})
        Me.msStatusKickMenu.Name = "msStatusKickMenu"
        Me.msStatusKickMenu.Size = New System.Drawing.Size(146, 22)
        Me.msStatusKickMenu.Text = "Kick Menu"
        '
        'msStatusKickAllPlayers
        '
        Me.msStatusKickAllPlayers.Name = "msStatusKickAllPlayers"
        Me.msStatusKickAllPlayers.Size = New System.Drawing.Size(167, 22)
        Me.msStatusKickAllPlayers.Text = "Kick All Players"
        '
        'msStatusKickAllBots
        '
        Me.msStatusKickAllBots.Name = "msStatusKickAllBots"
        Me.msStatusKickAllBots.Size = New System.Drawing.Size(167, 22)
        Me.msStatusKickAllBots.Text = "Kick All BOTs"
        '
        'msStatusKickPlayer
        '
        Me.msStatusKickPlayer.Name = "msStatusKickPlayer"
        Me.msStatusKickPlayer.Size = New System.Drawing.Size(167, 22)
        Me.msStatusKickPlayer.Text = "Kick Single Player"
        '
        'msStatusSayMenu
        '
        Me.msStatusSayMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msStatusSayToAll, Me.msStatusSayToPlayer})
        Me.msStatusSayMenu.Name = "msStatusSayMenu"
        Me.msStatusSayMenu.Size = New System.Drawing.Size(146, 22)
        Me.msStatusSayMenu.Text = "Say Menu"
        '
        'msStatusSayToAll
        '
        Me.msStatusSayToAll.Name = "msStatusSayToAll"
        Me.msStatusSayToAll.Size = New System.Drawing.Size(149, 22)
        Me.msStatusSayToAll.Text = "Say to All"
        '
        'msStatusSayToPlayer
        '
        Me.msStatusSayToPlayer.Name = "msStatusSayToPlayer"
        Me.msStatusSayToPlayer.Size = New System.Drawing.Size(149, 22)
        Me.msStatusSayToPlayer.Text = "Say to Player"
        '
        'msStatusTeamMenu
        '
        Me.msStatusTeamMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msStatusForceToPlay, Me.msStatusForceToBlue, Me.msStatusForceToRed, Me.msStatusForceToSpec})
        Me.msStatusTeamMenu.Name = "msStatusTeamMenu"
        Me.msStatusTeamMenu.Size = New System.Drawing.Size(146, 22)
        Me.msStatusTeamMenu.Text = "Team Menu"
        '
        'msStatusForceToPlay
        '
        Me.msStatusForceToPlay.Name = "msStatusForceToPlay"
        Me.msStatusForceToPlay.Size = New System.Drawing.Size(143, 22)
        Me.msStatusForceToPlay.Text = "To Play"
        '
        'msStatusForceToBlue
        '
        Me.msStatusForceToBlue.Name = "msStatusForceToBlue"
        Me.msStatusForceToBlue.Size = New System.Drawing.Size(143, 22)
        Me.msStatusForceToBlue.Text = "To Blue"
        '
        'msStatusForceToRed
        '
        Me.msStatusForceToRed.Name = "msStatusForceToRed"
        Me.msStatusForceToRed.Size = New System.Drawing.Size(143, 22)
        Me.msStatusForceToRed.Text = "To Red"
        '
        'msStatusForceToSpec
        '
        Me.msStatusForceToSpec.Name = "msStatusForceToSpec"
        Me.msStatusForceToSpec.Size = New System.Drawing.Size(143, 22)
        Me.msStatusForceToSpec.Text = "To Specator"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(143, 6)
        '
        'msStatusMapMenu
        '
        Me.msStatusMapMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMapRestart, Me.mnuNextMap})
        Me.msStatusMapMenu.Name = "msStatusMapMenu"
        Me.msStatusMapMenu.Size = New System.Drawing.Size(146, 22)
        Me.msStatusMapMenu.Text = "Map Menu"
        '
        'mnuMapRestart
        '
        Me.mnuMapRestart.Name = "mnuMapRestart"
        Me.mnuMapRestart.Size = New System.Drawing.Size(144, 22)
        Me.mnuMapRestart.Text = "Map Restart"
        '
        'mnuNextMap
        '
        Me.mnuNextMap.Name = "mnuNextMap"
        Me.mnuNextMap.Size = New System.Drawing.Size(144, 22)
        Me.mnuNextMap.Text = "Next Map"
        '
        'msStatusServerMenu
        '
        Me.msStatusServerMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuKillServer, Me.mnuQuitServer})
        Me.msStatusServerMenu.Name = "msStatusServerMenu"
        Me.msStatusServerMenu.Size = New System.Drawing.Size(146, 22)
        Me.msStatusServerMenu.Text = "Server Menu"
        '
        'mnuKillServer
        '
        Me.mnuKillServer.Name = "mnuKillServer"
        Me.mnuKillServer.Size = New System.Drawing.Size(140, 22)
        Me.mnuKillServer.Text = "Kill Server"
        '
        'mnuQuitServer
        '
        Me.mnuQuitServer.Name = "mnuQuitServer"
        Me.mnuQuitServer.Size = New System.Drawing.Size(140, 22)
        Me.mnuQuitServer.Text = "Quit Server"
        '
        'AllBotsTimer
        '
        Me.AllBotsTimer.Interval = 1000
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(749, 323)
        Me.Controls.Add(Me.msStatus)
        Me.Controls.Add(Me.tcMain)
        Me.Controls.Add(Me.gbDisplayInfo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(757, 350)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RCON Program v2.03 beta"
        CType(Me.dvGetStatus1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvGetStatus2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsStatus.ResumeLayout(False)
        Me.gbDisplayInfo.ResumeLayout(False)
        Me.gbDisplayInfo.PerformLayout()
        CType(Me.pbReady, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBusy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvServerList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcMain.ResumeLayout(False)
        Me.tpServerList.ResumeLayout(False)
        Me.gbSortServerList.ResumeLayout(False)
        Me.gbSortServerList.PerformLayout()
        Me.tpGetStatus.ResumeLayout(False)
        Me.tpGetStatus.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tpStatus.ResumeLayout(False)
        Me.tpStatus.PerformLayout()
        Me.gbSortStatus.ResumeLayout(False)
        Me.gbSortStatus.PerformLayout()
        Me.tpRCONConsole.ResumeLayout(False)
        Me.tpRCONConsole.PerformLayout()
        Me.tpLogConsole.ResumeLayout(False)
        Me.tpLogConsole.PerformLayout()
        Me.tpSettings.ResumeLayout(False)
        Me.tpSettings.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gbRConsoleLog.ResumeLayout(False)
        Me.gbRConsoleLog.PerformLayout()
        Me.msStatus.ResumeLayout(False)
        Me.msStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
