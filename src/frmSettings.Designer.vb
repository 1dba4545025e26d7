<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.lbip_dns2 = New System.Windows.Forms.Label()
        Me.tbip_dns2_4 = New System.Windows.Forms.TextBox()
        Me.tbip_dns2_3 = New System.Windows.Forms.TextBox()
        Me.tbip_dns2_2 = New System.Windows.Forms.TextBox()
        Me.tbip_dns2_1 = New System.Windows.Forms.TextBox()
        Me.lbip_dns1 = New System.Windows.Forms.Label()
        Me.tbip_dns1_4 = New System.Windows.Forms.TextBox()
        Me.tbip_dns1_3 = New System.Windows.Forms.TextBox()
        Me.tbip_dns1_2 = New System.Windows.Forms.TextBox()
        Me.tbip_dns1_1 = New System.Windows.Forms.TextBox()
        Me.llip_gateway = New System.Windows.Forms.Label()
        Me.tbip_gateway4 = New System.Windows.Forms.TextBox()
        Me.tbip_gateway3 = New System.Windows.Forms.TextBox()
        Me.tbip_gateway2 = New System.Windows.Forms.TextBox()
        Me.tbip_gateway1 = New System.Windows.Forms.TextBox()
        Me.lblIPMask = New System.Windows.Forms.Label()
        Me.tbip_mask4 = New System.Windows.Forms.TextBox()
        Me.tbip_mask3 = New System.Windows.Forms.TextBox()
        Me.tbip_mask2 = New System.Windows.Forms.TextBox()
        Me.tbip_mask1 = New System.Windows.Forms.TextBox()
        Me.lblNetworkType = New System.Windows.Forms.Label()
        Me.cmbNetworkType = New System.Windows.Forms.ComboBox()
        Me.cmbFixedDynamic = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cbCh12 = New System.Windows.Forms.CheckBox()
        Me.cbCh11 = New System.Windows.Forms.CheckBox()
        Me.cbCh10 = New System.Windows.Forms.CheckBox()
        Me.cbCh9 = New System.Windows.Forms.CheckBox()
        Me.cbCh8 = New System.Windows.Forms.CheckBox()
        Me.cbCh7 = New System.Windows.Forms.CheckBox()
        Me.cbCh6 = New System.Windows.Forms.CheckBox()
        Me.cbCh5 = New System.Windows.Forms.CheckBox()
        Me.cbCh4 = New System.Windows.Forms.CheckBox()
        Me.cbCh3 = New System.Windows.Forms.CheckBox()
        Me.cbCh2 = New System.Windows.Forms.CheckBox()
        Me.cbCh1 = New System.Windows.Forms.CheckBox()
        Me.lblChannels = New System.Windows.Forms.Label()
        Me.cmbSecurity = New System.Windows.Forms.ComboBox()
        Me.tbNetworkKey = New System.Windows.Forms.TextBox()
        Me.tbNetworkName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblSecurityType = New System.Windows.Forms.Label()
        Me.lblNetworkKey = New System.Windows.Forms.Label()
        Me.lblNetworkName = New System.Windows.Forms.Label()
        Me.rbChannelListDefault = New System.Windows.Forms.RadioButton()
        Me.rbChannelListRestrict = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbDeviceName = New System.Windows.Forms.TextBox()
        Me.lblSpaceLoggerName = New System.Windows.Forms.Label()
        Me.btnWrite = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.pnlDeviceSettings = New System.Windows.Forms.Panel()
        Me.pnlIPSettings = New System.Windows.Forms.Panel()
        Me.tbIPAddr1 = New System.Windows.Forms.TextBox()
        Me.lblIPAddr = New System.Windows.Forms.Label()
        Me.tbIPAddr2 = New System.Windows.Forms.TextBox()
        Me.tbIPAddr3 = New System.Windows.Forms.TextBox()
        Me.tbIPAddr4 = New System.Windows.Forms.TextBox()
        Me.pnlWriteConfig = New System.Windows.Forms.Panel()
        Me.btnWriteConfig = New System.Windows.Forms.Button()
        Me.btnCancelWriteConfig = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbTargetDrive = New System.Windows.Forms.ComboBox()
        Me.Ofd = New System.Windows.Forms.OpenFileDialog()
        Me.Sfd = New System.Windows.Forms.SaveFileDialog()
        Me.pnlDeviceSettings.SuspendLayout()
        Me.pnlIPSettings.SuspendLayout()
        Me.pnlWriteConfig.SuspendLayout()
        Me.SuspendLayout()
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
        'tbip_dns2_4
        '
        Me.tbip_dns2_4.Location = New System.Drawing.Point(271, 116)
        Me.tbip_dns2_4.Name = "tbip_dns2_4"
        Me.tbip_dns2_4.Size = New System.Drawing.Size(35, 20)
        Me.tbip_dns2_4.TabIndex = 143
        '
        'tbip_dns2_3
        '
        Me.tbip_dns2_3.Location = New System.Drawing.Point(230, 116)
        Me.tbip_dns2_3.Name = "tbip_dns2_3"
        Me.tbip_dns2_3.Size = New System.Drawing.Size(35, 20)
        Me.tbip_dns2_3.TabIndex = 142
        '
        'tbip_dns2_2
        '
        Me.tbip_dns2_2.Location = New System.Drawing.Point(189, 116)
        Me.tbip_dns2_2.Name = "tbip_dns2_2"
        Me.tbip_dns2_2.Size = New System.Drawing.Size(35, 20)
        Me.tbip_dns2_2.TabIndex = 141
        '
        'tbip_dns2_1
        '
        Me.tbip_dns2_1.Location = New System.Drawing.Point(148, 116)
        Me.tbip_dns2_1.Name = "tbip_dns2_1"
        Me.tbip_dns2_1.Size = New System.Drawing.Size(35, 20)
        Me.tbip_dns2_1.TabIndex = 140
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
        'tbip_dns1_4
        '
        Me.tbip_dns1_4.Location = New System.Drawing.Point(271, 90)
        Me.tbip_dns1_4.Name = "tbip_dns1_4"
        Me.tbip_dns1_4.Size = New System.Drawing.Size(35, 20)
        Me.tbip_dns1_4.TabIndex = 133
        '
        'tbip_dns1_3
        '
        Me.tbip_dns1_3.Location = New System.Drawing.Point(230, 90)
        Me.tbip_dns1_3.Name = "tbip_dns1_3"
        Me.tbip_dns1_3.Size = New System.Drawing.Size(35, 20)
        Me.tbip_dns1_3.TabIndex = 132
        '
        'tbip_dns1_2
        '
        Me.tbip_dns1_2.Location = New System.Drawing.Point(189, 90)
        Me.tbip_dns1_2.Name = "tbip_dns1_2"
        Me.tbip_dns1_2.Size = New System.Drawing.Size(35, 20)
        Me.tbip_dns1_2.TabIndex = 131
        '
        'tbip_dns1_1
        '
        Me.tbip_dns1_1.Location = New System.Drawing.Point(148, 90)
        Me.tbip_dns1_1.Name = "tbip_dns1_1"
        Me.tbip_dns1_1.Size = New System.Drawing.Size(35, 20)
        Me.tbip_dns1_1.TabIndex = 130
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
        'tbip_gateway4
        '
        Me.tbip_gateway4.Location = New System.Drawing.Point(271, 64)
        Me.tbip_gateway4.Name = "tbip_gateway4"
        Me.tbip_gateway4.Size = New System.Drawing.Size(35, 20)
        Me.tbip_gateway4.TabIndex = 123
        '
        'tbip_gateway3
        '
        Me.tbip_gateway3.Location = New System.Drawing.Point(230, 64)
        Me.tbip_gateway3.Name = "tbip_gateway3"
        Me.tbip_gateway3.Size = New System.Drawing.Size(35, 20)
        Me.tbip_gateway3.TabIndex = 122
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
        'lblIPMask
        '
        Me.lblIPMask.Location = New System.Drawing.Point(40, 36)
        Me.lblIPMask.Name = "lblIPMask"
        Me.lblIPMask.Size = New System.Drawing.Size(102, 17)
        Me.lblIPMask.TabIndex = 4
        Me.lblIPMask.Text = "IP Mask"
        Me.lblIPMask.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbip_mask4
        '
        Me.tbip_mask4.Location = New System.Drawing.Point(271, 36)
        Me.tbip_mask4.Name = "tbip_mask4"
        Me.tbip_mask4.Size = New System.Drawing.Size(35, 20)
        Me.tbip_mask4.TabIndex = 114
        '
        'tbip_mask3
        '
        Me.tbip_mask3.Location = New System.Drawing.Point(230, 36)
        Me.tbip_mask3.Name = "tbip_mask3"
        Me.tbip_mask3.Size = New System.Drawing.Size(35, 20)
        Me.tbip_mask3.TabIndex = 113
        '
        'tbip_mask2
        '
        Me.tbip_mask2.Location = New System.Drawing.Point(189, 36)
        Me.tbip_mask2.Name = "tbip_mask2"
        Me.tbip_mask2.Size = New System.Drawing.Size(35, 20)
        Me.tbip_mask2.TabIndex = 112
        '
        'tbip_mask1
        '
        Me.tbip_mask1.Location = New System.Drawing.Point(148, 36)
        Me.tbip_mask1.Name = "tbip_mask1"
        Me.tbip_mask1.Size = New System.Drawing.Size(35, 20)
        Me.tbip_mask1.TabIndex = 111
        '
        'lblNetworkType
        '
        Me.lblNetworkType.Location = New System.Drawing.Point(38, 261)
        Me.lblNetworkType.Name = "lblNetworkType"
        Me.lblNetworkType.Size = New System.Drawing.Size(184, 20)
        Me.lblNetworkType.TabIndex = 57
        Me.lblNetworkType.Text = "Network Type"
        '
        'cmbNetworkType
        '
        Me.cmbNetworkType.FormattingEnabled = True
        Me.cmbNetworkType.ItemHeight = 13
        Me.cmbNetworkType.Items.AddRange(New Object() {"Open (No Security)", "WEP", "WPA-PSK Personal", "WPA2-PSK Personal", "WPA or WPA2-PSK Personal"})
        Me.cmbNetworkType.Location = New System.Drawing.Point(228, 261)
        Me.cmbNetworkType.Name = "cmbNetworkType"
        Me.cmbNetworkType.Size = New System.Drawing.Size(155, 21)
        Me.cmbNetworkType.TabIndex = 7
        '
        'cmbFixedDynamic
        '
        Me.cmbFixedDynamic.FormattingEnabled = True
        Me.cmbFixedDynamic.ItemHeight = 13
        Me.cmbFixedDynamic.Items.AddRange(New Object() {"Dynamic", "Fixed"})
        Me.cmbFixedDynamic.Location = New System.Drawing.Point(228, 293)
        Me.cmbFixedDynamic.Name = "cmbFixedDynamic"
        Me.cmbFixedDynamic.Size = New System.Drawing.Size(155, 21)
        Me.cmbFixedDynamic.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(387, 262)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(10, 13)
        Me.Label9.TabIndex = 55
        Me.Label9.Text = "-"
        '
        'cbCh12
        '
        Me.cbCh12.AutoSize = True
        Me.cbCh12.Location = New System.Drawing.Point(346, 238)
        Me.cbCh12.Name = "cbCh12"
        Me.cbCh12.Size = New System.Drawing.Size(38, 17)
        Me.cbCh12.TabIndex = 54
        Me.cbCh12.Text = "12"
        Me.cbCh12.UseVisualStyleBackColor = True
        '
        'cbCh11
        '
        Me.cbCh11.AutoSize = True
        Me.cbCh11.Location = New System.Drawing.Point(308, 238)
        Me.cbCh11.Name = "cbCh11"
        Me.cbCh11.Size = New System.Drawing.Size(38, 17)
        Me.cbCh11.TabIndex = 53
        Me.cbCh11.Text = "11"
        Me.cbCh11.UseVisualStyleBackColor = True
        '
        'cbCh10
        '
        Me.cbCh10.AutoSize = True
        Me.cbCh10.Location = New System.Drawing.Point(270, 238)
        Me.cbCh10.Name = "cbCh10"
        Me.cbCh10.Size = New System.Drawing.Size(38, 17)
        Me.cbCh10.TabIndex = 52
        Me.cbCh10.Text = "10"
        Me.cbCh10.UseVisualStyleBackColor = True
        '
        'cbCh9
        '
        Me.cbCh9.AutoSize = True
        Me.cbCh9.Location = New System.Drawing.Point(232, 238)
        Me.cbCh9.Name = "cbCh9"
        Me.cbCh9.Size = New System.Drawing.Size(32, 17)
        Me.cbCh9.TabIndex = 51
        Me.cbCh9.Text = "9"
        Me.cbCh9.UseVisualStyleBackColor = True
        '
        'cbCh8
        '
        Me.cbCh8.AutoSize = True
        Me.cbCh8.Location = New System.Drawing.Point(346, 217)
        Me.cbCh8.Name = "cbCh8"
        Me.cbCh8.Size = New System.Drawing.Size(32, 17)
        Me.cbCh8.TabIndex = 50
        Me.cbCh8.Text = "8"
        Me.cbCh8.UseVisualStyleBackColor = True
        '
        'cbCh7
        '
        Me.cbCh7.AutoSize = True
        Me.cbCh7.Location = New System.Drawing.Point(308, 217)
        Me.cbCh7.Name = "cbCh7"
        Me.cbCh7.Size = New System.Drawing.Size(32, 17)
        Me.cbCh7.TabIndex = 49
        Me.cbCh7.Text = "7"
        Me.cbCh7.UseVisualStyleBackColor = True
        '
        'cbCh6
        '
        Me.cbCh6.AutoSize = True
        Me.cbCh6.Location = New System.Drawing.Point(270, 217)
        Me.cbCh6.Name = "cbCh6"
        Me.cbCh6.Size = New System.Drawing.Size(32, 17)
        Me.cbCh6.TabIndex = 48
        Me.cbCh6.Text = "6"
        Me.cbCh6.UseVisualStyleBackColor = True
        '
        'cbCh5
        '
        Me.cbCh5.AutoSize = True
        Me.cbCh5.Location = New System.Drawing.Point(232, 217)
        Me.cbCh5.Name = "cbCh5"
        Me.cbCh5.Size = New System.Drawing.Size(32, 17)
        Me.cbCh5.TabIndex = 47
        Me.cbCh5.Text = "5"
        Me.cbCh5.UseVisualStyleBackColor = True
        '
        'cbCh4
        '
        Me.cbCh4.AutoSize = True
        Me.cbCh4.Location = New System.Drawing.Point(346, 197)
        Me.cbCh4.Name = "cbCh4"
        Me.cbCh4.Size = New System.Drawing.Size(32, 17)
        Me.cbCh4.TabIndex = 46
        Me.cbCh4.Text = "4"
        Me.cbCh4.UseVisualStyleBackColor = True
        '
        'cbCh3
        '
        Me.cbCh3.AutoSize = True
        Me.cbCh3.Location = New System.Drawing.Point(308, 197)
        Me.cbCh3.Name = "cbCh3"
        Me.cbCh3.Size = New System.Drawing.Size(32, 17)
        Me.cbCh3.TabIndex = 45
        Me.cbCh3.Text = "3"
        Me.cbCh3.UseVisualStyleBackColor = True
        '
        'cbCh2
        '
        Me.cbCh2.AutoSize = True
        Me.cbCh2.Location = New System.Drawing.Point(270, 197)
        Me.cbCh2.Name = "cbCh2"
        Me.cbCh2.Size = New System.Drawing.Size(32, 17)
        Me.cbCh2.TabIndex = 44
        Me.cbCh2.Text = "2"
        Me.cbCh2.UseVisualStyleBackColor = True
        '
        'cbCh1
        '
        Me.cbCh1.AutoSize = True
        Me.cbCh1.Location = New System.Drawing.Point(232, 197)
        Me.cbCh1.Name = "cbCh1"
        Me.cbCh1.Size = New System.Drawing.Size(32, 17)
        Me.cbCh1.TabIndex = 43
        Me.cbCh1.Text = "1"
        Me.cbCh1.UseVisualStyleBackColor = True
        '
        'lblChannels
        '
        Me.lblChannels.Location = New System.Drawing.Point(38, 168)
        Me.lblChannels.Name = "lblChannels"
        Me.lblChannels.Size = New System.Drawing.Size(88, 17)
        Me.lblChannels.TabIndex = 36
        Me.lblChannels.Text = "Channels"
        '
        'cmbSecurity
        '
        Me.cmbSecurity.FormattingEnabled = True
        Me.cmbSecurity.ItemHeight = 13
        Me.cmbSecurity.Items.AddRange(New Object() {"Open (No Security)", "WEP", "WPA-PSK Personal", "WPA2-PSK Personal", "WPA or WPA2-PSK Personal"})
        Me.cmbSecurity.Location = New System.Drawing.Point(228, 98)
        Me.cmbSecurity.Name = "cmbSecurity"
        Me.cmbSecurity.Size = New System.Drawing.Size(155, 21)
        Me.cmbSecurity.TabIndex = 3
        '
        'tbNetworkKey
        '
        Me.tbNetworkKey.Location = New System.Drawing.Point(228, 130)
        Me.tbNetworkKey.MaxLength = 64
        Me.tbNetworkKey.Name = "tbNetworkKey"
        Me.tbNetworkKey.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbNetworkKey.Size = New System.Drawing.Size(157, 20)
        Me.tbNetworkKey.TabIndex = 4
        '
        'tbNetworkName
        '
        Me.tbNetworkName.Location = New System.Drawing.Point(228, 72)
        Me.tbNetworkName.MaxLength = 32
        Me.tbNetworkName.Name = "tbNetworkName"
        Me.tbNetworkName.Size = New System.Drawing.Size(157, 20)
        Me.tbNetworkName.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(38, 293)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(176, 14)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Fixed or dynamic IP address"
        '
        'lblSecurityType
        '
        Me.lblSecurityType.Location = New System.Drawing.Point(38, 101)
        Me.lblSecurityType.Name = "lblSecurityType"
        Me.lblSecurityType.Size = New System.Drawing.Size(187, 24)
        Me.lblSecurityType.TabIndex = 34
        Me.lblSecurityType.Text = "Security"
        '
        'lblNetworkKey
        '
        Me.lblNetworkKey.Location = New System.Drawing.Point(38, 130)
        Me.lblNetworkKey.Name = "lblNetworkKey"
        Me.lblNetworkKey.Size = New System.Drawing.Size(187, 16)
        Me.lblNetworkKey.TabIndex = 38
        Me.lblNetworkKey.Text = "Network Key / Phrase"
        '
        'lblNetworkName
        '
        Me.lblNetworkName.Location = New System.Drawing.Point(38, 75)
        Me.lblNetworkName.Name = "lblNetworkName"
        Me.lblNetworkName.Size = New System.Drawing.Size(184, 17)
        Me.lblNetworkName.TabIndex = 37
        Me.lblNetworkName.Text = "Network Name"
        '
        'rbChannelListDefault
        '
        Me.rbChannelListDefault.AutoSize = True
        Me.rbChannelListDefault.Location = New System.Drawing.Point(132, 168)
        Me.rbChannelListDefault.Name = "rbChannelListDefault"
        Me.rbChannelListDefault.Size = New System.Drawing.Size(85, 17)
        Me.rbChannelListDefault.TabIndex = 5
        Me.rbChannelListDefault.TabStop = True
        Me.rbChannelListDefault.Text = "Default (any)"
        Me.rbChannelListDefault.UseVisualStyleBackColor = True
        '
        'rbChannelListRestrict
        '
        Me.rbChannelListRestrict.AutoSize = True
        Me.rbChannelListRestrict.Location = New System.Drawing.Point(132, 193)
        Me.rbChannelListRestrict.Name = "rbChannelListRestrict"
        Me.rbChannelListRestrict.Size = New System.Drawing.Size(76, 17)
        Me.rbChannelListRestrict.TabIndex = 6
        Me.rbChannelListRestrict.TabStop = True
        Me.rbChannelListRestrict.Text = "Restrict to:"
        Me.rbChannelListRestrict.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(38, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 13)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "Wireless Settings:"
        '
        'tbDeviceName
        '
        Me.tbDeviceName.Location = New System.Drawing.Point(226, 12)
        Me.tbDeviceName.MaxLength = 32
        Me.tbDeviceName.Name = "tbDeviceName"
        Me.tbDeviceName.Size = New System.Drawing.Size(157, 20)
        Me.tbDeviceName.TabIndex = 0
        '
        'lblSpaceLoggerName
        '
        Me.lblSpaceLoggerName.Location = New System.Drawing.Point(38, 12)
        Me.lblSpaceLoggerName.Name = "lblSpaceLoggerName"
        Me.lblSpaceLoggerName.Size = New System.Drawing.Size(184, 17)
        Me.lblSpaceLoggerName.TabIndex = 61
        Me.lblSpaceLoggerName.Text = "Space Logger Name/Reference"
        '
        'btnWrite
        '
        Me.btnWrite.Location = New System.Drawing.Point(225, 479)
        Me.btnWrite.Name = "btnWrite"
        Me.btnWrite.Size = New System.Drawing.Size(102, 56)
        Me.btnWrite.TabIndex = 9
        Me.btnWrite.Text = "Save configuration to card"
        Me.btnWrite.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(333, 479)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(99, 56)
        Me.btnCancel.TabIndex = 64
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'pnlDeviceSettings
        '
        Me.pnlDeviceSettings.Controls.Add(Me.pnlIPSettings)
        Me.pnlDeviceSettings.Controls.Add(Me.btnCancel)
        Me.pnlDeviceSettings.Controls.Add(Me.lblSpaceLoggerName)
        Me.pnlDeviceSettings.Controls.Add(Me.btnWrite)
        Me.pnlDeviceSettings.Controls.Add(Me.lblNetworkName)
        Me.pnlDeviceSettings.Controls.Add(Me.lblNetworkKey)
        Me.pnlDeviceSettings.Controls.Add(Me.lblSecurityType)
        Me.pnlDeviceSettings.Controls.Add(Me.tbDeviceName)
        Me.pnlDeviceSettings.Controls.Add(Me.Label4)
        Me.pnlDeviceSettings.Controls.Add(Me.tbNetworkName)
        Me.pnlDeviceSettings.Controls.Add(Me.tbNetworkKey)
        Me.pnlDeviceSettings.Controls.Add(Me.cmbSecurity)
        Me.pnlDeviceSettings.Controls.Add(Me.Label1)
        Me.pnlDeviceSettings.Controls.Add(Me.lblChannels)
        Me.pnlDeviceSettings.Controls.Add(Me.cbCh1)
        Me.pnlDeviceSettings.Controls.Add(Me.rbChannelListRestrict)
        Me.pnlDeviceSettings.Controls.Add(Me.cbCh2)
        Me.pnlDeviceSettings.Controls.Add(Me.cbCh3)
        Me.pnlDeviceSettings.Controls.Add(Me.rbChannelListDefault)
        Me.pnlDeviceSettings.Controls.Add(Me.cbCh4)
        Me.pnlDeviceSettings.Controls.Add(Me.cbCh5)
        Me.pnlDeviceSettings.Controls.Add(Me.lblNetworkType)
        Me.pnlDeviceSettings.Controls.Add(Me.cbCh6)
        Me.pnlDeviceSettings.Controls.Add(Me.cbCh7)
        Me.pnlDeviceSettings.Controls.Add(Me.cmbNetworkType)
        Me.pnlDeviceSettings.Controls.Add(Me.cbCh8)
        Me.pnlDeviceSettings.Controls.Add(Me.cbCh9)
        Me.pnlDeviceSettings.Controls.Add(Me.cmbFixedDynamic)
        Me.pnlDeviceSettings.Controls.Add(Me.cbCh10)
        Me.pnlDeviceSettings.Controls.Add(Me.cbCh11)
        Me.pnlDeviceSettings.Controls.Add(Me.Label9)
        Me.pnlDeviceSettings.Controls.Add(Me.cbCh12)
        Me.pnlDeviceSettings.Location = New System.Drawing.Point(12, 12)
        Me.pnlDeviceSettings.Name = "pnlDeviceSettings"
        Me.pnlDeviceSettings.Size = New System.Drawing.Size(438, 542)
        Me.pnlDeviceSettings.TabIndex = 144
        '
        'pnlIPSettings
        '
        Me.pnlIPSettings.Controls.Add(Me.tbIPAddr1)
        Me.pnlIPSettings.Controls.Add(Me.lblIPAddr)
        Me.pnlIPSettings.Controls.Add(Me.tbIPAddr2)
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
        Me.pnlIPSettings.Location = New System.Drawing.Point(80, 317)
        Me.pnlIPSettings.Name = "pnlIPSettings"
        Me.pnlIPSettings.Size = New System.Drawing.Size(316, 152)
        Me.pnlIPSettings.TabIndex = 62
        '
        'tbIPAddr1
        '
        Me.tbIPAddr1.Location = New System.Drawing.Point(146, 10)
        Me.tbIPAddr1.Name = "tbIPAddr1"
        Me.tbIPAddr1.Size = New System.Drawing.Size(35, 20)
        Me.tbIPAddr1.TabIndex = 145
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
        'tbIPAddr2
        '
        Me.tbIPAddr2.Location = New System.Drawing.Point(187, 10)
        Me.tbIPAddr2.Name = "tbIPAddr2"
        Me.tbIPAddr2.Size = New System.Drawing.Size(35, 20)
        Me.tbIPAddr2.TabIndex = 146
        '
        'tbIPAddr3
        '
        Me.tbIPAddr3.Location = New System.Drawing.Point(228, 10)
        Me.tbIPAddr3.Name = "tbIPAddr3"
        Me.tbIPAddr3.Size = New System.Drawing.Size(35, 20)
        Me.tbIPAddr3.TabIndex = 147
        '
        'tbIPAddr4
        '
        Me.tbIPAddr4.Location = New System.Drawing.Point(269, 10)
        Me.tbIPAddr4.Name = "tbIPAddr4"
        Me.tbIPAddr4.Size = New System.Drawing.Size(35, 20)
        Me.tbIPAddr4.TabIndex = 148
        '
        'pnlWriteConfig
        '
        Me.pnlWriteConfig.Controls.Add(Me.btnWriteConfig)
        Me.pnlWriteConfig.Controls.Add(Me.btnCancelWriteConfig)
        Me.pnlWriteConfig.Controls.Add(Me.Label2)
        Me.pnlWriteConfig.Controls.Add(Me.cmbTargetDrive)
        Me.pnlWriteConfig.Location = New System.Drawing.Point(500, 393)
        Me.pnlWriteConfig.Name = "pnlWriteConfig"
        Me.pnlWriteConfig.Size = New System.Drawing.Size(392, 313)
        Me.pnlWriteConfig.TabIndex = 145
        '
        'btnWriteConfig
        '
        Me.btnWriteConfig.Location = New System.Drawing.Point(30, 87)
        Me.btnWriteConfig.Name = "btnWriteConfig"
        Me.btnWriteConfig.Size = New System.Drawing.Size(136, 63)
        Me.btnWriteConfig.TabIndex = 3
        Me.btnWriteConfig.Text = "Write configuration to card"
        Me.btnWriteConfig.UseVisualStyleBackColor = True
        '
        'btnCancelWriteConfig
        '
        Me.btnCancelWriteConfig.Location = New System.Drawing.Point(201, 87)
        Me.btnCancelWriteConfig.Name = "btnCancelWriteConfig"
        Me.btnCancelWriteConfig.Size = New System.Drawing.Size(126, 63)
        Me.btnCancelWriteConfig.TabIndex = 2
        Me.btnCancelWriteConfig.Text = "Cancel"
        Me.btnCancelWriteConfig.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Select Drive"
        '
        'cmbTargetDrive
        '
        Me.cmbTargetDrive.FormattingEnabled = True
        Me.cmbTargetDrive.Location = New System.Drawing.Point(30, 45)
        Me.cmbTargetDrive.Name = "cmbTargetDrive"
        Me.cmbTargetDrive.Size = New System.Drawing.Size(200, 21)
        Me.cmbTargetDrive.TabIndex = 0
        '
        'Ofd
        '
        Me.Ofd.FileName = "OpenFileDialog1"
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(870, 559)
        Me.Controls.Add(Me.pnlWriteConfig)
        Me.Controls.Add(Me.pnlDeviceSettings)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSettings"
        Me.Text = " "
        Me.pnlDeviceSettings.ResumeLayout(False)
        Me.pnlDeviceSettings.PerformLayout()
        Me.pnlIPSettings.ResumeLayout(False)
        Me.pnlIPSettings.PerformLayout()
        Me.pnlWriteConfig.ResumeLayout(False)
        Me.pnlWriteConfig.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbip_dns2 As System.Windows.Forms.Label
    Friend WithEvents tbip_dns2_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbip_dns2_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbip_dns2_2 As System.Windows.Forms.TextBox
    Friend WithEvents tbip_dns2_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbip_dns1 As System.Windows.Forms.Label
    Friend WithEvents tbip_dns1_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbip_dns1_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbip_dns1_2 As System.Windows.Forms.TextBox
    Friend WithEvents tbip_dns1_1 As System.Windows.Forms.TextBox
    Friend WithEvents llip_gateway As System.Windows.Forms.Label
    Friend WithEvents tbip_gateway4 As System.Windows.Forms.TextBox
    Friend WithEvents tbip_gateway3 As System.Windows.Forms.TextBox
    Friend WithEvents tbip_gateway2 As System.Windows.Forms.TextBox
    Friend WithEvents tbip_gateway1 As System.Windows.Forms.TextBox
    Friend WithEvents lblIPMask As System.Windows.Forms.Label
    Friend WithEvents tbip_mask4 As System.Windows.Forms.TextBox
    Friend WithEvents tbip_mask3 As System.Windows.Forms.TextBox
    Friend WithEvents tbip_mask2 As System.Windows.Forms.TextBox
    Friend WithEvents tbip_mask1 As System.Windows.Forms.TextBox
    Friend WithEvents lblNetworkType As System.Windows.Forms.Label
    Friend WithEvents cmbNetworkType As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFixedDynamic As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cbCh12 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCh11 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCh10 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCh9 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCh8 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCh7 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCh6 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCh5 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCh4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCh3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCh2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCh1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblChannels As System.Windows.Forms.Label
    Friend WithEvents cmbSecurity As System.Windows.Forms.ComboBox
    Friend WithEvents tbNetworkKey As System.Windows.Forms.TextBox
    Friend WithEvents tbNetworkName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblSecurityType As System.Windows.Forms.Label
    Friend WithEvents lblNetworkKey As System.Windows.Forms.Label
    Friend WithEvents lblNetworkName As System.Windows.Forms.Label
    Friend WithEvents rbChannelListDefault As System.Windows.Forms.RadioButton
    Friend WithEvents rbChannelListRestrict As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbDeviceName As System.Windows.Forms.TextBox
    Friend WithEvents lblSpaceLoggerName As System.Windows.Forms.Label
    Friend WithEvents btnWrite As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pnlDeviceSettings As System.Windows.Forms.Panel
    Friend WithEvents pnlIPSettings As System.Windows.Forms.Panel
    Friend WithEvents tbIPAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents lblIPAddr As System.Windows.Forms.Label
    Friend WithEvents tbIPAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents tbIPAddr3 As System.Windows.Forms.TextBox
    Friend WithEvents tbIPAddr4 As System.Windows.Forms.TextBox
    Friend WithEvents pnlWriteConfig As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbTargetDrive As System.Windows.Forms.ComboBox
    Friend WithEvents btnCancelWriteConfig As System.Windows.Forms.Button
    Friend WithEvents btnWriteConfig As System.Windows.Forms.Button
    Friend WithEvents Ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Sfd As System.Windows.Forms.SaveFileDialog
End Class
