Partial Class frmAdvancedSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdvancedSettings))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.WirelessSettings = New System.Windows.Forms.TabPage
        Me.lblErrtbNetworkKey = New System.Windows.Forms.Label
        Me.lblErrcmbSecurity = New System.Windows.Forms.Label
        Me.lblErrtbNetworkName = New System.Windows.Forms.Label
        Me.lblErrtbDeviceName = New System.Windows.Forms.Label
        Me.lblSpaceLoggerName = New System.Windows.Forms.Label
        Me.tbDeviceName = New System.Windows.Forms.TextBox
        Me.tbNetworkName = New System.Windows.Forms.TextBox
        Me.cbCh12 = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cbCh11 = New System.Windows.Forms.CheckBox
        Me.pnlIPSettings = New System.Windows.Forms.Panel
        Me.lblErrtbip_dns2_ = New System.Windows.Forms.Label
        Me.lblErrtbip_dns1_ = New System.Windows.Forms.Label
        Me.tbIPAddr1 = New System.Windows.Forms.TextBox
        Me.lblErrtbip_gateway = New System.Windows.Forms.Label
        Me.lblIPAddr = New System.Windows.Forms.Label
        Me.lblErrtbip_mask = New System.Windows.Forms.Label
        Me.tbIPAddr2 = New System.Windows.Forms.TextBox
        Me.lblErrtbIPAddr = New System.Windows.Forms.Label
        Me.tbIPAddr3 = New System.Windows.Forms.TextBox
        Me.tbIPAddr4 = New System.Windows.Forms.TextBox
        Me.tbip_mask1 = New System.Windows.Forms.TextBox
        Me.tbip_dns1_3 = New System.Windows.Forms.TextBox
        Me.tbip_dns1_4 = New System.Windows.Forms.TextBox
        Me.lbip_dns2 = New System.Windows.Forms.Label
        Me.tbip_dns1_2 = New System.Windows.Forms.TextBox
        Me.lblIPMask = New System.Windows.Forms.Label
        Me.tbip_dns1_1 = New System.Windows.Forms.TextBox
        Me.lbip_dns1 = New System.Windows.Forms.Label
        Me.tbip_dns2_4 = New System.Windows.Forms.TextBox
        Me.llip_gateway = New System.Windows.Forms.Label
        Me.tbip_mask2 = New System.Windows.Forms.TextBox
        Me.tbip_gateway4 = New System.Windows.Forms.TextBox
        Me.tbip_mask3 = New System.Windows.Forms.TextBox
        Me.tbip_dns2_1 = New System.Windows.Forms.TextBox
        Me.tbip_dns2_3 = New System.Windows.Forms.TextBox
        Me.tbip_gateway3 = New System.Windows.Forms.TextBox
        Me.tbip_mask4 = New System.Windows.Forms.TextBox
        Me.tbip_gateway2 = New System.Windows.Forms.TextBox
        Me.tbip_gateway1 = New System.Windows.Forms.TextBox
        Me.tbip_dns2_2 = New System.Windows.Forms.TextBox
        Me.cbCh10 = New System.Windows.Forms.CheckBox
        Me.cmbFixedDynamic = New System.Windows.Forms.ComboBox
        Me.cbCh9 = New System.Windows.Forms.CheckBox
        Me.cbCh8 = New System.Windows.Forms.CheckBox
        Me.lblNetworkName = New System.Windows.Forms.Label
        Me.cmbNetworkType = New System.Windows.Forms.ComboBox
        Me.lblNetworkKey = New System.Windows.Forms.Label
        Me.cbCh7 = New System.Windows.Forms.CheckBox
        Me.lblSecurityType = New System.Windows.Forms.Label
        Me.cbCh6 = New System.Windows.Forms.CheckBox
        Me.lblNetworkType = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbCh5 = New System.Windows.Forms.CheckBox
        Me.cbCh4 = New System.Windows.Forms.CheckBox
        Me.tbNetworkKey = New System.Windows.Forms.TextBox
        Me.rbChannelListDefault = New System.Windows.Forms.RadioButton
        Me.cmbSecurity = New System.Windows.Forms.ComboBox
        Me.cbCh3 = New System.Windows.Forms.CheckBox
        Me.lblWirelessSettings = New System.Windows.Forms.Label
        Me.cbCh2 = New System.Windows.Forms.CheckBox
        Me.lblChannels = New System.Windows.Forms.Label
        Me.rbChannelListRestrict = New System.Windows.Forms.RadioButton
        Me.cbCh1 = New System.Windows.Forms.CheckBox
        Me.SensorSettings = New System.Windows.Forms.TabPage
        Me.cmbSensor = New System.Windows.Forms.ComboBox
        Me.tbDIROffset = New System.Windows.Forms.TextBox
        Me.lblDIROffset = New System.Windows.Forms.Label
        Me.tbHPAOffset = New System.Windows.Forms.TextBox
        Me.lblHPAOffset = New System.Windows.Forms.Label
        Me.tbTBSF = New System.Windows.Forms.TextBox
        Me.lblTBSF = New System.Windows.Forms.Label
        Me.lblSensor = New System.Windows.Forms.Label
        Me.tbAveTime = New System.Windows.Forms.TextBox
        Me.lblAveTime = New System.Windows.Forms.Label
        Me.cmbWSUnits = New System.Windows.Forms.ComboBox
        Me.lblWSUnits = New System.Windows.Forms.Label
        Me.chkLograw = New System.Windows.Forms.CheckBox
        Me.lblLograw = New System.Windows.Forms.Label
        Me.chkLatest = New System.Windows.Forms.CheckBox
        Me.lblLatest = New System.Windows.Forms.Label
        Me.chkNewline = New System.Windows.Forms.CheckBox
        Me.lblNewline = New System.Windows.Forms.Label
        Me.chkLogETX = New System.Windows.Forms.CheckBox
        Me.lblLogETX = New System.Windows.Forms.Label
        Me.chkLogSTX = New System.Windows.Forms.CheckBox
        Me.lblLogSTX = New System.Windows.Forms.Label
        Me.chkTimestamp = New System.Windows.Forms.CheckBox
        Me.lblTimestamp = New System.Windows.Forms.Label
        Me.tbETX = New System.Windows.Forms.TextBox
        Me.lblETX = New System.Windows.Forms.Label
        Me.tbSTX = New System.Windows.Forms.TextBox
        Me.lblSTX = New System.Windows.Forms.Label
        Me.tbPrefix = New System.Windows.Forms.TextBox
        Me.lbl_SensorS_prefix = New System.Windows.Forms.Label
        Me.cmbBaud = New System.Windows.Forms.ComboBox
        Me.lbl_SensorS_baud = New System.Windows.Forms.Label
        Me.InternetSettings = New System.Windows.Forms.TabPage
        Me.lblWSSERVICEURL = New System.Windows.Forms.Label
        Me.tbWSSERVICEURL = New System.Windows.Forms.TextBox
        Me.tbFTPAddress1 = New System.Windows.Forms.TextBox
        Me.tbFTPAddress2 = New System.Windows.Forms.TextBox
        Me.tbFTPAddress3 = New System.Windows.Forms.TextBox
        Me.tbFTPAddress4 = New System.Windows.Forms.TextBox
        Me.tbWSADDR = New System.Windows.Forms.TextBox
        Me.lblWSADDR = New System.Windows.Forms.Label
        Me.tbWSPWD = New System.Windows.Forms.TextBox
        Me.lblWSPWD = New System.Windows.Forms.Label
        Me.tbSNTPUpdate = New System.Windows.Forms.TextBox
        Me.lblSNTPUpdate = New System.Windows.Forms.Label
        Me.lblSNTPEnabled = New System.Windows.Forms.Label
        Me.chkSNTPEnabled = New System.Windows.Forms.CheckBox
        Me.tbSNTPTimezone = New System.Windows.Forms.TextBox
        Me.lblSNTPTimezone = New System.Windows.Forms.Label
        Me.tbSNTPServer = New System.Windows.Forms.TextBox
        Me.lblSNTPServer = New System.Windows.Forms.Label
        Me.tbFTPDir = New System.Windows.Forms.TextBox
        Me.lblFTPDir = New System.Windows.Forms.Label
        Me.lblFTPAddress = New System.Windows.Forms.Label
        Me.tbFTPPassword = New System.Windows.Forms.TextBox
        Me.lblFTPPassword = New System.Windows.Forms.Label
        Me.tbFTPUser = New System.Windows.Forms.TextBox
        Me.lblFTPUser = New System.Windows.Forms.Label
        Me.CustomSettings = New System.Windows.Forms.TabPage
        Me.dgvCustomSettings = New System.Windows.Forms.DataGridView
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.tbLOCATION = New System.Windows.Forms.TextBox
        Me.lblLocation = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.WirelessSettings.SuspendLayout()
        Me.pnlIPSettings.SuspendLayout()
        Me.SensorSettings.SuspendLayout()
        Me.InternetSettings.SuspendLayout()
        Me.CustomSettings.SuspendLayout()
        CType(Me.dgvCustomSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.WirelessSettings)
        Me.TabControl1.Controls.Add(Me.SensorSettings)
        Me.TabControl1.Controls.Add(Me.InternetSettings)
        Me.TabControl1.Controls.Add(Me.CustomSettings)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TabControl1.Location = New System.Drawing.Point(0, 27)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(844, 541)
        Me.TabControl1.TabIndex = 147
        '
        'WirelessSettings
        '
        Me.WirelessSettings.Controls.Add(Me.lblErrtbNetworkKey)
        Me.WirelessSettings.Controls.Add(Me.lblErrcmbSecurity)
        Me.WirelessSettings.Controls.Add(Me.lblErrtbNetworkName)
        Me.WirelessSettings.Controls.Add(Me.lblErrtbDeviceName)
        Me.WirelessSettings.Controls.Add(Me.lblSpaceLoggerName)
        Me.WirelessSettings.Controls.Add(Me.tbDeviceName)
        Me.WirelessSettings.Controls.Add(Me.tbNetworkName)
        Me.WirelessSettings.Controls.Add(Me.cbCh12)
        Me.WirelessSettings.Controls.Add(Me.Label9)
        Me.WirelessSettings.Controls.Add(Me.cbCh11)
        Me.WirelessSettings.Controls.Add(Me.pnlIPSettings)
        Me.WirelessSettings.Controls.Add(Me.cbCh10)
        Me.WirelessSettings.Controls.Add(Me.cmbFixedDynamic)
        Me.WirelessSettings.Controls.Add(Me.cbCh9)
        Me.WirelessSettings.Controls.Add(Me.cbCh8)
        Me.WirelessSettings.Controls.Add(Me.lblNetworkName)
        Me.WirelessSettings.Controls.Add(Me.cmbNetworkType)
        Me.WirelessSettings.Controls.Add(Me.lblNetworkKey)
        Me.WirelessSettings.Controls.Add(Me.cbCh7)
        Me.WirelessSettings.Controls.Add(Me.lblSecurityType)
        Me.WirelessSettings.Controls.Add(Me.cbCh6)
        Me.WirelessSettings.Controls.Add(Me.lblNetworkType)
        Me.WirelessSettings.Controls.Add(Me.Label4)
        Me.WirelessSettings.Controls.Add(Me.cbCh5)
        Me.WirelessSettings.Controls.Add(Me.cbCh4)
        Me.WirelessSettings.Controls.Add(Me.tbNetworkKey)
        Me.WirelessSettings.Controls.Add(Me.rbChannelListDefault)
        Me.WirelessSettings.Controls.Add(Me.cmbSecurity)
        Me.WirelessSettings.Controls.Add(Me.cbCh3)
        Me.WirelessSettings.Controls.Add(Me.lblWirelessSettings)
        Me.WirelessSettings.Controls.Add(Me.cbCh2)
        Me.WirelessSettings.Controls.Add(Me.lblChannels)
        Me.WirelessSettings.Controls.Add(Me.rbChannelListRestrict)
        Me.WirelessSettings.Controls.Add(Me.cbCh1)
        Me.WirelessSettings.Location = New System.Drawing.Point(4, 22)
        Me.WirelessSettings.Name = "WirelessSettings"
        Me.WirelessSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.WirelessSettings.Size = New System.Drawing.Size(836, 515)
        Me.WirelessSettings.TabIndex = 0
        Me.WirelessSettings.Text = "Wireless Settings"
        Me.WirelessSettings.UseVisualStyleBackColor = True
        '
        'lblErrtbNetworkKey
        '
        Me.lblErrtbNetworkKey.AutoSize = True
        Me.lblErrtbNetworkKey.ForeColor = System.Drawing.Color.Red
        Me.lblErrtbNetworkKey.Location = New System.Drawing.Point(373, 134)
        Me.lblErrtbNetworkKey.Name = "lblErrtbNetworkKey"
        Me.lblErrtbNetworkKey.Size = New System.Drawing.Size(39, 13)
        Me.lblErrtbNetworkKey.TabIndex = 68
        Me.lblErrtbNetworkKey.Text = "Label1"
        '
        'lblErrcmbSecurity
        '
        Me.lblErrcmbSecurity.AutoSize = True
        Me.lblErrcmbSecurity.ForeColor = System.Drawing.Color.Red
        Me.lblErrcmbSecurity.Location = New System.Drawing.Point(373, 102)
        Me.lblErrcmbSecurity.Name = "lblErrcmbSecurity"
        Me.lblErrcmbSecurity.Size = New System.Drawing.Size(39, 13)
        Me.lblErrcmbSecurity.TabIndex = 67
        Me.lblErrcmbSecurity.Text = "Label1"
        '
        'lblErrtbNetworkName
        '
        Me.lblErrtbNetworkName.AutoSize = True
        Me.lblErrtbNetworkName.ForeColor = System.Drawing.Color.Red
        Me.lblErrtbNetworkName.Location = New System.Drawing.Point(373, 75)
        Me.lblErrtbNetworkName.Name = "lblErrtbNetworkName"
        Me.lblErrtbNetworkName.Size = New System.Drawing.Size(39, 13)
        Me.lblErrtbNetworkName.TabIndex = 66
        Me.lblErrtbNetworkName.Text = "Label1"
        '
        'lblErrtbDeviceName
        '
        Me.lblErrtbDeviceName.AutoSize = True
        Me.lblErrtbDeviceName.ForeColor = System.Drawing.Color.Red
        Me.lblErrtbDeviceName.Location = New System.Drawing.Point(373, 47)
        Me.lblErrtbDeviceName.Name = "lblErrtbDeviceName"
        Me.lblErrtbDeviceName.Size = New System.Drawing.Size(39, 13)
        Me.lblErrtbDeviceName.TabIndex = 65
        Me.lblErrtbDeviceName.Text = "Label1"
        '
        'lblSpaceLoggerName
        '
        Me.lblSpaceLoggerName.Location = New System.Drawing.Point(15, 46)
        Me.lblSpaceLoggerName.Name = "lblSpaceLoggerName"
        Me.lblSpaceLoggerName.Size = New System.Drawing.Size(184, 17)
        Me.lblSpaceLoggerName.TabIndex = 64
        Me.lblSpaceLoggerName.Text = "Space Logger Name/Reference"
        '
        'tbDeviceName
        '
        Me.tbDeviceName.Location = New System.Drawing.Point(203, 43)
        Me.tbDeviceName.MaxLength = 32
        Me.tbDeviceName.Name = "tbDeviceName"
        Me.tbDeviceName.Size = New System.Drawing.Size(157, 20)
        Me.tbDeviceName.TabIndex = 1
        '
        'tbNetworkName
        '
        Me.tbNetworkName.Location = New System.Drawing.Point(204, 72)
        Me.tbNetworkName.MaxLength = 32
        Me.tbNetworkName.Name = "tbNetworkName"
        Me.tbNetworkName.Size = New System.Drawing.Size(157, 20)
        Me.tbNetworkName.TabIndex = 2
        '
        'cbCh12
        '
        Me.cbCh12.AutoSize = True
        Me.cbCh12.Location = New System.Drawing.Point(322, 239)
        Me.cbCh12.Name = "cbCh12"
        Me.cbCh12.Size = New System.Drawing.Size(38, 17)
        Me.cbCh12.TabIndex = 54
        Me.cbCh12.Text = "12"
        Me.cbCh12.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(363, 263)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(10, 13)
        Me.Label9.TabIndex = 55
        Me.Label9.Text = "-"
        '
        'cbCh11
        '
        Me.cbCh11.AutoSize = True
        Me.cbCh11.Location = New System.Drawing.Point(284, 239)
        Me.cbCh11.Name = "cbCh11"
        Me.cbCh11.Size = New System.Drawing.Size(38, 17)
        Me.cbCh11.TabIndex = 53
        Me.cbCh11.Text = "11"
        Me.cbCh11.UseVisualStyleBackColor = True
        '
        'pnlIPSettings
        '
        Me.pnlIPSettings.Controls.Add(Me.lblErrtbip_dns2_)
        Me.pnlIPSettings.Controls.Add(Me.lblErrtbip_dns1_)
        Me.pnlIPSettings.Controls.Add(Me.tbIPAddr1)
        Me.pnlIPSettings.Controls.Add(Me.lblErrtbip_gateway)
        Me.pnlIPSettings.Controls.Add(Me.lblIPAddr)
        Me.pnlIPSettings.Controls.Add(Me.lblErrtbip_mask)
        Me.pnlIPSettings.Controls.Add(Me.tbIPAddr2)
        Me.pnlIPSettings.Controls.Add(Me.lblErrtbIPAddr)
        Me.pnlIPSettings.Controls.Add(Me.tbIPAddr3)
        Me.pnlIPSettings.Controls.Add(Me.tbIPAddr4)
        Me.pnlIPSettings.Controls.Add(Me.tbip_mask1)
        Me.pnlIPSettings.Controls.Add(Me.tbip_dns1_3)
        Me.pnlIPSettings.Controls.Add(Me.tbip_dns1_4)
        Me.pnlIPSettings.Controls.Add(Me.lbip_dns2)
        Me.pnlIPSettings.Controls.Add(Me.tbip_dns1_2)
        Me.pnlIPSettings.Controls.Add(Me.lblIPMask)
        Me.pnlIPSettings.Controls.Add(Me.tbip_dns1_1)
        Me.pnlIPSettings.Controls.Add(Me.lbip_dns1)
        Me.pnlIPSettings.Controls.Add(Me.tbip_dns2_4)
        Me.pnlIPSettings.Controls.Add(Me.llip_gateway)
        Me.pnlIPSettings.Controls.Add(Me.tbip_mask2)
        Me.pnlIPSettings.Controls.Add(Me.tbip_gateway4)
        Me.pnlIPSettings.Controls.Add(Me.tbip_mask3)
        Me.pnlIPSettings.Controls.Add(Me.tbip_dns2_1)
        Me.pnlIPSettings.Controls.Add(Me.tbip_dns2_3)
        Me.pnlIPSettings.Controls.Add(Me.tbip_gateway3)
        Me.pnlIPSettings.Controls.Add(Me.tbip_mask4)
        Me.pnlIPSettings.Controls.Add(Me.tbip_gateway2)
        Me.pnlIPSettings.Controls.Add(Me.tbip_gateway1)
        Me.pnlIPSettings.Controls.Add(Me.tbip_dns2_2)
        Me.pnlIPSettings.Location = New System.Drawing.Point(54, 332)
        Me.pnlIPSettings.Name = "pnlIPSettings"
        Me.pnlIPSettings.Size = New System.Drawing.Size(698, 152)
        Me.pnlIPSettings.TabIndex = 62
        '
        'lblErrtbip_dns2_
        '
        Me.lblErrtbip_dns2_.AutoSize = True
        Me.lblErrtbip_dns2_.ForeColor = System.Drawing.Color.Red
        Me.lblErrtbip_dns2_.Location = New System.Drawing.Point(312, 119)
        Me.lblErrtbip_dns2_.Name = "lblErrtbip_dns2_"
        Me.lblErrtbip_dns2_.Size = New System.Drawing.Size(39, 13)
        Me.lblErrtbip_dns2_.TabIndex = 70
        Me.lblErrtbip_dns2_.Text = "Label2"
        '
        'lblErrtbip_dns1_
        '
        Me.lblErrtbip_dns1_.AutoSize = True
        Me.lblErrtbip_dns1_.ForeColor = System.Drawing.Color.Red
        Me.lblErrtbip_dns1_.Location = New System.Drawing.Point(312, 93)
        Me.lblErrtbip_dns1_.Name = "lblErrtbip_dns1_"
        Me.lblErrtbip_dns1_.Size = New System.Drawing.Size(39, 13)
        Me.lblErrtbip_dns1_.TabIndex = 69
        Me.lblErrtbip_dns1_.Text = "Label2"
        '
        'tbIPAddr1
        '
        Me.tbIPAddr1.Location = New System.Drawing.Point(148, 10)
        Me.tbIPAddr1.Name = "tbIPAddr1"
        Me.tbIPAddr1.Size = New System.Drawing.Size(35, 20)
        Me.tbIPAddr1.TabIndex = 145
        '
        'lblErrtbip_gateway
        '
        Me.lblErrtbip_gateway.AutoSize = True
        Me.lblErrtbip_gateway.ForeColor = System.Drawing.Color.Red
        Me.lblErrtbip_gateway.Location = New System.Drawing.Point(312, 67)
        Me.lblErrtbip_gateway.Name = "lblErrtbip_gateway"
        Me.lblErrtbip_gateway.Size = New System.Drawing.Size(39, 13)
        Me.lblErrtbip_gateway.TabIndex = 68
        Me.lblErrtbip_gateway.Text = "Label2"
        '
        'lblIPAddr
        '
        Me.lblIPAddr.Location = New System.Drawing.Point(40, 10)
        Me.lblIPAddr.Name = "lblIPAddr"
        Me.lblIPAddr.Size = New System.Drawing.Size(102, 17)
        Me.lblIPAddr.TabIndex = 144
        Me.lblIPAddr.Text = "IP Address"
        Me.lblIPAddr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblErrtbip_mask
        '
        Me.lblErrtbip_mask.AutoSize = True
        Me.lblErrtbip_mask.ForeColor = System.Drawing.Color.Red
        Me.lblErrtbip_mask.Location = New System.Drawing.Point(312, 39)
        Me.lblErrtbip_mask.Name = "lblErrtbip_mask"
        Me.lblErrtbip_mask.Size = New System.Drawing.Size(39, 13)
        Me.lblErrtbip_mask.TabIndex = 67
        Me.lblErrtbip_mask.Text = "Label1"
        '
        'tbIPAddr2
        '
        Me.tbIPAddr2.Location = New System.Drawing.Point(189, 10)
        Me.tbIPAddr2.Name = "tbIPAddr2"
        Me.tbIPAddr2.Size = New System.Drawing.Size(35, 20)
        Me.tbIPAddr2.TabIndex = 146
        '
        'lblErrtbIPAddr
        '
        Me.lblErrtbIPAddr.AutoSize = True
        Me.lblErrtbIPAddr.ForeColor = System.Drawing.Color.Red
        Me.lblErrtbIPAddr.Location = New System.Drawing.Point(312, 13)
        Me.lblErrtbIPAddr.Name = "lblErrtbIPAddr"
        Me.lblErrtbIPAddr.Size = New System.Drawing.Size(39, 13)
        Me.lblErrtbIPAddr.TabIndex = 66
        Me.lblErrtbIPAddr.Text = "Label1"
        '
        'tbIPAddr3
        '
        Me.tbIPAddr3.Location = New System.Drawing.Point(230, 10)
        Me.tbIPAddr3.Name = "tbIPAddr3"
        Me.tbIPAddr3.Size = New System.Drawing.Size(35, 20)
        Me.tbIPAddr3.TabIndex = 147
        '
        'tbIPAddr4
        '
        Me.tbIPAddr4.Location = New System.Drawing.Point(271, 10)
        Me.tbIPAddr4.Name = "tbIPAddr4"
        Me.tbIPAddr4.Size = New System.Drawing.Size(35, 20)
        Me.tbIPAddr4.TabIndex = 148
        '
        'tbip_mask1
        '
        Me.tbip_mask1.Location = New System.Drawing.Point(148, 36)
        Me.tbip_mask1.Name = "tbip_mask1"
        Me.tbip_mask1.Size = New System.Drawing.Size(35, 20)
        Me.tbip_mask1.TabIndex = 111
        '
        'tbip_dns1_3
        '
        Me.tbip_dns1_3.Location = New System.Drawing.Point(230, 90)
        Me.tbip_dns1_3.Name = "tbip_dns1_3"
        Me.tbip_dns1_3.Size = New System.Drawing.Size(35, 20)
        Me.tbip_dns1_3.TabIndex = 132
        '
        'tbip_dns1_4
        '
        Me.tbip_dns1_4.Location = New System.Drawing.Point(271, 90)
        Me.tbip_dns1_4.Name = "tbip_dns1_4"
        Me.tbip_dns1_4.Size = New System.Drawing.Size(35, 20)
        Me.tbip_dns1_4.TabIndex = 133
        '
        'lbip_dns2
        '
        Me.lbip_dns2.Location = New System.Drawing.Point(40, 116)
        Me.lbip_dns2.Name = "lbip_dns2"
        Me.lbip_dns2.Size = New System.Drawing.Size(102, 17)
        Me.lbip_dns2.TabIndex = 19
        Me.lbip_dns2.Text = "DNS 2"
        Me.lbip_dns2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbip_dns1_2
        '
        Me.tbip_dns1_2.Location = New System.Drawing.Point(189, 90)
        Me.tbip_dns1_2.Name = "tbip_dns1_2"
        Me.tbip_dns1_2.Size = New System.Drawing.Size(35, 20)
        Me.tbip_dns1_2.TabIndex = 131
        '
        'lblIPMask
        '
        Me.lblIPMask.Location = New System.Drawing.Point(40, 36)
        Me.lblIPMask.Name = "lblIPMask"
        Me.lblIPMask.Size = New System.Drawing.Size(102, 17)
        Me.lblIPMask.TabIndex = 4
        Me.lblIPMask.Text = "IP Mask"
        Me.lblIPMask.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbip_dns1_1
        '
        Me.tbip_dns1_1.Location = New System.Drawing.Point(148, 90)
        Me.tbip_dns1_1.Name = "tbip_dns1_1"
        Me.tbip_dns1_1.Size = New System.Drawing.Size(35, 20)
        Me.tbip_dns1_1.TabIndex = 130
        '
        'lbip_dns1
        '
        Me.lbip_dns1.Location = New System.Drawing.Point(40, 90)
        Me.lbip_dns1.Name = "lbip_dns1"
        Me.lbip_dns1.Size = New System.Drawing.Size(102, 17)
        Me.lbip_dns1.TabIndex = 14
        Me.lbip_dns1.Text = "DNS 1"
        Me.lbip_dns1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbip_dns2_4
        '
        Me.tbip_dns2_4.Location = New System.Drawing.Point(271, 116)
        Me.tbip_dns2_4.Name = "tbip_dns2_4"
        Me.tbip_dns2_4.Size = New System.Drawing.Size(35, 20)
        Me.tbip_dns2_4.TabIndex = 143
        '
        'llip_gateway
        '
        Me.llip_gateway.Location = New System.Drawing.Point(43, 64)
        Me.llip_gateway.Name = "llip_gateway"
        Me.llip_gateway.Size = New System.Drawing.Size(102, 17)
        Me.llip_gateway.TabIndex = 9
        Me.llip_gateway.Text = "IP Gateway"
        Me.llip_gateway.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbip_mask2
        '
        Me.tbip_mask2.Location = New System.Drawing.Point(189, 36)
        Me.tbip_mask2.Name = "tbip_mask2"
        Me.tbip_mask2.Size = New System.Drawing.Size(35, 20)
        Me.tbip_mask2.TabIndex = 112
        '
        'tbip_gateway4
        '
        Me.tbip_gateway4.Location = New System.Drawing.Point(271, 64)
        Me.tbip_gateway4.Name = "tbip_gateway4"
        Me.tbip_gateway4.Size = New System.Drawing.Size(35, 20)
        Me.tbip_gateway4.TabIndex = 123
        '
        'tbip_mask3
        '
        Me.tbip_mask3.Location = New System.Drawing.Point(230, 36)
        Me.tbip_mask3.Name = "tbip_mask3"
        Me.tbip_mask3.Size = New System.Drawing.Size(35, 20)
        Me.tbip_mask3.TabIndex = 113
        '
        'tbip_dns2_1
        '
        Me.tbip_dns2_1.Location = New System.Drawing.Point(148, 116)
        Me.tbip_dns2_1.Name = "tbip_dns2_1"
        Me.tbip_dns2_1.Size = New System.Drawing.Size(35, 20)
        Me.tbip_dns2_1.TabIndex = 140
        '
        'tbip_dns2_3
        '
        Me.tbip_dns2_3.Location = New System.Drawing.Point(230, 116)
        Me.tbip_dns2_3.Name = "tbip_dns2_3"
        Me.tbip_dns2_3.Size = New System.Drawing.Size(35, 20)
        Me.tbip_dns2_3.TabIndex = 142
        '
        'tbip_gateway3
        '
        Me.tbip_gateway3.Location = New System.Drawing.Point(230, 64)
        Me.tbip_gateway3.Name = "tbip_gateway3"
        Me.tbip_gateway3.Size = New System.Drawing.Size(35, 20)
        Me.tbip_gateway3.TabIndex = 122
        '
        'tbip_mask4
        '
        Me.tbip_mask4.Location = New System.Drawing.Point(271, 36)
        Me.tbip_mask4.Name = "tbip_mask4"
        Me.tbip_mask4.Size = New System.Drawing.Size(35, 20)
        Me.tbip_mask4.TabIndex = 114
        '
        'tbip_gateway2
        '
        Me.tbip_gateway2.Location = New System.Drawing.Point(189, 64)
        Me.tbip_gateway2.Name = "tbip_gateway2"
        Me.tbip_gateway2.Size = New System.Drawing.Size(35, 20)
        Me.tbip_gateway2.TabIndex = 121
        '
        'tbip_gateway1
        '
        Me.tbip_gateway1.Location = New System.Drawing.Point(148, 64)
        Me.tbip_gateway1.Name = "tbip_gateway1"
        Me.tbip_gateway1.Size = New System.Drawing.Size(35, 20)
        Me.tbip_gateway1.TabIndex = 120
        '
        'tbip_dns2_2
        '
        Me.tbip_dns2_2.Location = New System.Drawing.Point(189, 116)
        Me.tbip_dns2_2.Name = "tbip_dns2_2"
        Me.tbip_dns2_2.Size = New System.Drawing.Size(35, 20)
        Me.tbip_dns2_2.TabIndex = 141
        '
        'cbCh10
        '
        Me.cbCh10.AutoSize = True
        Me.cbCh10.Location = New System.Drawing.Point(246, 239)
        Me.cbCh10.Name = "cbCh10"
        Me.cbCh10.Size = New System.Drawing.Size(38, 17)
        Me.cbCh10.TabIndex = 52
        Me.cbCh10.Text = "10"
        Me.cbCh10.UseVisualStyleBackColor = True
        '
        'cmbFixedDynamic
        '
        Me.cmbFixedDynamic.FormattingEnabled = True
        Me.cmbFixedDynamic.ItemHeight = 13
        Me.cmbFixedDynamic.Items.AddRange(New Object() {"Dynamic", "Fixed"})
        Me.cmbFixedDynamic.Location = New System.Drawing.Point(204, 294)
        Me.cmbFixedDynamic.Name = "cmbFixedDynamic"
        Me.cmbFixedDynamic.Size = New System.Drawing.Size(155, 21)
        Me.cmbFixedDynamic.TabIndex = 8
        '
        'cbCh9
        '
        Me.cbCh9.AutoSize = True
        Me.cbCh9.Location = New System.Drawing.Point(208, 239)
        Me.cbCh9.Name = "cbCh9"
        Me.cbCh9.Size = New System.Drawing.Size(32, 17)
        Me.cbCh9.TabIndex = 51
        Me.cbCh9.Text = "9"
        Me.cbCh9.UseVisualStyleBackColor = True
        '
        'cbCh8
        '
        Me.cbCh8.AutoSize = True
        Me.cbCh8.Location = New System.Drawing.Point(322, 218)
        Me.cbCh8.Name = "cbCh8"
        Me.cbCh8.Size = New System.Drawing.Size(32, 17)
        Me.cbCh8.TabIndex = 50
        Me.cbCh8.Text = "8"
        Me.cbCh8.UseVisualStyleBackColor = True
        '
        'lblNetworkName
        '
        Me.lblNetworkName.Location = New System.Drawing.Point(14, 75)
        Me.lblNetworkName.Name = "lblNetworkName"
        Me.lblNetworkName.Size = New System.Drawing.Size(184, 17)
        Me.lblNetworkName.TabIndex = 37
        Me.lblNetworkName.Text = "Network Name"
        '
        'cmbNetworkType
        '
        Me.cmbNetworkType.FormattingEnabled = True
        Me.cmbNetworkType.ItemHeight = 13
        Me.cmbNetworkType.Items.AddRange(New Object() {"Open (No Security)", "WEP", "WPA-PSK Personal", "WPA2-PSK Personal", "WPA or WPA2-PSK Personal"})
        Me.cmbNetworkType.Location = New System.Drawing.Point(204, 262)
        Me.cmbNetworkType.Name = "cmbNetworkType"
        Me.cmbNetworkType.Size = New System.Drawing.Size(155, 21)
        Me.cmbNetworkType.TabIndex = 7
        '
        'lblNetworkKey
        '
        Me.lblNetworkKey.Location = New System.Drawing.Point(14, 131)
        Me.lblNetworkKey.Name = "lblNetworkKey"
        Me.lblNetworkKey.Size = New System.Drawing.Size(187, 16)
        Me.lblNetworkKey.TabIndex = 38
        Me.lblNetworkKey.Text = "Network Key / Phrase"
        '
        'cbCh7
        '
        Me.cbCh7.AutoSize = True
        Me.cbCh7.Location = New System.Drawing.Point(284, 218)
        Me.cbCh7.Name = "cbCh7"
        Me.cbCh7.Size = New System.Drawing.Size(32, 17)
        Me.cbCh7.TabIndex = 49
        Me.cbCh7.Text = "7"
        Me.cbCh7.UseVisualStyleBackColor = True
        '
        'lblSecurityType
        '
        Me.lblSecurityType.Location = New System.Drawing.Point(14, 102)
        Me.lblSecurityType.Name = "lblSecurityType"
        Me.lblSecurityType.Size = New System.Drawing.Size(187, 24)
        Me.lblSecurityType.TabIndex = 34
        Me.lblSecurityType.Text = "Security"
        '
        'cbCh6
        '
        Me.cbCh6.AutoSize = True
        Me.cbCh6.Location = New System.Drawing.Point(246, 218)
        Me.cbCh6.Name = "cbCh6"
        Me.cbCh6.Size = New System.Drawing.Size(32, 17)
        Me.cbCh6.TabIndex = 48
        Me.cbCh6.Text = "6"
        Me.cbCh6.UseVisualStyleBackColor = True
        '
        'lblNetworkType
        '
        Me.lblNetworkType.Location = New System.Drawing.Point(14, 262)
        Me.lblNetworkType.Name = "lblNetworkType"
        Me.lblNetworkType.Size = New System.Drawing.Size(184, 20)
        Me.lblNetworkType.TabIndex = 57
        Me.lblNetworkType.Text = "Network Type"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(14, 294)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(176, 14)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Fixed or dynamic IP address"
        '
        'cbCh5
        '
        Me.cbCh5.AutoSize = True
        Me.cbCh5.Location = New System.Drawing.Point(208, 218)
        Me.cbCh5.Name = "cbCh5"
        Me.cbCh5.Size = New System.Drawing.Size(32, 17)
        Me.cbCh5.TabIndex = 47
        Me.cbCh5.Text = "5"
        Me.cbCh5.UseVisualStyleBackColor = True
        '
        'cbCh4
        '
        Me.cbCh4.AutoSize = True
        Me.cbCh4.Location = New System.Drawing.Point(322, 198)
        Me.cbCh4.Name = "cbCh4"
        Me.cbCh4.Size = New System.Drawing.Size(32, 17)
        Me.cbCh4.TabIndex = 46
        Me.cbCh4.Text = "4"
        Me.cbCh4.UseVisualStyleBackColor = True
        '
        'tbNetworkKey
        '
        Me.tbNetworkKey.Location = New System.Drawing.Point(204, 131)
        Me.tbNetworkKey.MaxLength = 64
        Me.tbNetworkKey.Name = "tbNetworkKey"
        Me.tbNetworkKey.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbNetworkKey.Size = New System.Drawing.Size(157, 20)
        Me.tbNetworkKey.TabIndex = 4
        '
        'rbChannelListDefault
        '
        Me.rbChannelListDefault.AutoSize = True
        Me.rbChannelListDefault.Location = New System.Drawing.Point(108, 169)
        Me.rbChannelListDefault.Name = "rbChannelListDefault"
        Me.rbChannelListDefault.Size = New System.Drawing.Size(85, 17)
        Me.rbChannelListDefault.TabIndex = 5
        Me.rbChannelListDefault.TabStop = True
        Me.rbChannelListDefault.Text = "Default (any)"
        Me.rbChannelListDefault.UseVisualStyleBackColor = True
        '
        'cmbSecurity
        '
        Me.cmbSecurity.FormattingEnabled = True
        Me.cmbSecurity.ItemHeight = 13
        Me.cmbSecurity.Items.AddRange(New Object() {"Open (No Security)", "WEP", "WPA-PSK Personal", "WPA2-PSK Personal", "WPA or WPA2-PSK Personal"})
        Me.cmbSecurity.Location = New System.Drawing.Point(204, 98)
        Me.cmbSecurity.Name = "cmbSecurity"
        Me.cmbSecurity.Size = New System.Drawing.Size(155, 21)
        Me.cmbSecurity.TabIndex = 3
        '
        'cbCh3
        '
        Me.cbCh3.AutoSize = True
        Me.cbCh3.Location = New System.Drawing.Point(284, 198)
        Me.cbCh3.Name = "cbCh3"
        Me.cbCh3.Size = New System.Drawing.Size(32, 17)
        Me.cbCh3.TabIndex = 45
        Me.cbCh3.Text = "3"
        Me.cbCh3.UseVisualStyleBackColor = True
        '
        'lblWirelessSettings
        '
        Me.lblWirelessSettings.AutoSize = True
        Me.lblWirelessSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWirelessSettings.Location = New System.Drawing.Point(14, 10)
        Me.lblWirelessSettings.Name = "lblWirelessSettings"
        Me.lblWirelessSettings.Size = New System.Drawing.Size(109, 13)
        Me.lblWirelessSettings.TabIndex = 60
        Me.lblWirelessSettings.Text = "Wireless Settings:"
        '
        'cbCh2
        '
        Me.cbCh2.AutoSize = True
        Me.cbCh2.Location = New System.Drawing.Point(246, 198)
        Me.cbCh2.Name = "cbCh2"
        Me.cbCh2.Size = New System.Drawing.Size(32, 17)
        Me.cbCh2.TabIndex = 44
        Me.cbCh2.Text = "2"
        Me.cbCh2.UseVisualStyleBackColor = True
        '
        'lblChannels
        '
        Me.lblChannels.Location = New System.Drawing.Point(14, 169)
        Me.lblChannels.Name = "lblChannels"
        Me.lblChannels.Size = New System.Drawing.Size(88, 17)
        Me.lblChannels.TabIndex = 36
        Me.lblChannels.Text = "Channels"
        '
        'rbChannelListRestrict
        '
        Me.rbChannelListRestrict.AutoSize = True
        Me.rbChannelListRestrict.Location = New System.Drawing.Point(108, 194)
        Me.rbChannelListRestrict.Name = "rbChannelListRestrict"
        Me.rbChannelListRestrict.Size = New System.Drawing.Size(76, 17)
        Me.rbChannelListRestrict.TabIndex = 6
        Me.rbChannelListRestrict.TabStop = True
        Me.rbChannelListRestrict.Text = "Restrict to:"
        Me.rbChannelListRestrict.UseVisualStyleBackColor = True
        '
        'cbCh1
        '
        Me.cbCh1.AutoSize = True
        Me.cbCh1.Location = New System.Drawing.Point(208, 198)
        Me.cbCh1.Name = "cbCh1"
        Me.cbCh1.Size = New System.Drawing.Size(32, 17)
        Me.cbCh1.TabIndex = 43
        Me.cbCh1.Text = "1"
        Me.cbCh1.UseVisualStyleBackColor = True
        '
        'SensorSettings
        '
        Me.SensorSettings.Controls.Add(Me.cmbSensor)
        Me.SensorSettings.Controls.Add(Me.tbDIROffset)
        Me.SensorSettings.Controls.Add(Me.lblDIROffset)
        Me.SensorSettings.Controls.Add(Me.tbHPAOffset)
        Me.SensorSettings.Controls.Add(Me.lblHPAOffset)
        Me.SensorSettings.Controls.Add(Me.tbTBSF)
        Me.SensorSettings.Controls.Add(Me.lblTBSF)
        Me.SensorSettings.Controls.Add(Me.lblSensor)
        Me.SensorSettings.Controls.Add(Me.tbAveTime)
        Me.SensorSettings.Controls.Add(Me.lblAveTime)
        Me.SensorSettings.Controls.Add(Me.cmbWSUnits)
        Me.SensorSettings.Controls.Add(Me.lblWSUnits)
        Me.SensorSettings.Controls.Add(Me.chkLograw)
        Me.SensorSettings.Controls.Add(Me.lblLograw)
        Me.SensorSettings.Controls.Add(Me.chkLatest)
        Me.SensorSettings.Controls.Add(Me.lblLatest)
        Me.SensorSettings.Controls.Add(Me.chkNewline)
        Me.SensorSettings.Controls.Add(Me.lblNewline)
        Me.SensorSettings.Controls.Add(Me.chkLogETX)
        Me.SensorSettings.Controls.Add(Me.lblLogETX)
        Me.SensorSettings.Controls.Add(Me.chkLogSTX)
        Me.SensorSettings.Controls.Add(Me.lblLogSTX)
        Me.SensorSettings.Controls.Add(Me.chkTimestamp)
        Me.SensorSettings.Controls.Add(Me.lblTimestamp)
        Me.SensorSettings.Controls.Add(Me.tbETX)
        Me.SensorSettings.Controls.Add(Me.lblETX)
        Me.SensorSettings.Controls.Add(Me.tbSTX)
        Me.SensorSettings.Controls.Add(Me.lblSTX)
        Me.SensorSettings.Controls.Add(Me.tbPrefix)
        Me.SensorSettings.Controls.Add(Me.lbl_SensorS_prefix)
        Me.SensorSettings.Controls.Add(Me.cmbBaud)
        Me.SensorSettings.Controls.Add(Me.lbl_SensorS_baud)
        Me.SensorSettings.Location = New System.Drawing.Point(4, 22)
        Me.SensorSettings.Name = "SensorSettings"
        Me.SensorSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.SensorSettings.Size = New System.Drawing.Size(836, 515)
        Me.SensorSettings.TabIndex = 1
        Me.SensorSettings.Text = "Sensor Settings"
        Me.SensorSettings.UseVisualStyleBackColor = True
        '
        'cmbSensor
        '
        Me.cmbSensor.FormattingEnabled = True
        Me.cmbSensor.Location = New System.Drawing.Point(198, 327)
        Me.cmbSensor.Name = "cmbSensor"
        Me.cmbSensor.Size = New System.Drawing.Size(199, 21)
        Me.cmbSensor.TabIndex = 32
        '
        'tbDIROffset
        '
        Me.tbDIROffset.Location = New System.Drawing.Point(198, 405)
        Me.tbDIROffset.Name = "tbDIROffset"
        Me.tbDIROffset.Size = New System.Drawing.Size(31, 20)
        Me.tbDIROffset.TabIndex = 31
        '
        'lblDIROffset
        '
        Me.lblDIROffset.AutoSize = True
        Me.lblDIROffset.Location = New System.Drawing.Point(66, 412)
        Me.lblDIROffset.Name = "lblDIROffset"
        Me.lblDIROffset.Size = New System.Drawing.Size(104, 13)
        Me.lblDIROffset.TabIndex = 30
        Me.lblDIROffset.Text = "Wind direction offset"
        '
        'tbHPAOffset
        '
        Me.tbHPAOffset.Location = New System.Drawing.Point(198, 379)
        Me.tbHPAOffset.Name = "tbHPAOffset"
        Me.tbHPAOffset.Size = New System.Drawing.Size(31, 20)
        Me.tbHPAOffset.TabIndex = 29
        '
        'lblHPAOffset
        '
        Me.lblHPAOffset.AutoSize = True
        Me.lblHPAOffset.Location = New System.Drawing.Point(110, 386)
        Me.lblHPAOffset.Name = "lblHPAOffset"
        Me.lblHPAOffset.Size = New System.Drawing.Size(60, 13)
        Me.lblHPAOffset.TabIndex = 28
        Me.lblHPAOffset.Text = "HPA Offset"
        '
        'tbTBSF
        '
        Me.tbTBSF.Location = New System.Drawing.Point(198, 353)
        Me.tbTBSF.Name = "tbTBSF"
        Me.tbTBSF.Size = New System.Drawing.Size(31, 20)
        Me.tbTBSF.TabIndex = 27
        '
        'lblTBSF
        '
        Me.lblTBSF.AutoSize = True
        Me.lblTBSF.Location = New System.Drawing.Point(34, 360)
        Me.lblTBSF.Name = "lblTBSF"
        Me.lblTBSF.Size = New System.Drawing.Size(136, 13)
        Me.lblTBSF.TabIndex = 26
        Me.lblTBSF.Text = "Tipping bucket scale factor"
        '
        'lblSensor
        '
        Me.lblSensor.AutoSize = True
        Me.lblSensor.Location = New System.Drawing.Point(130, 330)
        Me.lblSensor.Name = "lblSensor"
        Me.lblSensor.Size = New System.Drawing.Size(40, 13)
        Me.lblSensor.TabIndex = 25
        Me.lblSensor.Text = "Sensor"
        '
        'tbAveTime
        '
        Me.tbAveTime.Location = New System.Drawing.Point(198, 301)
        Me.tbAveTime.Name = "tbAveTime"
        Me.tbAveTime.Size = New System.Drawing.Size(31, 20)
        Me.tbAveTime.TabIndex = 23
        '
        'lblAveTime
        '
        Me.lblAveTime.AutoSize = True
        Me.lblAveTime.Location = New System.Drawing.Point(118, 298)
        Me.lblAveTime.Name = "lblAveTime"
        Me.lblAveTime.Size = New System.Drawing.Size(52, 13)
        Me.lblAveTime.TabIndex = 22
        Me.lblAveTime.Text = "Ave Time"
        '
        'cmbWSUnits
        '
        Me.cmbWSUnits.FormattingEnabled = True
        Me.cmbWSUnits.Location = New System.Drawing.Point(198, 274)
        Me.cmbWSUnits.Name = "cmbWSUnits"
        Me.cmbWSUnits.Size = New System.Drawing.Size(199, 21)
        Me.cmbWSUnits.TabIndex = 21
        '
        'lblWSUnits
        '
        Me.lblWSUnits.AutoSize = True
        Me.lblWSUnits.Location = New System.Drawing.Point(81, 274)
        Me.lblWSUnits.Name = "lblWSUnits"
        Me.lblWSUnits.Size = New System.Drawing.Size(89, 13)
        Me.lblWSUnits.TabIndex = 20
        Me.lblWSUnits.Text = "Wind speed units"
        '
        'chkLograw
        '
        Me.chkLograw.AutoSize = True
        Me.chkLograw.Location = New System.Drawing.Point(198, 254)
        Me.chkLograw.Name = "chkLograw"
        Me.chkLograw.Size = New System.Drawing.Size(15, 14)
        Me.chkLograw.TabIndex = 19
        Me.chkLograw.UseVisualStyleBackColor = True
        '
        'lblLograw
        '
        Me.lblLograw.AutoSize = True
        Me.lblLograw.Location = New System.Drawing.Point(125, 255)
        Me.lblLograw.Name = "lblLograw"
        Me.lblLograw.Size = New System.Drawing.Size(45, 13)
        Me.lblLograw.TabIndex = 18
        Me.lblLograw.Text = "Log raw"
        '
        'chkLatest
        '
        Me.chkLatest.AutoSize = True
        Me.chkLatest.Location = New System.Drawing.Point(198, 234)
        Me.chkLatest.Name = "chkLatest"
        Me.chkLatest.Size = New System.Drawing.Size(15, 14)
        Me.chkLatest.TabIndex = 17
        Me.chkLatest.UseVisualStyleBackColor = True
        '
        'lblLatest
        '
        Me.lblLatest.AutoSize = True
        Me.lblLatest.Location = New System.Drawing.Point(134, 235)
        Me.lblLatest.Name = "lblLatest"
        Me.lblLatest.Size = New System.Drawing.Size(36, 13)
        Me.lblLatest.TabIndex = 16
        Me.lblLatest.Text = "Latest"
        '
        'chkNewline
        '
        Me.chkNewline.AutoSize = True
        Me.chkNewline.Location = New System.Drawing.Point(198, 214)
        Me.chkNewline.Name = "chkNewline"
        Me.chkNewline.Size = New System.Drawing.Size(15, 14)
        Me.chkNewline.TabIndex = 15
        Me.chkNewline.UseVisualStyleBackColor = True
        '
        'lblNewline
        '
        Me.lblNewline.AutoSize = True
        Me.lblNewline.Location = New System.Drawing.Point(125, 215)
        Me.lblNewline.Name = "lblNewline"
        Me.lblNewline.Size = New System.Drawing.Size(45, 13)
        Me.lblNewline.TabIndex = 14
        Me.lblNewline.Text = "Newline"
        '
        'chkLogETX
        '
        Me.chkLogETX.AutoSize = True
        Me.chkLogETX.Location = New System.Drawing.Point(198, 194)
        Me.chkLogETX.Name = "chkLogETX"
        Me.chkLogETX.Size = New System.Drawing.Size(15, 14)
        Me.chkLogETX.TabIndex = 13
        Me.chkLogETX.UseVisualStyleBackColor = True
        '
        'lblLogETX
        '
        Me.lblLogETX.AutoSize = True
        Me.lblLogETX.Location = New System.Drawing.Point(121, 195)
        Me.lblLogETX.Name = "lblLogETX"
        Me.lblLogETX.Size = New System.Drawing.Size(49, 13)
        Me.lblLogETX.TabIndex = 12
        Me.lblLogETX.Text = "Log ETX"
        '
        'chkLogSTX
        '
        Me.chkLogSTX.AutoSize = True
        Me.chkLogSTX.Location = New System.Drawing.Point(198, 174)
        Me.chkLogSTX.Name = "chkLogSTX"
        Me.chkLogSTX.Size = New System.Drawing.Size(15, 14)
        Me.chkLogSTX.TabIndex = 11
        Me.chkLogSTX.UseVisualStyleBackColor = True
        '
        'lblLogSTX
        '
        Me.lblLogSTX.AutoSize = True
        Me.lblLogSTX.Location = New System.Drawing.Point(121, 174)
        Me.lblLogSTX.Name = "lblLogSTX"
        Me.lblLogSTX.Size = New System.Drawing.Size(49, 13)
        Me.lblLogSTX.TabIndex = 10
        Me.lblLogSTX.Text = "Log STX"
        '
        'chkTimestamp
        '
        Me.chkTimestamp.AutoSize = True
        Me.chkTimestamp.Location = New System.Drawing.Point(198, 154)
        Me.chkTimestamp.Name = "chkTimestamp"
        Me.chkTimestamp.Size = New System.Drawing.Size(15, 14)
        Me.chkTimestamp.TabIndex = 9
        Me.chkTimestamp.UseVisualStyleBackColor = True
        '
        'lblTimestamp
        '
        Me.lblTimestamp.AutoSize = True
        Me.lblTimestamp.Location = New System.Drawing.Point(112, 154)
        Me.lblTimestamp.Name = "lblTimestamp"
        Me.lblTimestamp.Size = New System.Drawing.Size(58, 13)
        Me.lblTimestamp.TabIndex = 8
        Me.lblTimestamp.Text = "Timestamp"
        '
        'tbETX
        '
        Me.tbETX.Location = New System.Drawing.Point(198, 128)
        Me.tbETX.Name = "tbETX"
        Me.tbETX.Size = New System.Drawing.Size(121, 20)
        Me.tbETX.TabIndex = 7
        '
        'lblETX
        '
        Me.lblETX.AutoSize = True
        Me.lblETX.Location = New System.Drawing.Point(142, 132)
        Me.lblETX.Name = "lblETX"
        Me.lblETX.Size = New System.Drawing.Size(28, 13)
        Me.lblETX.TabIndex = 6
        Me.lblETX.Text = "ETX"
        '
        'tbSTX
        '
        Me.tbSTX.Location = New System.Drawing.Point(198, 101)
        Me.tbSTX.Name = "tbSTX"
        Me.tbSTX.Size = New System.Drawing.Size(121, 20)
        Me.tbSTX.TabIndex = 5
        '
        'lblSTX
        '
        Me.lblSTX.AutoSize = True
        Me.lblSTX.Location = New System.Drawing.Point(142, 105)
        Me.lblSTX.Name = "lblSTX"
        Me.lblSTX.Size = New System.Drawing.Size(28, 13)
        Me.lblSTX.TabIndex = 4
        Me.lblSTX.Text = "STX"
        '
        'tbPrefix
        '
        Me.tbPrefix.Location = New System.Drawing.Point(198, 73)
        Me.tbPrefix.Name = "tbPrefix"
        Me.tbPrefix.Size = New System.Drawing.Size(121, 20)
        Me.tbPrefix.TabIndex = 3
        '
        'lbl_SensorS_prefix
        '
        Me.lbl_SensorS_prefix.AutoSize = True
        Me.lbl_SensorS_prefix.Location = New System.Drawing.Point(137, 76)
        Me.lbl_SensorS_prefix.Name = "lbl_SensorS_prefix"
        Me.lbl_SensorS_prefix.Size = New System.Drawing.Size(33, 13)
        Me.lbl_SensorS_prefix.TabIndex = 2
        Me.lbl_SensorS_prefix.Text = "Prefix"
        '
        'cmbBaud
        '
        Me.cmbBaud.FormattingEnabled = True
        Me.cmbBaud.Location = New System.Drawing.Point(198, 37)
        Me.cmbBaud.Name = "cmbBaud"
        Me.cmbBaud.Size = New System.Drawing.Size(121, 21)
        Me.cmbBaud.TabIndex = 1
        '
        'lbl_SensorS_baud
        '
        Me.lbl_SensorS_baud.AutoSize = True
        Me.lbl_SensorS_baud.Location = New System.Drawing.Point(112, 37)
        Me.lbl_SensorS_baud.Name = "lbl_SensorS_baud"
        Me.lbl_SensorS_baud.Size = New System.Drawing.Size(58, 13)
        Me.lbl_SensorS_baud.TabIndex = 0
        Me.lbl_SensorS_baud.Text = "Baud Rate"
        '
        'InternetSettings
        '
        Me.InternetSettings.Controls.Add(Me.lblLocation)
        Me.InternetSettings.Controls.Add(Me.tbLOCATION)
        Me.InternetSettings.Controls.Add(Me.lblWSSERVICEURL)
        Me.InternetSettings.Controls.Add(Me.tbWSSERVICEURL)
        Me.InternetSettings.Controls.Add(Me.tbFTPAddress1)
        Me.InternetSettings.Controls.Add(Me.tbFTPAddress2)
        Me.InternetSettings.Controls.Add(Me.tbFTPAddress3)
        Me.InternetSettings.Controls.Add(Me.tbFTPAddress4)
        Me.InternetSettings.Controls.Add(Me.tbWSADDR)
        Me.InternetSettings.Controls.Add(Me.lblWSADDR)
        Me.InternetSettings.Controls.Add(Me.tbWSPWD)
        Me.InternetSettings.Controls.Add(Me.lblWSPWD)
        Me.InternetSettings.Controls.Add(Me.tbSNTPUpdate)
        Me.InternetSettings.Controls.Add(Me.lblSNTPUpdate)
        Me.InternetSettings.Controls.Add(Me.lblSNTPEnabled)
        Me.InternetSettings.Controls.Add(Me.chkSNTPEnabled)
        Me.InternetSettings.Controls.Add(Me.tbSNTPTimezone)
        Me.InternetSettings.Controls.Add(Me.lblSNTPTimezone)
        Me.InternetSettings.Controls.Add(Me.tbSNTPServer)
        Me.InternetSettings.Controls.Add(Me.lblSNTPServer)
        Me.InternetSettings.Controls.Add(Me.tbFTPDir)
        Me.InternetSettings.Controls.Add(Me.lblFTPDir)
        Me.InternetSettings.Controls.Add(Me.lblFTPAddress)
        Me.InternetSettings.Controls.Add(Me.tbFTPPassword)
        Me.InternetSettings.Controls.Add(Me.lblFTPPassword)
        Me.InternetSettings.Controls.Add(Me.tbFTPUser)
        Me.InternetSettings.Controls.Add(Me.lblFTPUser)
        Me.InternetSettings.Location = New System.Drawing.Point(4, 22)
        Me.InternetSettings.Name = "InternetSettings"
        Me.InternetSettings.Size = New System.Drawing.Size(836, 515)
        Me.InternetSettings.TabIndex = 2
        Me.InternetSettings.Text = "Internet Settings"
        Me.InternetSettings.UseVisualStyleBackColor = True
        '
        'lblWSSERVICEURL
        '
        Me.lblWSSERVICEURL.Location = New System.Drawing.Point(33, 311)
        Me.lblWSSERVICEURL.Name = "lblWSSERVICEURL"
        Me.lblWSSERVICEURL.Size = New System.Drawing.Size(124, 20)
        Me.lblWSSERVICEURL.TabIndex = 155
        Me.lblWSSERVICEURL.Text = "Data Service"
        Me.lblWSSERVICEURL.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbWSSERVICEURL
        '
        Me.tbWSSERVICEURL.Location = New System.Drawing.Point(163, 310)
        Me.tbWSSERVICEURL.Name = "tbWSSERVICEURL"
        Me.tbWSSERVICEURL.Size = New System.Drawing.Size(218, 20)
        Me.tbWSSERVICEURL.TabIndex = 154
        '
        'tbFTPAddress1
        '
        Me.tbFTPAddress1.Location = New System.Drawing.Point(163, 104)
        Me.tbFTPAddress1.Name = "tbFTPAddress1"
        Me.tbFTPAddress1.Size = New System.Drawing.Size(32, 20)
        Me.tbFTPAddress1.TabIndex = 153
        '
        'tbFTPAddress2
        '
        Me.tbFTPAddress2.Location = New System.Drawing.Point(204, 104)
        Me.tbFTPAddress2.Name = "tbFTPAddress2"
        Me.tbFTPAddress2.Size = New System.Drawing.Size(35, 20)
        Me.tbFTPAddress2.TabIndex = 150
        '
        'tbFTPAddress3
        '
        Me.tbFTPAddress3.Location = New System.Drawing.Point(245, 104)
        Me.tbFTPAddress3.Name = "tbFTPAddress3"
        Me.tbFTPAddress3.Size = New System.Drawing.Size(35, 20)
        Me.tbFTPAddress3.TabIndex = 151
        '
        'tbFTPAddress4
        '
        Me.tbFTPAddress4.Location = New System.Drawing.Point(286, 104)
        Me.tbFTPAddress4.Name = "tbFTPAddress4"
        Me.tbFTPAddress4.Size = New System.Drawing.Size(35, 20)
        Me.tbFTPAddress4.TabIndex = 152
        '
        'tbWSADDR
        '
        Me.tbWSADDR.Location = New System.Drawing.Point(163, 280)
        Me.tbWSADDR.Name = "tbWSADDR"
        Me.tbWSADDR.Size = New System.Drawing.Size(221, 20)
        Me.tbWSADDR.TabIndex = 19
        '
        'lblWSADDR
        '
        Me.lblWSADDR.Location = New System.Drawing.Point(33, 280)
        Me.lblWSADDR.Name = "lblWSADDR"
        Me.lblWSADDR.Size = New System.Drawing.Size(124, 20)
        Me.lblWSADDR.TabIndex = 18
        Me.lblWSADDR.Text = "Data Server Address"
        Me.lblWSADDR.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbWSPWD
        '
        Me.tbWSPWD.Location = New System.Drawing.Point(163, 254)
        Me.tbWSPWD.Name = "tbWSPWD"
        Me.tbWSPWD.Size = New System.Drawing.Size(221, 20)
        Me.tbWSPWD.TabIndex = 17
        '
        'lblWSPWD
        '
        Me.lblWSPWD.Location = New System.Drawing.Point(33, 254)
        Me.lblWSPWD.Name = "lblWSPWD"
        Me.lblWSPWD.Size = New System.Drawing.Size(124, 20)
        Me.lblWSPWD.TabIndex = 16
        Me.lblWSPWD.Text = "Data Service Password"
        Me.lblWSPWD.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbSNTPUpdate
        '
        Me.tbSNTPUpdate.Location = New System.Drawing.Point(163, 228)
        Me.tbSNTPUpdate.Name = "tbSNTPUpdate"
        Me.tbSNTPUpdate.Size = New System.Drawing.Size(32, 20)
        Me.tbSNTPUpdate.TabIndex = 15
        '
        'lblSNTPUpdate
        '
        Me.lblSNTPUpdate.Location = New System.Drawing.Point(30, 228)
        Me.lblSNTPUpdate.Name = "lblSNTPUpdate"
        Me.lblSNTPUpdate.Size = New System.Drawing.Size(127, 20)
        Me.lblSNTPUpdate.TabIndex = 14
        Me.lblSNTPUpdate.Text = "SNTP Update Interval"
        Me.lblSNTPUpdate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSNTPEnabled
        '
        Me.lblSNTPEnabled.Location = New System.Drawing.Point(66, 156)
        Me.lblSNTPEnabled.Name = "lblSNTPEnabled"
        Me.lblSNTPEnabled.Size = New System.Drawing.Size(91, 16)
        Me.lblSNTPEnabled.TabIndex = 13
        Me.lblSNTPEnabled.Text = "SNTP Enabled"
        Me.lblSNTPEnabled.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkSNTPEnabled
        '
        Me.chkSNTPEnabled.AutoSize = True
        Me.chkSNTPEnabled.Location = New System.Drawing.Point(163, 156)
        Me.chkSNTPEnabled.Name = "chkSNTPEnabled"
        Me.chkSNTPEnabled.Size = New System.Drawing.Size(15, 14)
        Me.chkSNTPEnabled.TabIndex = 12
        Me.chkSNTPEnabled.UseVisualStyleBackColor = True
        '
        'tbSNTPTimezone
        '
        Me.tbSNTPTimezone.Location = New System.Drawing.Point(163, 202)
        Me.tbSNTPTimezone.Name = "tbSNTPTimezone"
        Me.tbSNTPTimezone.Size = New System.Drawing.Size(32, 20)
        Me.tbSNTPTimezone.TabIndex = 11
        '
        'lblSNTPTimezone
        '
        Me.lblSNTPTimezone.Location = New System.Drawing.Point(66, 202)
        Me.lblSNTPTimezone.Name = "lblSNTPTimezone"
        Me.lblSNTPTimezone.Size = New System.Drawing.Size(91, 16)
        Me.lblSNTPTimezone.TabIndex = 10
        Me.lblSNTPTimezone.Text = "SNTP Timezone"
        Me.lblSNTPTimezone.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbSNTPServer
        '
        Me.tbSNTPServer.Location = New System.Drawing.Point(163, 176)
        Me.tbSNTPServer.Name = "tbSNTPServer"
        Me.tbSNTPServer.Size = New System.Drawing.Size(221, 20)
        Me.tbSNTPServer.TabIndex = 9
        '
        'lblSNTPServer
        '
        Me.lblSNTPServer.Location = New System.Drawing.Point(66, 176)
        Me.lblSNTPServer.Name = "lblSNTPServer"
        Me.lblSNTPServer.Size = New System.Drawing.Size(91, 16)
        Me.lblSNTPServer.TabIndex = 8
        Me.lblSNTPServer.Text = "SNTP Server"
        Me.lblSNTPServer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbFTPDir
        '
        Me.tbFTPDir.Location = New System.Drawing.Point(163, 130)
        Me.tbFTPDir.Name = "tbFTPDir"
        Me.tbFTPDir.Size = New System.Drawing.Size(221, 20)
        Me.tbFTPDir.TabIndex = 7
        '
        'lblFTPDir
        '
        Me.lblFTPDir.Location = New System.Drawing.Point(66, 130)
        Me.lblFTPDir.Name = "lblFTPDir"
        Me.lblFTPDir.Size = New System.Drawing.Size(91, 16)
        Me.lblFTPDir.TabIndex = 6
        Me.lblFTPDir.Text = "FTP Directory"
        Me.lblFTPDir.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFTPAddress
        '
        Me.lblFTPAddress.Location = New System.Drawing.Point(66, 104)
        Me.lblFTPAddress.Name = "lblFTPAddress"
        Me.lblFTPAddress.Size = New System.Drawing.Size(91, 16)
        Me.lblFTPAddress.TabIndex = 4
        Me.lblFTPAddress.Text = "FTP Address"
        Me.lblFTPAddress.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbFTPPassword
        '
        Me.tbFTPPassword.Location = New System.Drawing.Point(163, 78)
        Me.tbFTPPassword.Name = "tbFTPPassword"
        Me.tbFTPPassword.Size = New System.Drawing.Size(221, 20)
        Me.tbFTPPassword.TabIndex = 3
        '
        'lblFTPPassword
        '
        Me.lblFTPPassword.Location = New System.Drawing.Point(66, 78)
        Me.lblFTPPassword.Name = "lblFTPPassword"
        Me.lblFTPPassword.Size = New System.Drawing.Size(91, 16)
        Me.lblFTPPassword.TabIndex = 2
        Me.lblFTPPassword.Text = "FTP Password"
        Me.lblFTPPassword.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbFTPUser
        '
        Me.tbFTPUser.Location = New System.Drawing.Point(163, 52)
        Me.tbFTPUser.Name = "tbFTPUser"
        Me.tbFTPUser.Size = New System.Drawing.Size(221, 20)
        Me.tbFTPUser.TabIndex = 1
        '
        'lblFTPUser
        '
        Me.lblFTPUser.Location = New System.Drawing.Point(66, 52)
        Me.lblFTPUser.Name = "lblFTPUser"
        Me.lblFTPUser.Size = New System.Drawing.Size(91, 16)
        Me.lblFTPUser.TabIndex = 0
        Me.lblFTPUser.Text = "FTP User name"
        Me.lblFTPUser.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CustomSettings
        '
        Me.CustomSettings.Controls.Add(Me.dgvCustomSettings)
        Me.CustomSettings.Location = New System.Drawing.Point(4, 22)
        Me.CustomSettings.Name = "CustomSettings"
        Me.CustomSettings.Size = New System.Drawing.Size(836, 515)
        Me.CustomSettings.TabIndex = 3
        Me.CustomSettings.Text = "Custom Settings"
        Me.CustomSettings.UseVisualStyleBackColor = True
        '
        'dgvCustomSettings
        '
        Me.dgvCustomSettings.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCustomSettings.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colName, Me.colValue})
        Me.dgvCustomSettings.Location = New System.Drawing.Point(39, 33)
        Me.dgvCustomSettings.Name = "dgvCustomSettings"
        Me.dgvCustomSettings.Size = New System.Drawing.Size(383, 267)
        Me.dgvCustomSettings.TabIndex = 0
        '
        'colName
        '
        Me.colName.HeaderText = "Attribute Name"
        Me.colName.Name = "colName"
        '
        'colValue
        '
        Me.colValue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colValue.HeaderText = "Attribute Value"
        Me.colValue.Name = "colValue"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(844, 24)
        Me.MenuStrip1.TabIndex = 148
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'tbLOCATION
        '
        Me.tbLOCATION.Location = New System.Drawing.Point(163, 336)
        Me.tbLOCATION.Name = "tbLOCATION"
        Me.tbLOCATION.Size = New System.Drawing.Size(218, 20)
        Me.tbLOCATION.TabIndex = 156
        '
        'lblLocation
        '
        Me.lblLocation.Location = New System.Drawing.Point(33, 336)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(124, 20)
        Me.lblLocation.TabIndex = 157
        Me.lblLocation.Text = "Location ID"
        Me.lblLocation.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmAdvancedSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(844, 568)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmAdvancedSettings"
        Me.Text = "frmAdvancedSettings"
        Me.TabControl1.ResumeLayout(False)
        Me.WirelessSettings.ResumeLayout(False)
        Me.WirelessSettings.PerformLayout()
        Me.pnlIPSettings.ResumeLayout(False)
        Me.pnlIPSettings.PerformLayout()
        Me.SensorSettings.ResumeLayout(False)
        Me.SensorSettings.PerformLayout()
        Me.InternetSettings.ResumeLayout(False)
        Me.InternetSettings.PerformLayout()
        Me.CustomSettings.ResumeLayout(False)
        CType(Me.dgvCustomSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
