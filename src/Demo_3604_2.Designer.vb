Partial Class Demo_3604_2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.BtnOpenCloseSys = New System.Windows.Forms.Button()
        Me.LblFWVersion = New System.Windows.Forms.Label()
        Me.ComboDeviceNum = New System.Windows.Forms.ComboBox()
        Me.ChkValidDevConfig_A_0 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtModel = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtSerialNumber = New System.Windows.Forms.TextBox()
        Me.ChkValidSysConfig = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtClusters = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.LblIMeterUnits_A_0 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.chkMeterScan_A_0 = New System.Windows.Forms.CheckBox()
        Me.LblTMeter_A_0 = New System.Windows.Forms.Label()
        Me.LblIMeter_A_0 = New System.Windows.Forms.Label()
        Me.LblVMeter_A_0 = New System.Windows.Forms.Label()
        Me.TmrMonitor = New System.Windows.Forms.Timer(Me.components)
        Me.Grp_A_0 = New System.Windows.Forms.GroupBox()
        Me.cb_Log_A_0 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblSetpoint_A_0 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkOutputEnable_A_0 = New System.Windows.Forms.CheckBox()
        Me.scrollSetpoint_A_0 = New System.Windows.Forms.HScrollBar()
        Me.TmrScrollIdle = New System.Windows.Forms.Timer(Me.components)
        Me.BtnResetSystem = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.BtnAbout = New System.Windows.Forms.Button()
        Me.ComPortList = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PnlSystem = New System.Windows.Forms.Panel()
        Me.Grp_Corona_A_1 = New System.Windows.Forms.GroupBox()
        Me.pb_Corona_A_1 = New System.Windows.Forms.ProgressBar()
        Me.Grp_Corona_A_0 = New System.Windows.Forms.GroupBox()
        Me.pb_Corona_A_0 = New System.Windows.Forms.ProgressBar()
        Me.Grp_F_1 = New System.Windows.Forms.GroupBox()
        Me.cb_Log_F_1 = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ChkValidDevConfig_F_1 = New System.Windows.Forms.CheckBox()
        Me.LblTMeter_F_1 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LblSetpoint_F_1 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.LblIMeterUnits_F_1 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.LblIMeter_F_1 = New System.Windows.Forms.Label()
        Me.chkOutputEnable_F_1 = New System.Windows.Forms.CheckBox()
        Me.scrollSetpoint_F_1 = New System.Windows.Forms.HScrollBar()
        Me.chkMeterScan_F_1 = New System.Windows.Forms.CheckBox()
        Me.LblVMeter_F_1 = New System.Windows.Forms.Label()
        Me.Grp_B_1 = New System.Windows.Forms.GroupBox()
        Me.cb_Log_B_1 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ChkValidDevConfig_B_1 = New System.Windows.Forms.CheckBox()
        Me.LblTMeter_B_1 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LblSetpoint_B_1 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LblIMeterUnits_B_1 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.LblIMeter_B_1 = New System.Windows.Forms.Label()
        Me.chkOutputEnable_B_1 = New System.Windows.Forms.CheckBox()
        Me.scrollSetpoint_B_1 = New System.Windows.Forms.HScrollBar()
        Me.chkMeterScan_B_1 = New System.Windows.Forms.CheckBox()
        Me.LblVMeter_B_1 = New System.Windows.Forms.Label()
        Me.Grp_A_1 = New System.Windows.Forms.GroupBox()
        Me.cb_Log_A_1 = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ChkValidDevConfig_A_1 = New System.Windows.Forms.CheckBox()
        Me.LblTMeter_A_1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LblSetpoint_A_1 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LblIMeterUnits_A_1 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LblIMeter_A_1 = New System.Windows.Forms.Label()
        Me.chkOutputEnable_A_1 = New System.Windows.Forms.CheckBox()
        Me.scrollSetpoint_A_1 = New System.Windows.Forms.HScrollBar()
        Me.chkMeterScan_A_1 = New System.Windows.Forms.CheckBox()
        Me.LblVMeter_A_1 = New System.Windows.Forms.Label()
        Me.Grp_F_0 = New System.Windows.Forms.GroupBox()
        Me.cb_Log_F_0 = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ChkValidDevConfig_F_0 = New System.Windows.Forms.CheckBox()
        Me.LblTMeter_F_0 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LblSetpoint_F_0 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LblIMeterUnits_F_0 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LblIMeter_F_0 = New System.Windows.Forms.Label()
        Me.chkOutputEnable_F_0 = New System.Windows.Forms.CheckBox()
        Me.scrollSetpoint_F_0 = New System.Windows.Forms.HScrollBar()
        Me.chkMeterScan_F_0 = New System.Windows.Forms.CheckBox()
        Me.LblVMeter_F_0 = New System.Windows.Forms.Label()
        Me.Grp_B_0 = New System.Windows.Forms.GroupBox()
        Me.cb_Log_B_0 = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ChkValidDevConfig_B_0 = New System.Windows.Forms.CheckBox()
        Me.LblTMeter_B_0 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblSetpoint_B_0 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LblIMeterUnits_B_0 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LblIMeter_B_0 = New System.Windows.Forms.Label()
        Me.chkOutputEnable_B_0 = New System.Windows.Forms.CheckBox()
        Me.scrollSetpoint_B_0 = New System.Windows.Forms.HScrollBar()
        Me.chkMeterScan_B_0 = New System.Windows.Forms.CheckBox()
        Me.LblVMeter_B_0 = New System.Windows.Forms.Label()
        Me.GroupBox4.SuspendLayout()
        Me.Grp_A_0.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.PnlSystem.SuspendLayout()
        Me.Grp_Corona_A_1.SuspendLayout()
        Me.Grp_Corona_A_0.SuspendLayout()
        Me.Grp_F_1.SuspendLayout()
        Me.Grp_B_1.SuspendLayout()
        Me.Grp_A_1.SuspendLayout()
        Me.Grp_F_0.SuspendLayout()
        Me.Grp_B_0.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnOpenCloseSys
        '
        Me.BtnOpenCloseSys.Location = New System.Drawing.Point(123, 11)
        Me.BtnOpenCloseSys.Name = "BtnOpenCloseSys"
        Me.BtnOpenCloseSys.Size = New System.Drawing.Size(51, 28)
        Me.BtnOpenCloseSys.TabIndex = 0
        Me.BtnOpenCloseSys.Text = "Open"
        Me.BtnOpenCloseSys.UseVisualStyleBackColor = True
        '
        'LblFWVersion
        '
        Me.LblFWVersion.AutoSize = True
        Me.LblFWVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblFWVersion.Location = New System.Drawing.Point(9, 42)
        Me.LblFWVersion.MinimumSize = New System.Drawing.Size(400, 0)
        Me.LblFWVersion.Name = "LblFWVersion"
        Me.LblFWVersion.Size = New System.Drawing.Size(400, 15)
        Me.LblFWVersion.TabIndex = 10
        '
        'ComboDeviceNum
        '
        Me.ComboDeviceNum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboDeviceNum.Enabled = False
        Me.ComboDeviceNum.FormattingEnabled = True
        Me.ComboDeviceNum.Location = New System.Drawing.Point(366, 14)
        Me.ComboDeviceNum.Name = "ComboDeviceNum"
        Me.ComboDeviceNum.Size = New System.Drawing.Size(37, 21)
        Me.ComboDeviceNum.TabIndex = 1
        Me.ComboDeviceNum.Visible = False
        '
        'ChkValidDevConfig_A_0
        '
        Me.ChkValidDevConfig_A_0.AutoSize = True
        Me.ChkValidDevConfig_A_0.Enabled = False
        Me.ChkValidDevConfig_A_0.Location = New System.Drawing.Point(107, METER_BITS)
        Me.ChkValidDevConfig_A_0.Name = "ChkValidDevConfig_A_0"
        Me.ChkValidDevConfig_A_0.Size = New System.Drawing.Size(49, 17)
        Me.ChkValidDevConfig_A_0.TabIndex = 8
        Me.ChkValidDevConfig_A_0.Text = "Valid"
        Me.ChkValidDevConfig_A_0.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(60, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Model :"
        '
        'txtModel
        '
        Me.txtModel.Location = New System.Drawing.Point(104, 16)
        Me.txtModel.Name = "txtModel"
        Me.txtModel.Size = New System.Drawing.Size(49, 20)
        Me.txtModel.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(160, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "SN :"
        '
        'TxtSerialNumber
        '
        Me.TxtSerialNumber.Location = New System.Drawing.Point(191, 16)
        Me.TxtSerialNumber.Name = "TxtSerialNumber"
        Me.TxtSerialNumber.Size = New System.Drawing.Size(80, 20)
        Me.TxtSerialNumber.TabIndex = 10
        '
        'ChkValidSysConfig
        '
        Me.ChkValidSysConfig.AutoSize = True
        Me.ChkValidSysConfig.Enabled = False
        Me.ChkValidSysConfig.Location = New System.Drawing.Point(8, 18)
        Me.ChkValidSysConfig.Name = "ChkValidSysConfig"
        Me.ChkValidSysConfig.Size = New System.Drawing.Size(49, 17)
        Me.ChkValidSysConfig.TabIndex = 11
        Me.ChkValidSysConfig.Text = "Valid"
        Me.ChkValidSysConfig.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.LblFWVersion)
        Me.GroupBox4.Controls.Add(Me.ChkValidSysConfig)
        Me.GroupBox4.Controls.Add(Me.ComboDeviceNum)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.TxtSerialNumber)
        Me.GroupBox4.Controls.Add(Me.txtClusters)
        Me.GroupBox4.Controls.Add(Me.txtModel)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(419, 65)
        Me.GroupBox4.TabIndex = 13
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "System Config"
        '
        'txtClusters
        '
        Me.txtClusters.Location = New System.Drawing.Point(331, 16)
        Me.txtClusters.Name = "txtClusters"
        Me.txtClusters.Size = New System.Drawing.Size(20, 20)
        Me.txtClusters.TabIndex = 10
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(279, 19)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(50, 13)
        Me.Label22.TabIndex = 9
        Me.Label22.Text = "Clusters :"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(169, 69)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(18, 13)
        Me.Label31.TabIndex = 9
        Me.Label31.Text = "°C"
        '
        'LblIMeterUnits_A_0
        '
        Me.LblIMeterUnits_A_0.AutoSize = True
        Me.LblIMeterUnits_A_0.Location = New System.Drawing.Point(398, 69)
        Me.LblIMeterUnits_A_0.Name = "LblIMeterUnits_A_0"
        Me.LblIMeterUnits_A_0.Size = New System.Drawing.Size(14, 13)
        Me.LblIMeterUnits_A_0.TabIndex = 8
        Me.LblIMeterUnits_A_0.Text = "A"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(7, 69)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(72, 13)
        Me.Label25.TabIndex = 7
        Me.Label25.Text = "Voltage meter"
        '
        'chkMeterScan_A_0
        '
        Me.chkMeterScan_A_0.AutoSize = True
        Me.chkMeterScan_A_0.Checked = True
        Me.chkMeterScan_A_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMeterScan_A_0.Location = New System.Drawing.Point(329, 27)
        Me.chkMeterScan_A_0.Name = "chkMeterScan_A_0"
        Me.chkMeterScan_A_0.Size = New System.Drawing.Size(89, 17)
        Me.chkMeterScan_A_0.TabIndex = 6
        Me.chkMeterScan_A_0.Text = "Meter Enable"
        Me.chkMeterScan_A_0.UseVisualStyleBackColor = True
        '
        'LblTMeter_A_0
        '
        Me.LblTMeter_A_0.AutoSize = True
        Me.LblTMeter_A_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTMeter_A_0.Location = New System.Drawing.Point(189, 69)
        Me.LblTMeter_A_0.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblTMeter_A_0.Name = "LblTMeter_A_0"
        Me.LblTMeter_A_0.Size = New System.Drawing.Size(76, 15)
        Me.LblTMeter_A_0.TabIndex = 3
        '
        'LblIMeter_A_0
        '
        Me.LblIMeter_A_0.AutoSize = True
        Me.LblIMeter_A_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblIMeter_A_0.Location = New System.Drawing.Point(319, 69)
        Me.LblIMeter_A_0.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblIMeter_A_0.Name = "LblIMeter_A_0"
        Me.LblIMeter_A_0.Size = New System.Drawing.Size(76, 15)
        Me.LblIMeter_A_0.TabIndex = 3
        '
        'LblVMeter_A_0
        '
        Me.LblVMeter_A_0.AutoSize = True
        Me.LblVMeter_A_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblVMeter_A_0.Location = New System.Drawing.Point(79, 69)
        Me.LblVMeter_A_0.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblVMeter_A_0.Name = "LblVMeter_A_0"
        Me.LblVMeter_A_0.Size = New System.Drawing.Size(76, 15)
        Me.LblVMeter_A_0.TabIndex = 3
        '
        'TmrMonitor
        '
        '
        'Grp_A_0
        '
        Me.Grp_A_0.Controls.Add(Me.cb_Log_A_0)
        Me.Grp_A_0.Controls.Add(Me.Label4)
        Me.Grp_A_0.Controls.Add(Me.ChkValidDevConfig_A_0)
        Me.Grp_A_0.Controls.Add(Me.LblTMeter_A_0)
        Me.Grp_A_0.Controls.Add(Me.Label31)
        Me.Grp_A_0.Controls.Add(Me.LblSetpoint_A_0)
        Me.Grp_A_0.Controls.Add(Me.Label3)
        Me.Grp_A_0.Controls.Add(Me.LblIMeterUnits_A_0)
        Me.Grp_A_0.Controls.Add(Me.Label25)
        Me.Grp_A_0.Controls.Add(Me.LblIMeter_A_0)
        Me.Grp_A_0.Controls.Add(Me.chkOutputEnable_A_0)
        Me.Grp_A_0.Controls.Add(Me.scrollSetpoint_A_0)
        Me.Grp_A_0.Controls.Add(Me.chkMeterScan_A_0)
        Me.Grp_A_0.Controls.Add(Me.LblVMeter_A_0)
        Me.Grp_A_0.Location = New System.Drawing.Point(6, 70)
        Me.Grp_A_0.Name = "Grp_A_0"
        Me.Grp_A_0.Size = New System.Drawing.Size(419, 87)
        Me.Grp_A_0.TabIndex = 15
        Me.Grp_A_0.TabStop = False
        Me.Grp_A_0.Text = "Accelerator 1"
        '
        'cb_Log_A_0
        '
        Me.cb_Log_A_0.AutoSize = True
        Me.cb_Log_A_0.Location = New System.Drawing.Point(329, 9)
        Me.cb_Log_A_0.Name = "cb_Log_A_0"
        Me.cb_Log_A_0.Size = New System.Drawing.Size(44, 17)
        Me.cb_Log_A_0.TabIndex = 18
        Me.cb_Log_A_0.Text = "Log"
        Me.cb_Log_A_0.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(274, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Current"
        '
        'LblSetpoint_A_0
        '
        Me.LblSetpoint_A_0.AutoSize = True
        Me.LblSetpoint_A_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblSetpoint_A_0.Location = New System.Drawing.Point(184, 25)
        Me.LblSetpoint_A_0.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblSetpoint_A_0.Name = "LblSetpoint_A_0"
        Me.LblSetpoint_A_0.Size = New System.Drawing.Size(76, 15)
        Me.LblSetpoint_A_0.TabIndex = 3
        Me.LblSetpoint_A_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(184, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Voltage to set"
        '
        'chkOutputEnable_A_0
        '
        Me.chkOutputEnable_A_0.AutoSize = True
        Me.chkOutputEnable_A_0.Location = New System.Drawing.Point(10, METER_BITS)
        Me.chkOutputEnable_A_0.Name = "chkOutputEnable_A_0"
        Me.chkOutputEnable_A_0.Size = New System.Drawing.Size(94, 17)
        Me.chkOutputEnable_A_0.TabIndex = 8
        Me.chkOutputEnable_A_0.Text = "Output Enable"
        Me.chkOutputEnable_A_0.UseVisualStyleBackColor = True
        '
        'scrollSetpoint_A_0
        '
        Me.scrollSetpoint_A_0.LargeChange = 500
        Me.scrollSetpoint_A_0.Location = New System.Drawing.Point(5, 45)
        Me.scrollSetpoint_A_0.Maximum = 5000
        Me.scrollSetpoint_A_0.Name = "scrollSetpoint_A_0"
        Me.scrollSetpoint_A_0.Size = New System.Drawing.Size(409, 19)
        Me.scrollSetpoint_A_0.TabIndex = 0
        '
        'TmrScrollIdle
        '
        Me.TmrScrollIdle.Interval = 50
        '
        'BtnResetSystem
        '
        Me.BtnResetSystem.Enabled = False
        Me.BtnResetSystem.Location = New System.Drawing.Point(180, 11)
        Me.BtnResetSystem.Name = "BtnResetSystem"
        Me.BtnResetSystem.Size = New System.Drawing.Size(51, 28)
        Me.BtnResetSystem.TabIndex = 19
        Me.BtnResetSystem.Text = "Reset"
        Me.BtnResetSystem.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.BtnAbout)
        Me.GroupBox6.Controls.Add(Me.ComPortList)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.BtnOpenCloseSys)
        Me.GroupBox6.Controls.Add(Me.BtnResetSystem)
        Me.GroupBox6.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(366, 43)
        Me.GroupBox6.TabIndex = 36
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "System Select"
        '
        'BtnAbout
        '
        Me.BtnAbout.Location = New System.Drawing.Point(285, 14)
        Me.BtnAbout.Name = "BtnAbout"
        Me.BtnAbout.Size = New System.Drawing.Size(75, METER_BITS)
        Me.BtnAbout.TabIndex = 20
        Me.BtnAbout.Text = "About"
        Me.BtnAbout.UseVisualStyleBackColor = True
        '
        'ComPortList
        '
        Me.ComPortList.FormattingEnabled = True
        Me.ComPortList.Location = New System.Drawing.Point(8, 16)
        Me.ComPortList.Name = "ComPortList"
        Me.ComPortList.Size = New System.Drawing.Size(77, 21)
        Me.ComPortList.Sorted = True
        Me.ComPortList.TabIndex = 20
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(89, 19)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 13)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Port :"
        '
        'PnlSystem
        '
        Me.PnlSystem.Controls.Add(Me.Grp_Corona_A_1)
        Me.PnlSystem.Controls.Add(Me.Grp_Corona_A_0)
        Me.PnlSystem.Controls.Add(Me.Grp_F_1)
        Me.PnlSystem.Controls.Add(Me.Grp_B_1)
        Me.PnlSystem.Controls.Add(Me.Grp_A_1)
        Me.PnlSystem.Controls.Add(Me.Grp_F_0)
        Me.PnlSystem.Controls.Add(Me.Grp_B_0)
        Me.PnlSystem.Controls.Add(Me.GroupBox4)
        Me.PnlSystem.Controls.Add(Me.Grp_A_0)
        Me.PnlSystem.Enabled = False
        Me.PnlSystem.Location = New System.Drawing.Point(0, 54)
        Me.PnlSystem.Name = "PnlSystem"
        Me.PnlSystem.Size = New System.Drawing.Size(860, 390)
        Me.PnlSystem.TabIndex = 37
        '
        'Grp_Corona_A_1
        '
        Me.Grp_Corona_A_1.Controls.Add(Me.pb_Corona_A_1)
        Me.Grp_Corona_A_1.Location = New System.Drawing.Point(428, 343)
        Me.Grp_Corona_A_1.Name = "Grp_Corona_A_1"
        Me.Grp_Corona_A_1.Size = New System.Drawing.Size(419, 39)
        Me.Grp_Corona_A_1.TabIndex = 46
        Me.Grp_Corona_A_1.TabStop = False
        Me.Grp_Corona_A_1.Text = "Corona detector"
        Me.Grp_Corona_A_1.Visible = False
        '
        'pb_Corona_A_1
        '
        Me.pb_Corona_A_1.Location = New System.Drawing.Point(14, 18)
        Me.pb_Corona_A_1.Maximum = 1000
        Me.pb_Corona_A_1.Name = "pb_Corona_A_1"
        Me.pb_Corona_A_1.Size = New System.Drawing.Size(390, 10)
        Me.pb_Corona_A_1.TabIndex = 44
        '
        'Grp_Corona_A_0
        '
        Me.Grp_Corona_A_0.Controls.Add(Me.pb_Corona_A_0)
        Me.Grp_Corona_A_0.Location = New System.Drawing.Point(5, 343)
        Me.Grp_Corona_A_0.Name = "Grp_Corona_A_0"
        Me.Grp_Corona_A_0.Size = New System.Drawing.Size(419, 39)
        Me.Grp_Corona_A_0.TabIndex = 45
        Me.Grp_Corona_A_0.TabStop = False
        Me.Grp_Corona_A_0.Text = "Corona detector"
        '
        'pb_Corona_A_0
        '
        Me.pb_Corona_A_0.Location = New System.Drawing.Point(14, 18)
        Me.pb_Corona_A_0.Maximum = 1000
        Me.pb_Corona_A_0.Name = "pb_Corona_A_0"
        Me.pb_Corona_A_0.Size = New System.Drawing.Size(390, 10)
        Me.pb_Corona_A_0.TabIndex = 44
        '
        'Grp_F_1
        '
        Me.Grp_F_1.Controls.Add(Me.cb_Log_F_1)
        Me.Grp_F_1.Controls.Add(Me.Label17)
        Me.Grp_F_1.Controls.Add(Me.ChkValidDevConfig_F_1)
        Me.Grp_F_1.Controls.Add(Me.LblTMeter_F_1)
        Me.Grp_F_1.Controls.Add(Me.Label24)
        Me.Grp_F_1.Controls.Add(Me.LblSetpoint_F_1)
        Me.Grp_F_1.Controls.Add(Me.Label28)
        Me.Grp_F_1.Controls.Add(Me.LblIMeterUnits_F_1)
        Me.Grp_F_1.Controls.Add(Me.Label30)
        Me.Grp_F_1.Controls.Add(Me.LblIMeter_F_1)
        Me.Grp_F_1.Controls.Add(Me.chkOutputEnable_F_1)
        Me.Grp_F_1.Controls.Add(Me.scrollSetpoint_F_1)
        Me.Grp_F_1.Controls.Add(Me.chkMeterScan_F_1)
        Me.Grp_F_1.Controls.Add(Me.LblVMeter_F_1)
        Me.Grp_F_1.Location = New System.Drawing.Point(428, 254)
        Me.Grp_F_1.Name = "Grp_F_1"
        Me.Grp_F_1.Size = New System.Drawing.Size(419, 87)
        Me.Grp_F_1.TabIndex = 43
        Me.Grp_F_1.TabStop = False
        Me.Grp_F_1.Text = "Fillament 2"
        Me.Grp_F_1.Visible = False
        '
        'cb_Log_F_1
        '
        Me.cb_Log_F_1.AutoSize = True
        Me.cb_Log_F_1.Location = New System.Drawing.Point(329, 9)
        Me.cb_Log_F_1.Name = "cb_Log_F_1"
        Me.cb_Log_F_1.Size = New System.Drawing.Size(44, 17)
        Me.cb_Log_F_1.TabIndex = 21
        Me.cb_Log_F_1.Text = "Log"
        Me.cb_Log_F_1.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(274, 69)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(41, 13)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "Current"
        '
        'ChkValidDevConfig_F_1
        '
        Me.ChkValidDevConfig_F_1.AutoSize = True
        Me.ChkValidDevConfig_F_1.Enabled = False
        Me.ChkValidDevConfig_F_1.Location = New System.Drawing.Point(107, METER_BITS)
        Me.ChkValidDevConfig_F_1.Name = "ChkValidDevConfig_F_1"
        Me.ChkValidDevConfig_F_1.Size = New System.Drawing.Size(49, 17)
        Me.ChkValidDevConfig_F_1.TabIndex = 8
        Me.ChkValidDevConfig_F_1.Text = "Valid"
        Me.ChkValidDevConfig_F_1.UseVisualStyleBackColor = True
        '
        'LblTMeter_F_1
        '
        Me.LblTMeter_F_1.AutoSize = True
        Me.LblTMeter_F_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTMeter_F_1.Location = New System.Drawing.Point(189, 69)
        Me.LblTMeter_F_1.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblTMeter_F_1.Name = "LblTMeter_F_1"
        Me.LblTMeter_F_1.Size = New System.Drawing.Size(76, 15)
        Me.LblTMeter_F_1.TabIndex = 3
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(169, 69)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(18, 13)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "°C"
        '
        'LblSetpoint_F_1
        '
        Me.LblSetpoint_F_1.AutoSize = True
        Me.LblSetpoint_F_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblSetpoint_F_1.Location = New System.Drawing.Point(184, 25)
        Me.LblSetpoint_F_1.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblSetpoint_F_1.Name = "LblSetpoint_F_1"
        Me.LblSetpoint_F_1.Size = New System.Drawing.Size(76, 15)
        Me.LblSetpoint_F_1.TabIndex = 3
        Me.LblSetpoint_F_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(184, 9)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(70, 13)
        Me.Label28.TabIndex = 10
        Me.Label28.Text = "Current to set"
        '
        'LblIMeterUnits_F_1
        '
        Me.LblIMeterUnits_F_1.AutoSize = True
        Me.LblIMeterUnits_F_1.Location = New System.Drawing.Point(398, 69)
        Me.LblIMeterUnits_F_1.Name = "LblIMeterUnits_F_1"
        Me.LblIMeterUnits_F_1.Size = New System.Drawing.Size(14, 13)
        Me.LblIMeterUnits_F_1.TabIndex = 8
        Me.LblIMeterUnits_F_1.Text = "A"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(7, 69)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(72, 13)
        Me.Label30.TabIndex = 7
        Me.Label30.Text = "Voltage meter"
        '
        'LblIMeter_F_1
        '
        Me.LblIMeter_F_1.AutoSize = True
        Me.LblIMeter_F_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblIMeter_F_1.Location = New System.Drawing.Point(319, 69)
        Me.LblIMeter_F_1.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblIMeter_F_1.Name = "LblIMeter_F_1"
        Me.LblIMeter_F_1.Size = New System.Drawing.Size(76, 15)
        Me.LblIMeter_F_1.TabIndex = 3
        '
        'chkOutputEnable_F_1
        '
        Me.chkOutputEnable_F_1.AutoSize = True
        Me.chkOutputEnable_F_1.Location = New System.Drawing.Point(10, METER_BITS)
        Me.chkOutputEnable_F_1.Name = "chkOutputEnable_F_1"
        Me.chkOutputEnable_F_1.Size = New System.Drawing.Size(94, 17)
        Me.chkOutputEnable_F_1.TabIndex = 8
        Me.chkOutputEnable_F_1.Text = "Output Enable"
        Me.chkOutputEnable_F_1.UseVisualStyleBackColor = True
        '
        'scrollSetpoint_F_1
        '
        Me.scrollSetpoint_F_1.LargeChange = 500
        Me.scrollSetpoint_F_1.Location = New System.Drawing.Point(5, 45)
        Me.scrollSetpoint_F_1.Maximum = 5000
        Me.scrollSetpoint_F_1.Name = "scrollSetpoint_F_1"
        Me.scrollSetpoint_F_1.Size = New System.Drawing.Size(409, 19)
        Me.scrollSetpoint_F_1.TabIndex = 0
        '
        'chkMeterScan_F_1
        '
        Me.chkMeterScan_F_1.AutoSize = True
        Me.chkMeterScan_F_1.Checked = True
        Me.chkMeterScan_F_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMeterScan_F_1.Location = New System.Drawing.Point(329, 27)
        Me.chkMeterScan_F_1.Name = "chkMeterScan_F_1"
        Me.chkMeterScan_F_1.Size = New System.Drawing.Size(89, 17)
        Me.chkMeterScan_F_1.TabIndex = 6
        Me.chkMeterScan_F_1.Text = "Meter Enable"
        Me.chkMeterScan_F_1.UseVisualStyleBackColor = True
        '
        'LblVMeter_F_1
        '
        Me.LblVMeter_F_1.AutoSize = True
        Me.LblVMeter_F_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblVMeter_F_1.Location = New System.Drawing.Point(79, 69)
        Me.LblVMeter_F_1.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblVMeter_F_1.Name = "LblVMeter_F_1"
        Me.LblVMeter_F_1.Size = New System.Drawing.Size(76, 15)
        Me.LblVMeter_F_1.TabIndex = 3
        '
        'Grp_B_1
        '
        Me.Grp_B_1.Controls.Add(Me.cb_Log_B_1)
        Me.Grp_B_1.Controls.Add(Me.Label11)
        Me.Grp_B_1.Controls.Add(Me.ChkValidDevConfig_B_1)
        Me.Grp_B_1.Controls.Add(Me.LblTMeter_B_1)
        Me.Grp_B_1.Controls.Add(Me.Label19)
        Me.Grp_B_1.Controls.Add(Me.LblSetpoint_B_1)
        Me.Grp_B_1.Controls.Add(Me.Label23)
        Me.Grp_B_1.Controls.Add(Me.LblIMeterUnits_B_1)
        Me.Grp_B_1.Controls.Add(Me.Label26)
        Me.Grp_B_1.Controls.Add(Me.LblIMeter_B_1)
        Me.Grp_B_1.Controls.Add(Me.chkOutputEnable_B_1)
        Me.Grp_B_1.Controls.Add(Me.scrollSetpoint_B_1)
        Me.Grp_B_1.Controls.Add(Me.chkMeterScan_B_1)
        Me.Grp_B_1.Controls.Add(Me.LblVMeter_B_1)
        Me.Grp_B_1.Location = New System.Drawing.Point(428, 162)
        Me.Grp_B_1.Name = "Grp_B_1"
        Me.Grp_B_1.Size = New System.Drawing.Size(419, 87)
        Me.Grp_B_1.TabIndex = 42
        Me.Grp_B_1.TabStop = False
        Me.Grp_B_1.Text = "Bias 2"
        Me.Grp_B_1.Visible = False
        '
        'cb_Log_B_1
        '
        Me.cb_Log_B_1.AutoSize = True
        Me.cb_Log_B_1.Location = New System.Drawing.Point(329, 9)
        Me.cb_Log_B_1.Name = "cb_Log_B_1"
        Me.cb_Log_B_1.Size = New System.Drawing.Size(44, 17)
        Me.cb_Log_B_1.TabIndex = 20
        Me.cb_Log_B_1.Text = "Log"
        Me.cb_Log_B_1.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(274, 69)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 13)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "Current"
        '
        'ChkValidDevConfig_B_1
        '
        Me.ChkValidDevConfig_B_1.AutoSize = True
        Me.ChkValidDevConfig_B_1.Enabled = False
        Me.ChkValidDevConfig_B_1.Location = New System.Drawing.Point(107, METER_BITS)
        Me.ChkValidDevConfig_B_1.Name = "ChkValidDevConfig_B_1"
        Me.ChkValidDevConfig_B_1.Size = New System.Drawing.Size(49, 17)
        Me.ChkValidDevConfig_B_1.TabIndex = 8
        Me.ChkValidDevConfig_B_1.Text = "Valid"
        Me.ChkValidDevConfig_B_1.UseVisualStyleBackColor = True
        '
        'LblTMeter_B_1
        '
        Me.LblTMeter_B_1.AutoSize = True
        Me.LblTMeter_B_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTMeter_B_1.Location = New System.Drawing.Point(189, 69)
        Me.LblTMeter_B_1.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblTMeter_B_1.Name = "LblTMeter_B_1"
        Me.LblTMeter_B_1.Size = New System.Drawing.Size(76, 15)
        Me.LblTMeter_B_1.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(169, 69)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(18, 13)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "°C"
        '
        'LblSetpoint_B_1
        '
        Me.LblSetpoint_B_1.AutoSize = True
        Me.LblSetpoint_B_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblSetpoint_B_1.Location = New System.Drawing.Point(184, 25)
        Me.LblSetpoint_B_1.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblSetpoint_B_1.Name = "LblSetpoint_B_1"
        Me.LblSetpoint_B_1.Size = New System.Drawing.Size(76, 15)
        Me.LblSetpoint_B_1.TabIndex = 3
        Me.LblSetpoint_B_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(184, 9)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(72, 13)
        Me.Label23.TabIndex = 10
        Me.Label23.Text = "Voltage to set"
        '
        'LblIMeterUnits_B_1
        '
        Me.LblIMeterUnits_B_1.AutoSize = True
        Me.LblIMeterUnits_B_1.Location = New System.Drawing.Point(398, 69)
        Me.LblIMeterUnits_B_1.Name = "LblIMeterUnits_B_1"
        Me.LblIMeterUnits_B_1.Size = New System.Drawing.Size(14, 13)
        Me.LblIMeterUnits_B_1.TabIndex = 8
        Me.LblIMeterUnits_B_1.Text = "A"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(7, 69)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 13)
        Me.Label26.TabIndex = 7
        Me.Label26.Text = "Voltage meter"
        '
        'LblIMeter_B_1
        '
        Me.LblIMeter_B_1.AutoSize = True
        Me.LblIMeter_B_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblIMeter_B_1.Location = New System.Drawing.Point(319, 69)
        Me.LblIMeter_B_1.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblIMeter_B_1.Name = "LblIMeter_B_1"
        Me.LblIMeter_B_1.Size = New System.Drawing.Size(76, 15)
        Me.LblIMeter_B_1.TabIndex = 3
        '
        'chkOutputEnable_B_1
        '
        Me.chkOutputEnable_B_1.AutoSize = True
        Me.chkOutputEnable_B_1.Location = New System.Drawing.Point(10, METER_BITS)
        Me.chkOutputEnable_B_1.Name = "chkOutputEnable_B_1"
        Me.chkOutputEnable_B_1.Size = New System.Drawing.Size(94, 17)
        Me.chkOutputEnable_B_1.TabIndex = 8
        Me.chkOutputEnable_B_1.Text = "Output Enable"
        Me.chkOutputEnable_B_1.UseVisualStyleBackColor = True
        '
        'scrollSetpoint_B_1
        '
        Me.scrollSetpoint_B_1.LargeChange = 500
        Me.scrollSetpoint_B_1.Location = New System.Drawing.Point(5, 45)
        Me.scrollSetpoint_B_1.Maximum = 5000
        Me.scrollSetpoint_B_1.Name = "scrollSetpoint_B_1"
        Me.scrollSetpoint_B_1.Size = New System.Drawing.Size(409, 19)
        Me.scrollSetpoint_B_1.TabIndex = 0
        '
        'chkMeterScan_B_1
        '
        Me.chkMeterScan_B_1.AutoSize = True
        Me.chkMeterScan_B_1.Checked = True
        Me.chkMeterScan_B_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMeterScan_B_1.Location = New System.Drawing.Point(329, 27)
        Me.chkMeterScan_B_1.Name = "chkMeterScan_B_1"
        Me.chkMeterScan_B_1.Size = New System.Drawing.Size(89, 17)
        Me.chkMeterScan_B_1.TabIndex = 6
        Me.chkMeterScan_B_1.Text = "Meter Enable"
        Me.chkMeterScan_B_1.UseVisualStyleBackColor = True
        '
        'LblVMeter_B_1
        '
        Me.LblVMeter_B_1.AutoSize = True
        Me.LblVMeter_B_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblVMeter_B_1.Location = New System.Drawing.Point(79, 69)
        Me.LblVMeter_B_1.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblVMeter_B_1.Name = "LblVMeter_B_1"
        Me.LblVMeter_B_1.Size = New System.Drawing.Size(76, 15)
        Me.LblVMeter_B_1.TabIndex = 3
        '
        'Grp_A_1
        '
        Me.Grp_A_1.Controls.Add(Me.cb_Log_A_1)
        Me.Grp_A_1.Controls.Add(Me.Label7)
        Me.Grp_A_1.Controls.Add(Me.ChkValidDevConfig_A_1)
        Me.Grp_A_1.Controls.Add(Me.LblTMeter_A_1)
        Me.Grp_A_1.Controls.Add(Me.Label15)
        Me.Grp_A_1.Controls.Add(Me.LblSetpoint_A_1)
        Me.Grp_A_1.Controls.Add(Me.Label18)
        Me.Grp_A_1.Controls.Add(Me.LblIMeterUnits_A_1)
        Me.Grp_A_1.Controls.Add(Me.Label20)
        Me.Grp_A_1.Controls.Add(Me.LblIMeter_A_1)
        Me.Grp_A_1.Controls.Add(Me.chkOutputEnable_A_1)
        Me.Grp_A_1.Controls.Add(Me.scrollSetpoint_A_1)
        Me.Grp_A_1.Controls.Add(Me.chkMeterScan_A_1)
        Me.Grp_A_1.Controls.Add(Me.LblVMeter_A_1)
        Me.Grp_A_1.Location = New System.Drawing.Point(428, 70)
        Me.Grp_A_1.Name = "Grp_A_1"
        Me.Grp_A_1.Size = New System.Drawing.Size(419, 87)
        Me.Grp_A_1.TabIndex = 18
        Me.Grp_A_1.TabStop = False
        Me.Grp_A_1.Text = "Accelerator 2"
        Me.Grp_A_1.Visible = False
        '
        'cb_Log_A_1
        '
        Me.cb_Log_A_1.AutoSize = True
        Me.cb_Log_A_1.Location = New System.Drawing.Point(329, 9)
        Me.cb_Log_A_1.Name = "cb_Log_A_1"
        Me.cb_Log_A_1.Size = New System.Drawing.Size(44, 17)
        Me.cb_Log_A_1.TabIndex = 19
        Me.cb_Log_A_1.Text = "Log"
        Me.cb_Log_A_1.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(274, 69)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Current"
        '
        'ChkValidDevConfig_A_1
        '
        Me.ChkValidDevConfig_A_1.AutoSize = True
        Me.ChkValidDevConfig_A_1.Enabled = False
        Me.ChkValidDevConfig_A_1.Location = New System.Drawing.Point(107, METER_BITS)
        Me.ChkValidDevConfig_A_1.Name = "ChkValidDevConfig_A_1"
        Me.ChkValidDevConfig_A_1.Size = New System.Drawing.Size(49, 17)
        Me.ChkValidDevConfig_A_1.TabIndex = 8
        Me.ChkValidDevConfig_A_1.Text = "Valid"
        Me.ChkValidDevConfig_A_1.UseVisualStyleBackColor = True
        '
        'LblTMeter_A_1
        '
        Me.LblTMeter_A_1.AutoSize = True
        Me.LblTMeter_A_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTMeter_A_1.Location = New System.Drawing.Point(189, 69)
        Me.LblTMeter_A_1.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblTMeter_A_1.Name = "LblTMeter_A_1"
        Me.LblTMeter_A_1.Size = New System.Drawing.Size(76, 15)
        Me.LblTMeter_A_1.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(169, 69)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(18, 13)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "°C"
        '
        'LblSetpoint_A_1
        '
        Me.LblSetpoint_A_1.AutoSize = True
        Me.LblSetpoint_A_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblSetpoint_A_1.Location = New System.Drawing.Point(184, 25)
        Me.LblSetpoint_A_1.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblSetpoint_A_1.Name = "LblSetpoint_A_1"
        Me.LblSetpoint_A_1.Size = New System.Drawing.Size(76, 15)
        Me.LblSetpoint_A_1.TabIndex = 3
        Me.LblSetpoint_A_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(184, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 13)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "Voltage to set"
        '
        'LblIMeterUnits_A_1
        '
        Me.LblIMeterUnits_A_1.AutoSize = True
        Me.LblIMeterUnits_A_1.Location = New System.Drawing.Point(398, 69)
        Me.LblIMeterUnits_A_1.Name = "LblIMeterUnits_A_1"
        Me.LblIMeterUnits_A_1.Size = New System.Drawing.Size(14, 13)
        Me.LblIMeterUnits_A_1.TabIndex = 8
        Me.LblIMeterUnits_A_1.Text = "A"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(7, 69)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 13)
        Me.Label20.TabIndex = 7
        Me.Label20.Text = "Voltage meter"
        '
        'LblIMeter_A_1
        '
        Me.LblIMeter_A_1.AutoSize = True
        Me.LblIMeter_A_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblIMeter_A_1.Location = New System.Drawing.Point(319, 69)
        Me.LblIMeter_A_1.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblIMeter_A_1.Name = "LblIMeter_A_1"
        Me.LblIMeter_A_1.Size = New System.Drawing.Size(76, 15)
        Me.LblIMeter_A_1.TabIndex = 3
        '
        'chkOutputEnable_A_1
        '
        Me.chkOutputEnable_A_1.AutoSize = True
        Me.chkOutputEnable_A_1.Location = New System.Drawing.Point(10, METER_BITS)
        Me.chkOutputEnable_A_1.Name = "chkOutputEnable_A_1"
        Me.chkOutputEnable_A_1.Size = New System.Drawing.Size(94, 17)
        Me.chkOutputEnable_A_1.TabIndex = 8
        Me.chkOutputEnable_A_1.Text = "Output Enable"
        Me.chkOutputEnable_A_1.UseVisualStyleBackColor = True
        '
        'scrollSetpoint_A_1
        '
        Me.scrollSetpoint_A_1.LargeChange = 500
        Me.scrollSetpoint_A_1.Location = New System.Drawing.Point(5, 45)
        Me.scrollSetpoint_A_1.Maximum = 5000
        Me.scrollSetpoint_A_1.Name = "scrollSetpoint_A_1"
        Me.scrollSetpoint_A_1.Size = New System.Drawing.Size(409, 19)
        Me.scrollSetpoint_A_1.TabIndex = 0
        '
        'chkMeterScan_A_1
        '
        Me.chkMeterScan_A_1.AutoSize = True
        Me.chkMeterScan_A_1.Checked = True
        Me.chkMeterScan_A_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMeterScan_A_1.Location = New System.Drawing.Point(329, 27)
        Me.chkMeterScan_A_1.Name = "chkMeterScan_A_1"
        Me.chkMeterScan_A_1.Size = New System.Drawing.Size(89, 17)
        Me.chkMeterScan_A_1.TabIndex = 6
        Me.chkMeterScan_A_1.Text = "Meter Enable"
        Me.chkMeterScan_A_1.UseVisualStyleBackColor = True
        '
        'LblVMeter_A_1
        '
        Me.LblVMeter_A_1.AutoSize = True
        Me.LblVMeter_A_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblVMeter_A_1.Location = New System.Drawing.Point(79, 69)
        Me.LblVMeter_A_1.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblVMeter_A_1.Name = "LblVMeter_A_1"
        Me.LblVMeter_A_1.Size = New System.Drawing.Size(76, 15)
        Me.LblVMeter_A_1.TabIndex = 3
        '
        'Grp_F_0
        '
        Me.Grp_F_0.Controls.Add(Me.cb_Log_F_0)
        Me.Grp_F_0.Controls.Add(Me.Label6)
        Me.Grp_F_0.Controls.Add(Me.ChkValidDevConfig_F_0)
        Me.Grp_F_0.Controls.Add(Me.LblTMeter_F_0)
        Me.Grp_F_0.Controls.Add(Me.Label9)
        Me.Grp_F_0.Controls.Add(Me.LblSetpoint_F_0)
        Me.Grp_F_0.Controls.Add(Me.Label14)
        Me.Grp_F_0.Controls.Add(Me.LblIMeterUnits_F_0)
        Me.Grp_F_0.Controls.Add(Me.Label16)
        Me.Grp_F_0.Controls.Add(Me.LblIMeter_F_0)
        Me.Grp_F_0.Controls.Add(Me.chkOutputEnable_F_0)
        Me.Grp_F_0.Controls.Add(Me.scrollSetpoint_F_0)
        Me.Grp_F_0.Controls.Add(Me.chkMeterScan_F_0)
        Me.Grp_F_0.Controls.Add(Me.LblVMeter_F_0)
        Me.Grp_F_0.Location = New System.Drawing.Point(6, 254)
        Me.Grp_F_0.Name = "Grp_F_0"
        Me.Grp_F_0.Size = New System.Drawing.Size(419, 87)
        Me.Grp_F_0.TabIndex = 42
        Me.Grp_F_0.TabStop = False
        Me.Grp_F_0.Text = "Fillament 1"
        '
        'cb_Log_F_0
        '
        Me.cb_Log_F_0.AutoSize = True
        Me.cb_Log_F_0.Location = New System.Drawing.Point(329, 9)
        Me.cb_Log_F_0.Name = "cb_Log_F_0"
        Me.cb_Log_F_0.Size = New System.Drawing.Size(44, 17)
        Me.cb_Log_F_0.TabIndex = 39
        Me.cb_Log_F_0.Text = "Log"
        Me.cb_Log_F_0.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(274, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Current"
        '
        'ChkValidDevConfig_F_0
        '
        Me.ChkValidDevConfig_F_0.AutoSize = True
        Me.ChkValidDevConfig_F_0.Enabled = False
        Me.ChkValidDevConfig_F_0.Location = New System.Drawing.Point(107, METER_BITS)
        Me.ChkValidDevConfig_F_0.Name = "ChkValidDevConfig_F_0"
        Me.ChkValidDevConfig_F_0.Size = New System.Drawing.Size(49, 17)
        Me.ChkValidDevConfig_F_0.TabIndex = 8
        Me.ChkValidDevConfig_F_0.Text = "Valid"
        Me.ChkValidDevConfig_F_0.UseVisualStyleBackColor = True
        '
        'LblTMeter_F_0
        '
        Me.LblTMeter_F_0.AutoSize = True
        Me.LblTMeter_F_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTMeter_F_0.Location = New System.Drawing.Point(189, 69)
        Me.LblTMeter_F_0.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblTMeter_F_0.Name = "LblTMeter_F_0"
        Me.LblTMeter_F_0.Size = New System.Drawing.Size(76, 15)
        Me.LblTMeter_F_0.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(169, 69)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(18, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "°C"
        '
        'LblSetpoint_F_0
        '
        Me.LblSetpoint_F_0.AutoSize = True
        Me.LblSetpoint_F_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblSetpoint_F_0.Location = New System.Drawing.Point(184, 25)
        Me.LblSetpoint_F_0.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblSetpoint_F_0.Name = "LblSetpoint_F_0"
        Me.LblSetpoint_F_0.Size = New System.Drawing.Size(76, 15)
        Me.LblSetpoint_F_0.TabIndex = 3
        Me.LblSetpoint_F_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(184, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 13)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "Current to set"
        '
        'LblIMeterUnits_F_0
        '
        Me.LblIMeterUnits_F_0.AutoSize = True
        Me.LblIMeterUnits_F_0.Location = New System.Drawing.Point(398, 69)
        Me.LblIMeterUnits_F_0.Name = "LblIMeterUnits_F_0"
        Me.LblIMeterUnits_F_0.Size = New System.Drawing.Size(14, 13)
        Me.LblIMeterUnits_F_0.TabIndex = 8
        Me.LblIMeterUnits_F_0.Text = "A"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(7, 69)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 13)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "Voltage meter"
        '
        'LblIMeter_F_0
        '
        Me.LblIMeter_F_0.AutoSize = True
        Me.LblIMeter_F_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblIMeter_F_0.Location = New System.Drawing.Point(319, 69)
        Me.LblIMeter_F_0.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblIMeter_F_0.Name = "LblIMeter_F_0"
        Me.LblIMeter_F_0.Size = New System.Drawing.Size(76, 15)
        Me.LblIMeter_F_0.TabIndex = 3
        '
        'chkOutputEnable_F_0
        '
        Me.chkOutputEnable_F_0.AutoSize = True
        Me.chkOutputEnable_F_0.Location = New System.Drawing.Point(10, METER_BITS)
        Me.chkOutputEnable_F_0.Name = "chkOutputEnable_F_0"
        Me.chkOutputEnable_F_0.Size = New System.Drawing.Size(94, 17)
        Me.chkOutputEnable_F_0.TabIndex = 8
        Me.chkOutputEnable_F_0.Text = "Output Enable"
        Me.chkOutputEnable_F_0.UseVisualStyleBackColor = True
        '
        'scrollSetpoint_F_0
        '
        Me.scrollSetpoint_F_0.LargeChange = 500
        Me.scrollSetpoint_F_0.Location = New System.Drawing.Point(5, 45)
        Me.scrollSetpoint_F_0.Maximum = 5000
        Me.scrollSetpoint_F_0.Name = "scrollSetpoint_F_0"
        Me.scrollSetpoint_F_0.Size = New System.Drawing.Size(409, 19)
        Me.scrollSetpoint_F_0.TabIndex = 0
        '
        'chkMeterScan_F_0
        '
        Me.chkMeterScan_F_0.AutoSize = True
        Me.chkMeterScan_F_0.Checked = True
        Me.chkMeterScan_F_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMeterScan_F_0.Location = New System.Drawing.Point(329, 27)
        Me.chkMeterScan_F_0.Name = "chkMeterScan_F_0"
        Me.chkMeterScan_F_0.Size = New System.Drawing.Size(89, 17)
        Me.chkMeterScan_F_0.TabIndex = 6
        Me.chkMeterScan_F_0.Text = "Meter Enable"
        Me.chkMeterScan_F_0.UseVisualStyleBackColor = True
        '
        'LblVMeter_F_0
        '
        Me.LblVMeter_F_0.AutoSize = True
        Me.LblVMeter_F_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblVMeter_F_0.Location = New System.Drawing.Point(79, 69)
        Me.LblVMeter_F_0.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblVMeter_F_0.Name = "LblVMeter_F_0"
        Me.LblVMeter_F_0.Size = New System.Drawing.Size(76, 15)
        Me.LblVMeter_F_0.TabIndex = 3
        '
        'Grp_B_0
        '
        Me.Grp_B_0.Controls.Add(Me.cb_Log_B_0)
        Me.Grp_B_0.Controls.Add(Me.Label5)
        Me.Grp_B_0.Controls.Add(Me.ChkValidDevConfig_B_0)
        Me.Grp_B_0.Controls.Add(Me.LblTMeter_B_0)
        Me.Grp_B_0.Controls.Add(Me.Label8)
        Me.Grp_B_0.Controls.Add(Me.LblSetpoint_B_0)
        Me.Grp_B_0.Controls.Add(Me.Label10)
        Me.Grp_B_0.Controls.Add(Me.LblIMeterUnits_B_0)
        Me.Grp_B_0.Controls.Add(Me.Label12)
        Me.Grp_B_0.Controls.Add(Me.LblIMeter_B_0)
        Me.Grp_B_0.Controls.Add(Me.chkOutputEnable_B_0)
        Me.Grp_B_0.Controls.Add(Me.scrollSetpoint_B_0)
        Me.Grp_B_0.Controls.Add(Me.chkMeterScan_B_0)
        Me.Grp_B_0.Controls.Add(Me.LblVMeter_B_0)
        Me.Grp_B_0.Location = New System.Drawing.Point(6, 162)
        Me.Grp_B_0.Name = "Grp_B_0"
        Me.Grp_B_0.Size = New System.Drawing.Size(419, 87)
        Me.Grp_B_0.TabIndex = 41
        Me.Grp_B_0.TabStop = False
        Me.Grp_B_0.Text = "Bias 1"
        '
        'cb_Log_B_0
        '
        Me.cb_Log_B_0.AutoSize = True
        Me.cb_Log_B_0.Location = New System.Drawing.Point(329, 9)
        Me.cb_Log_B_0.Name = "cb_Log_B_0"
        Me.cb_Log_B_0.Size = New System.Drawing.Size(44, 17)
        Me.cb_Log_B_0.TabIndex = 38
        Me.cb_Log_B_0.Text = "Log"
        Me.cb_Log_B_0.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(274, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Current"
        '
        'ChkValidDevConfig_B_0
        '
        Me.ChkValidDevConfig_B_0.AutoSize = True
        Me.ChkValidDevConfig_B_0.Enabled = False
        Me.ChkValidDevConfig_B_0.Location = New System.Drawing.Point(107, METER_BITS)
        Me.ChkValidDevConfig_B_0.Name = "ChkValidDevConfig_B_0"
        Me.ChkValidDevConfig_B_0.Size = New System.Drawing.Size(49, 17)
        Me.ChkValidDevConfig_B_0.TabIndex = 8
        Me.ChkValidDevConfig_B_0.Text = "Valid"
        Me.ChkValidDevConfig_B_0.UseVisualStyleBackColor = True
        '
        'LblTMeter_B_0
        '
        Me.LblTMeter_B_0.AutoSize = True
        Me.LblTMeter_B_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTMeter_B_0.Location = New System.Drawing.Point(189, 69)
        Me.LblTMeter_B_0.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblTMeter_B_0.Name = "LblTMeter_B_0"
        Me.LblTMeter_B_0.Size = New System.Drawing.Size(76, 15)
        Me.LblTMeter_B_0.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(169, 69)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(18, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "°C"
        '
        'LblSetpoint_B_0
        '
        Me.LblSetpoint_B_0.AutoSize = True
        Me.LblSetpoint_B_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblSetpoint_B_0.Location = New System.Drawing.Point(184, 25)
        Me.LblSetpoint_B_0.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblSetpoint_B_0.Name = "LblSetpoint_B_0"
        Me.LblSetpoint_B_0.Size = New System.Drawing.Size(76, 15)
        Me.LblSetpoint_B_0.TabIndex = 3
        Me.LblSetpoint_B_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(184, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Voltage to set"
        '
        'LblIMeterUnits_B_0
        '
        Me.LblIMeterUnits_B_0.AutoSize = True
        Me.LblIMeterUnits_B_0.Location = New System.Drawing.Point(398, 69)
        Me.LblIMeterUnits_B_0.Name = "LblIMeterUnits_B_0"
        Me.LblIMeterUnits_B_0.Size = New System.Drawing.Size(14, 13)
        Me.LblIMeterUnits_B_0.TabIndex = 8
        Me.LblIMeterUnits_B_0.Text = "A"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 69)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 13)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Voltage meter"
        '
        'LblIMeter_B_0
        '
        Me.LblIMeter_B_0.AutoSize = True
        Me.LblIMeter_B_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblIMeter_B_0.Location = New System.Drawing.Point(319, 69)
        Me.LblIMeter_B_0.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblIMeter_B_0.Name = "LblIMeter_B_0"
        Me.LblIMeter_B_0.Size = New System.Drawing.Size(76, 15)
        Me.LblIMeter_B_0.TabIndex = 3
        '
        'chkOutputEnable_B_0
        '
        Me.chkOutputEnable_B_0.AutoSize = True
        Me.chkOutputEnable_B_0.Location = New System.Drawing.Point(10, METER_BITS)
        Me.chkOutputEnable_B_0.Name = "chkOutputEnable_B_0"
        Me.chkOutputEnable_B_0.Size = New System.Drawing.Size(94, 17)
        Me.chkOutputEnable_B_0.TabIndex = 8
        Me.chkOutputEnable_B_0.Text = "Output Enable"
        Me.chkOutputEnable_B_0.UseVisualStyleBackColor = True
        '
        'scrollSetpoint_B_0
        '
        Me.scrollSetpoint_B_0.LargeChange = 500
        Me.scrollSetpoint_B_0.Location = New System.Drawing.Point(5, 45)
        Me.scrollSetpoint_B_0.Maximum = 5000
        Me.scrollSetpoint_B_0.Name = "scrollSetpoint_B_0"
        Me.scrollSetpoint_B_0.Size = New System.Drawing.Size(409, 19)
        Me.scrollSetpoint_B_0.TabIndex = 0
        '
        'chkMeterScan_B_0
        '
        Me.chkMeterScan_B_0.AutoSize = True
        Me.chkMeterScan_B_0.Checked = True
        Me.chkMeterScan_B_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMeterScan_B_0.Location = New System.Drawing.Point(329, 27)
        Me.chkMeterScan_B_0.Name = "chkMeterScan_B_0"
        Me.chkMeterScan_B_0.Size = New System.Drawing.Size(89, 17)
        Me.chkMeterScan_B_0.TabIndex = 6
        Me.chkMeterScan_B_0.Text = "Meter Enable"
        Me.chkMeterScan_B_0.UseVisualStyleBackColor = True
        '
        'LblVMeter_B_0
        '
        Me.LblVMeter_B_0.AutoSize = True
        Me.LblVMeter_B_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblVMeter_B_0.Location = New System.Drawing.Point(79, 69)
        Me.LblVMeter_B_0.MinimumSize = New System.Drawing.Size(76, 0)
        Me.LblVMeter_B_0.Name = "LblVMeter_B_0"
        Me.LblVMeter_B_0.Size = New System.Drawing.Size(76, 15)
        Me.LblVMeter_B_0.TabIndex = 3
        '
        'Demo_3604_2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(860, 480)
        Me.Controls.Add(Me.PnlSystem)
        Me.Controls.Add(Me.GroupBox6)
        Me.Name = "Demo_3604_2"
        Me.Text = "RENDAREN 3604-2 Demo"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Grp_A_0.ResumeLayout(False)
        Me.Grp_A_0.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.PnlSystem.ResumeLayout(False)
        Me.Grp_Corona_A_1.ResumeLayout(False)
        Me.Grp_Corona_A_0.ResumeLayout(False)
        Me.Grp_F_1.ResumeLayout(False)
        Me.Grp_F_1.PerformLayout()
        Me.Grp_B_1.ResumeLayout(False)
        Me.Grp_B_1.PerformLayout()
        Me.Grp_A_1.ResumeLayout(False)
        Me.Grp_A_1.PerformLayout()
        Me.Grp_F_0.ResumeLayout(False)
        Me.Grp_F_0.PerformLayout()
        Me.Grp_B_0.ResumeLayout(False)
        Me.Grp_B_0.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
