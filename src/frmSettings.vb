''' <summary>
''' Edits the wireless settings of a logger device and writes them as a SETUP.TXT file to a drive
''' the user picks. On load, the shared clsSLSsecure_app_settings instance is loaded and its values
''' are copied into the controls; saveSettings copies the controls back into it and persists them.
''' Writing takes two steps: btnWrite_Click saves, validates and lists the computer's drives on a
''' second panel that replaces the settings panel. btnWriteConfig_Click then builds KEY=value lines
''' from the saved settings and the text boxes, writes them through writefile and reads the file
''' back to check it. The two panels share one position and are swapped by toggling Visible.
''' </summary>
Public Class frmSettings


    ''' <summary>
    ''' State shared by every method here: it is loaded at form load, refilled from the controls by
    ''' saveSettings, read when SETUP.TXT is built, and read by tbNetworkKey_Leave to restore the
    ''' key.
    ''' </summary>
    Dim appsettings As New clsSLSsecure_app_settings


    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Ofd.Filter = "Logger configuration files|*.cfg|All files|*.*;"
        Sfd.Filter = Ofd.Filter

        pnlWriteConfig.Visible = False
        ' The write panel is placed exactly over the settings panel so that swapping Visible on
        ' the two looks like one page replacing the other.
        pnlWriteConfig.Top = pnlDeviceSettings.Top
        pnlWriteConfig.Left = pnlDeviceSettings.Left


        ' The form is sized to the settings panel plus 10 pixels, which assumes the write panel
        ' fits in the same width.
        Me.Width = pnlDeviceSettings.Width + 10


        loadSettings()
    End Sub

    Private Sub loadSettings()
        tbDeviceName.Text = My.Settings.lastdevicename


        ' Must run before loadChSettings and loadIPSettings, which only copy fields out of
        ' appsettings and would otherwise show its initial values.
        appsettings.load("")

        loadChSettings()
        loadIPSettings()

        tbNetworkName.Text = appsettings.networkName
        tbNetworkKey.Text = appsettings.networkkey

        cmbSecurity.Items.Clear()
        cmbSecurity.Items.Add("Open")
        cmbSecurity.Items.Add("WEP 40")
        cmbSecurity.Items.Add("WEP 104")
        cmbSecurity.Items.Add("WPA with key")
        cmbSecurity.Items.Add("WPA with passphrase")
        cmbSecurity.Items.Add("WPA2 with key")
        cmbSecurity.Items.Add("WPA2 with passphrase")
        cmbSecurity.Items.Add("WPA Auto with key")
        ' This is set after loadChSettings on purpose: changing a channel checkbox fires
        ' cbCh1_CheckedChanged, which selects Restrict, so setting the radio buttons here restores
        ' the stored choice.
        If appsettings.channelListDefault = True Then
            rbChannelListDefault.Checked = True
        Else
            rbChannelListRestrict.Checked = True
        End If
        cmbSecurity.Items.Add("WPA Auto with passphrase")

        ' Each stored security name maps to the combo position of its label added above, so the
        ' order of the Items.Add calls must match these indexes and the ones in saveSettings.
        Select Case appsettings.securitytype
            Case "OPEN"
                cmbSecurity.SelectedIndex = 0
            Case "WEP_40"
                cmbSecurity.SelectedIndex = 1
            Case "WEP_104"
                cmbSecurity.SelectedIndex = 2
            Case "WPA_WITH_KEY"
                cmbSecurity.SelectedIndex = 3
            Case "WPA_WITH_PASS_PHRASE"
                cmbSecurity.SelectedIndex = 4
            Case "WPA2_WITH_KEY"
                cmbSecurity.SelectedIndex = 5
            Case "WPA2_WITH_PASS_PHRASE"
                cmbSecurity.SelectedIndex = 6
            Case "WPA_AUTO_WITH_KEY"
                cmbSecurity.SelectedIndex = 7
            Case "WPA_AUTO_WITH_PASS_PHRASE"
                cmbSecurity.SelectedIndex = 8
            Case Else
                ' An unrecognised or empty stored value selects the last entry, WPA Auto with
                ' passphrase.
                cmbSecurity.SelectedIndex = 8
        End Select

        cmbNetworkType.Items.Clear()
        cmbNetworkType.Items.Add("Infrastructure")
        cmbNetworkType.Items.Add("Adhoc")
        ' Only the exact lower-case text "adhoc" selects Adhoc; any other stored value shows
        ' Infrastructure.
        If appsettings.network_type = "adhoc" Then
            cmbNetworkType.SelectedIndex = 1
        Else : cmbNetworkType.SelectedIndex = 0
        End If

        cmbFixedDynamic.Items.Clear()
        cmbFixedDynamic.Items.Add("Dynamic")
        cmbFixedDynamic.Items.Add("Fixed")

        ' Setting SelectedIndex fires cmbFixedDynamic_SelectedIndexChanged, so the IP panel's
        ' visibility follows the loaded address type without a separate call.
        If appsettings.addresstype = "fixed" Then
            cmbFixedDynamic.SelectedIndex = 1
        Else
            cmbFixedDynamic.SelectedIndex = 0
        End If
    End Sub



    ''' <summary>
    ''' Each address is held as four separate octet fields, one per text box, for the device
    ''' address, both DNS servers, gateway and mask.
    ''' </summary>
    Private Sub loadIPSettings()
        tbIPAddr1.Text = appsettings.ipA1
        tbIPAddr2.Text = appsettings.ipA2
        tbIPAddr3.Text = appsettings.ipA3
        tbIPAddr4.Text = appsettings.ipA4


        tbip_dns1_1.Text = appsettings.ip_dns_1_1
        tbip_dns1_2.Text = appsettings.ip_dns_1_2
        tbip_dns1_3.Text = appsettings.ip_dns_1_3
        tbip_dns1_4.Text = appsettings.ip_dns_1_4

        tbip_dns2_1.Text = appsettings.ip_dns_2_1
        tbip_dns2_2.Text = appsettings.ip_dns_2_2
        tbip_dns2_3.Text = appsettings.ip_dns_2_3
        tbip_dns2_4.Text = appsettings.ip_dns_2_4

        tbip_gateway1.Text = appsettings.ip_gateway1
        tbip_gateway2.Text = appsettings.ip_gateway2
        tbip_gateway3.Text = appsettings.ip_gateway3
        tbip_gateway4.Text = appsettings.ip_gateway4


        tbip_mask1.Text = appsettings.ip_mask1
        tbip_mask2.Text = appsettings.ip_mask2
        tbip_mask3.Text = appsettings.ip_mask3
        tbip_mask4.Text = appsettings.ip_mask4


    End Sub

    ''' <summary>
    ''' Copies every control back into appsettings and then persists it with appsettings.save(); the
    ''' device name goes to My.Settings instead, not to appsettings.
    ''' </summary>
    Private Sub saveSettings()

        appsettings.networkName = tbNetworkName.Text
        appsettings.networkkey = tbNetworkKey.Text


        My.Settings.lastdevicename = tbDeviceName.Text

        If rbChannelListDefault.Checked = True Then
            appsettings.channelListDefault = True
        Else
            appsettings.channelListDefault = False
        End If

        ' When no entry is selected (SelectedIndex -1), no case matches and the stored security
        ' type is left unchanged.
        Select Case cmbSecurity.SelectedIndex
            Case 0
                appsettings.securitytype = "OPEN"
            Case 1
                appsettings.securitytype = "WEP_40"
            Case 2
                appsettings.securitytype = "WEP_104"
            Case 3
                appsettings.securitytype = "WPA_WITH_KEY"
            Case 4
                appsettings.securitytype = "WPA_WITH_PASS_PHRASE"
            Case 5
                appsettings.securitytype = "WPA2_WITH_KEY"
            Case 6
                appsettings.securitytype = "WPA2_WITH_PASS_PHRASE"
            Case 7
                appsettings.securitytype = "WPA_AUTO_WITH_KEY"
            Case 8
                appsettings.securitytype = "WPA_AUTO_WITH_PASS_PHRASE"
        End Select

        ' Any index other than 1, including -1 for no selection, is stored as "infrastructure".
        Select Case cmbNetworkType.SelectedIndex
            Case 1
                appsettings.network_type = "adhoc"
            Case Else : appsettings.network_type = "infrastructure"
        End Select

        ' Re-syncs the combo with the value just stored, so a missing selection (-1) is shown as
        ' Infrastructure (0).
        If appsettings.network_type = "adhoc" Then
            cmbNetworkType.SelectedIndex = 1
        Else : cmbNetworkType.SelectedIndex = 0
        End If

        ' Same rule as the network type: only index 1 gives "fixed", and everything else,
        ' including no selection, gives "dynamic".
        Select Case cmbFixedDynamic.SelectedIndex
            Case 1
                appsettings.addresstype = "fixed"
            Case Else : appsettings.addresstype = "dynamic"
        End Select

        appsettings.ipA1 = tbIPAddr1.Text
        appsettings.ipA2 = tbIPAddr2.Text
        appsettings.ipA3 = tbIPAddr3.Text
        appsettings.ipA4 = tbIPAddr4.Text

        appsettings.ip_mask1 = tbip_mask1.Text
        appsettings.ip_mask2 = tbip_mask2.Text
        appsettings.ip_mask3 = tbip_mask3.Text
        appsettings.ip_mask4 = tbip_mask4.Text

        appsettings.ip_gateway1 = tbip_gateway1.Text
        appsettings.ip_gateway2 = tbip_gateway2.Text
        appsettings.ip_gateway3 = tbip_gateway3.Text
        appsettings.ip_gateway4 = tbip_gateway4.Text

        appsettings.ip_dns_1_1 = tbip_dns1_1.Text
        appsettings.ip_dns_1_2 = tbip_dns1_2.Text
        appsettings.ip_dns_1_3 = tbip_dns1_3.Text
        appsettings.ip_dns_1_4 = tbip_dns1_4.Text

        appsettings.ip_dns_2_1 = tbip_dns2_1.Text
        appsettings.ip_dns_2_2 = tbip_dns2_2.Text
        appsettings.ip_dns_2_3 = tbip_dns2_3.Text
        appsettings.ip_dns_2_4 = tbip_dns2_4.Text

        ' Channel flags are copied just before save() so that they are persisted in the same call.
        saveChsettings()
        appsettings.save()
    End Sub
    ''' <summary>
    ''' Mirrors the twelve channel checkboxes into ch1 to ch12, one flag per checkbox; it is the
    ''' inverse of loadChSettings.
    ''' </summary>
    Private Sub saveChsettings()


        If cbCh1.Checked = True Then
            appsettings.ch1 = True
        Else
            appsettings.ch1 = False
        End If


        If cbCh2.Checked = True Then
            appsettings.ch2 = True
        Else
            appsettings.ch2 = False
        End If


        If cbCh3.Checked = True Then
            appsettings.ch3 = True
        Else
            appsettings.ch3 = False
        End If


        If cbCh4.Checked = True Then
            appsettings.ch4 = True
        Else
            appsettings.ch4 = False
        End If


        If cbCh5.Checked = True Then
            appsettings.ch5 = True
        Else
            appsettings.ch5 = False
        End If


        If cbCh6.Checked = True Then
            appsettings.ch6 = True
        Else
            appsettings.ch6 = False
        End If


        If cbCh7.Checked = True Then
            appsettings.ch7 = True
        Else
            appsettings.ch7 = False
        End If


        If cbCh8.Checked = True Then
            appsettings.ch8 = True
        Else
            appsettings.ch8 = False
        End If


        If cbCh9.Checked = True Then
            appsettings.ch9 = True
        Else
            appsettings.ch9 = False
        End If


        If cbCh10.Checked = True Then
            appsettings.ch10 = True
        Else
            appsettings.ch10 = False
        End If


        If cbCh11.Checked = True Then
            appsettings.ch11 = True
        Else
            appsettings.ch11 = False
        End If


        If cbCh12.Checked = True Then
            appsettings.ch12 = True
        Else
            appsettings.ch12 = False
        End If


    End Sub

    ''' <summary>
    ''' Sets each of the twelve checkboxes from the matching appsettings flag; each change can fire
    ''' cbCh1_CheckedChanged, which loadSettings allows for.
    ''' </summary>
    Private Sub loadChSettings()

        If appsettings.ch1 = True Then
            cbCh1.Checked = True
        Else
            cbCh1.Checked = False
        End If


        If appsettings.ch2 = True Then
            cbCh2.Checked = True
        Else
            cbCh2.Checked = False
        End If


        If appsettings.ch3 = True Then
            cbCh3.Checked = True
        Else
            cbCh3.Checked = False
        End If


        If appsettings.ch4 = True Then
            cbCh4.Checked = True
        Else
            cbCh4.Checked = False
        End If


        If appsettings.ch5 = True Then
            cbCh5.Checked = True
        Else
            cbCh5.Checked = False
        End If


        If appsettings.ch6 = True Then
            cbCh6.Checked = True
        Else
            cbCh6.Checked = False
        End If


        If appsettings.ch7 = True Then
            cbCh7.Checked = True
        Else
            cbCh7.Checked = False
        End If


        If appsettings.ch8 = True Then
            cbCh8.Checked = True
        Else
            cbCh8.Checked = False
        End If


        If appsettings.ch9 = True Then
            cbCh9.Checked = True
        Else
            cbCh9.Checked = False
        End If


        If appsettings.ch10 = True Then
            cbCh10.Checked = True
        Else
            cbCh10.Checked = False
        End If


        If appsettings.ch11 = True Then
            cbCh11.Checked = True
        Else
            cbCh11.Checked = False
        End If


        If appsettings.ch12 = True Then
            cbCh12.Checked = True
        Else
            cbCh12.Checked = False
        End If


    End Sub
    ''' <summary>
    ''' Only checks that each of the four boxes is non-empty; any non-empty text passes. The mask,
    ''' gateway and DNS1 checks below follow the same rule.
    ''' </summary>
    Public Function manual_ip_address_ok() As Boolean
        If tbIPAddr1.Text = "" Then Return False
        If tbIPAddr2.Text = "" Then Return False
        If tbIPAddr3.Text = "" Then Return False
        If tbIPAddr4.Text = "" Then Return False

        Return True
    End Function
    Public Function manual_ip_address_mask_ok() As Boolean
        If tbip_mask1.Text = "" Then Return False
        If tbip_mask2.Text = "" Then Return False
        If tbip_mask3.Text = "" Then Return False
        If tbip_mask4.Text = "" Then Return False

        Return True
    End Function
    Public Function manual_ip_address_gateway_ok() As Boolean
        If tbip_gateway1.Text = "" Then Return False
        If tbip_gateway2.Text = "" Then Return False
        If tbip_gateway3.Text = "" Then Return False
        If tbip_gateway4.Text = "" Then Return False

        Return True
    End Function

    Public Function manual_ip_address_dns1_ok() As Boolean
        If tbip_dns1_1.Text = "" Then Return False
        If tbip_dns1_2.Text = "" Then Return False
        If tbip_dns1_3.Text = "" Then Return False
        If tbip_dns1_4.Text = "" Then Return False

        Return True
    End Function

    Public Function manual_ip_address_dns2_ok() As Boolean

        ' The secondary DNS is optional: when all four boxes are empty, their concatenation is ""
        ' and the address is accepted; if only some of them are filled, the checks below reject
        ' it.
        If (tbip_dns2_1.Text & tbip_dns2_2.Text & tbip_dns2_3.Text & tbip_dns2_4.Text) = "" Then Return True

        If tbip_dns2_1.Text = "" Then Return False
        If tbip_dns2_2.Text = "" Then Return False
        If tbip_dns2_3.Text = "" Then Return False
        If tbip_dns2_4.Text = "" Then Return False

        Return True
    End Function


    ''' <summary>
    ''' Collects every failed rule into one message, shows it in a single dialog and returns False;
    ''' it returns True without a dialog when nothing fails.
    ''' </summary>
    Public Function Validate_Form() As Boolean
        Dim Err As Boolean = False
        Dim ChOK As Boolean
        Dim Errmsg As String = ""


        If tbDeviceName.Text = "" Then
            Errmsg = Errmsg & "You must enter a device name" & vbCrLf
            Err = True
        End If


        If tbNetworkName.Text = "" Then
            Errmsg = Errmsg & "You must enter a network name" & vbCrLf
            Err = True
        End If

        If tbNetworkName.Text.Length > 64 Then
            Errmsg = Errmsg & "Network name may not be longer than 64 characters" & vbCrLf
            Err = True
        End If

        If tbNetworkKey.Text = "" Then
            Errmsg = Errmsg & "You must enter a network key" & vbCrLf
            Err = True
        End If
        If tbNetworkKey.Text.Length > 64 Then
            Errmsg = Errmsg & "Network key may not be longer than 64 characters" & vbCrLf
            Err = True
        End If


        ' Address checks apply only when Fixed is selected; with Dynamic, the IP boxes are ignored
        ' even if they are empty.
        If cmbFixedDynamic.SelectedItem = "Fixed" Then
            If manual_ip_address_ok() = False Then
                Errmsg = Errmsg & "You must enter a valid IP address for the device" & vbCrLf
                Err = True
            End If
            If manual_ip_address_mask_ok() = False Then
                Errmsg = Errmsg & "You must enter a IP address mask for the device" & vbCrLf
                Err = True
            End If
            If manual_ip_address_gateway_ok() = False Then
                Errmsg = Errmsg & "You must enter a valid gateway address for the device" & vbCrLf
                Err = True
            End If
            If manual_ip_address_dns1_ok() = False Then
                Errmsg = Errmsg & "You must enter a valid primary DNS address for the device" & vbCrLf
                Err = True
            End If

            If manual_ip_address_dns2_ok() = False Then
                Errmsg = Errmsg & "You must enter a valid secondary DNS address for the device" & vbCrLf
                Err = True
            End If

        End If

        ' With Restrict selected, at least one of the twelve channel boxes must be checked; with
        ' Default, channel boxes are not checked at all.
        If rbChannelListRestrict.Checked = True Then
            ChOK = False
            If cbCh1.Checked = True Or cbCh2.Checked = True Or cbCh3.Checked = True Or cbCh4.Checked = True Then ChOK = True
            If cbCh5.Checked = True Or cbCh6.Checked = True Or cbCh7.Checked = True Or cbCh8.Checked = True Then ChOK = True
            If cbCh9.Checked = True Or cbCh10.Checked = True Or cbCh11.Checked = True Or cbCh12.Checked = True Then ChOK = True
            If ChOK = False Then
                Err = True
                Errmsg = Errmsg & "You must select at least one channel from the list, or select 'Default'"
            End If

        End If

        If Err = True Then
            MsgBox(Errmsg, vbCritical, "Form validation error")
            Return False
        Else
            Return True
        End If

    End Function

    Private Sub btnWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWrite.Click

        ' Settings are persisted before validation runs, so the entered values are stored even
        ' when validation then fails and the write panel is not shown.
        saveSettings()
        If Validate_Form() = False Then Exit Sub
        cmbTargetDrive.Items.Clear()

        Dim m_Drives As System.Collections.ObjectModel.ReadOnlyCollection(Of System.IO.DriveInfo) = My.Computer.FileSystem.Drives
        Dim tDrive As System.IO.DriveInfo

        Dim index As Integer = 0
        ' Each item reads like "C:\ Fixed", the drive root followed by its DriveType;
        ' btnWriteConfig_Click later uses only the first character of it.
        For Each tDrive In m_Drives

            cmbTargetDrive.Items.Add(tDrive.Name & " " & tDrive.DriveType.ToString)


            ' Compares only drive letters, since lastconfigwrite holds a single letter; if no
            ' drive matches, no item is selected.
            If Mid(My.Settings.lastconfigwrite, 1, 1) = Mid(tDrive.Name, 1, 1) Then
                cmbTargetDrive.SelectedIndex = index
            End If

            index = index + 1
        Next

        pnlWriteConfig.Visible = True
        pnlDeviceSettings.Visible = False
    End Sub

    ''' <summary>
    ''' The IP address panel is shown only for Fixed (index 1), the same index saveSettings stores
    ''' as "fixed".
    ''' </summary>
    Private Sub cmbFixedDynamic_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFixedDynamic.SelectedIndexChanged
        If cmbFixedDynamic.SelectedIndex = 1 Then
            pnlIPSettings.Visible = True
        Else
            pnlIPSettings.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Entering the key box clears it so a new key can be typed; tbNetworkKey_Leave puts the stored
    ''' key back if the box is left empty.
    ''' </summary>
    Private Sub tbNetworkKey_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNetworkKey.Enter
        tbNetworkKey.Text = ""
    End Sub

    Private Sub tbNetworkKey_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNetworkKey.Leave
        ' Restores the key last loaded or saved into appsettings, not whatever was typed before
        ' the box was entered.
        If tbNetworkKey.Text = "" Then tbNetworkKey.Text = appsettings.networkkey
    End Sub

    Private Sub tbNetworkKey_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNetworkKey.TextChanged

    End Sub

    ''' <summary>
    ''' Returns to the settings panel without writing; settings already saved by btnWrite_Click stay
    ''' saved.
    ''' </summary>
    Private Sub btnCancelWriteConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelWriteConfig.Click
        pnlDeviceSettings.Visible = True
        pnlWriteConfig.Visible = False
    End Sub

    ''' <summary>
    ''' Relies on btnWrite_Click having run first, because the network name, key, security, channels
    ''' and types are read from appsettings, which saveSettings filled then.
    ''' </summary>
    Private Sub btnWriteConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteConfig.Click
        Dim Setupfilename As String
        Dim Result As String


        ' Exits when no drive is selected. For an item like "E:\ Removable", the letter E is
        ' remembered and the file name becomes E:\SETUP.TXT.
        If Mid(cmbTargetDrive.SelectedItem, 1, 1) = "" Then Exit Sub
        My.Settings.lastconfigwrite = Mid(cmbTargetDrive.SelectedItem, 1, 1)
        Setupfilename = Mid(cmbTargetDrive.SelectedItem, 1, 1) & ":\" & "SETUP.TXT"

        Dim txt As String = ""

        Dim version As String
        If System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
            version = System.Deployment.Application.ApplicationDeployment.CurrentDeployment.CurrentVersion.ToString
        Else
            version = My.Application.Info.Version.ToString
        End If

        ' String values are wrapped in double quotes; the device name comes straight from its text
        ' box, and the SSID and key come from appsettings.
        txt = txt & "NAME=" & ControlChars.Quote & tbDeviceName.Text & ControlChars.Quote & vbCrLf
        txt = txt & "SSID=" & ControlChars.Quote & appsettings.networkName & ControlChars.Quote & vbCrLf
        txt = txt & "WIFI_KEY=" & ControlChars.Quote & appsettings.networkkey & ControlChars.Quote & vbCrLf

        ' Only a stored value of exactly "wpa2" is replaced by WPA_AUTO_WITH_PASS_PHRASE; every
        ' other security name is written as stored.
        If appsettings.securitytype = "wpa2" Then
            txt = txt & "SECURITY=WPA_AUTO_WITH_PASS_PHRASE" & vbCrLf
        Else
            txt = txt & "SECURITY=" & appsettings.securitytype & vbCrLf
        End If

        Dim chlist As String = ""
        ' With Default channels selected, the list stays empty and CHANNEL_LIST= is written with
        ' no value.
        If Not appsettings.channelListDefault Then
            If (appsettings.ch1 = True) Then
                chlist += "1,"
            End If
            If (appsettings.ch2 = True) Then
                chlist += "2,"
            End If
            If (appsettings.ch3 = True) Then
                chlist += "3,"
            End If
            If (appsettings.ch4 = True) Then
                chlist += "4,"
            End If
            If (appsettings.ch5 = True) Then
                chlist += "5,"
            End If
            If (appsettings.ch6 = True) Then
                chlist += "6,"
            End If
            If (appsettings.ch7 = True) Then
                chlist += "7,"
            End If
            If (appsettings.ch8 = True) Then
                chlist += "8,"
            End If
            If (appsettings.ch9 = True) Then
                chlist += "9,"
            End If
            If (appsettings.ch10 = True) Then
                chlist += "10,"
            End If
            If (appsettings.ch11 = True) Then
                chlist += "11,"
            End If
            If (appsettings.ch12 = True) Then
                chlist += "12,"
            End If
            ' Removes the trailing comma: with channels 1, 6 and 11 checked, "1,6,11," becomes
            ' "1,6,11".
            If chlist.Length > 1 Then
                If Mid(chlist, Len(chlist), 1) = "," Then
                    chlist = Mid(chlist, 1, Len(chlist) - 1)
                End If
            End If

        Else
            chlist = ""
        End If

        txt = txt & "CHANNEL_LIST=" & chlist & vbCrLf

        If appsettings.network_type.ToLower = "adhoc" Then
            txt = txt & "NETWORK_TYPE=A" & vbCrLf
        Else
            txt = txt & "NETWORK_TYPE=I" & vbCrLf
        End If

        ' The address lines use the text boxes directly; after saveSettings, they hold the same
        ' values as appsettings.
        If appsettings.addresstype = "fixed" Then
            Dim fixedadd As String = tbIPAddr1.Text & "." & tbIPAddr2.Text & "." & tbIPAddr3.Text & "." & tbIPAddr4.Text

            If Len(fixedadd) <> 19 Then
                txt = txt & "FIXED_IP=Y" & vbCrLf

                txt = txt & "IP_ADDRESS=" & tbIPAddr1.Text & "." & tbIPAddr2.Text & "." & tbIPAddr3.Text & "." & tbIPAddr4.Text & vbCrLf
                txt = txt & "IP_MASK=" & tbip_mask1.Text & "." & tbip_mask2.Text & "." & tbip_mask3.Text & "." & tbip_mask4.Text & vbCrLf
                txt = txt & "IP_GATEWAY=" & tbip_gateway1.Text & "." & tbip_gateway2.Text & "." & tbip_gateway3.Text & "." & tbip_gateway4.Text & vbCrLf
                txt = txt & "IP_DNS1=" & tbip_dns1_1.Text & "." & tbip_dns1_2.Text & "." & tbip_dns1_3.Text & "." & tbip_dns1_4.Text & vbCrLf
                ' DNS2 is written only when its first box is filled, which matches
                ' manual_ip_address_dns2_ok accepting all four boxes empty.
                If Not tbip_dns2_1.Text = "" Then
                    txt = txt & "IP_DNS2=" & tbip_dns2_1.Text & "." & tbip_dns2_2.Text & "." & tbip_dns2_3.Text & "." & tbip_dns2_4.Text & vbCrLf
                End If
            Else
                txt = txt & "FIXED_IP=N" & vbCrLf
            End If
        Else
            txt = txt & "FIXED_IP=N" & vbCrLf
        End If


        ' SAVE is always the last line of the file, after every setting line.
        txt = txt & "SAVE" & vbCrLf



        ' writefile returns "ok" on success and an error text otherwise; the ToUpper comparison
        ' accepts its lower-case "ok".
        Result = writefile(Setupfilename, txt)

        If Not Result.ToUpper = "OK" Then
            MsgBox(Result, vbExclamation, Me.Text)
        Else
            Dim reffilestr As String = ""
            Try
                '  Open the file again and verify
                Dim myOpenFile As New System.IO.StreamReader(Setupfilename)
                reffilestr = myOpenFile.ReadToEnd()
                myOpenFile.Close()
                ' The read-back text must equal the generated text exactly; any difference, or a
                ' read exception, leaves the write panel open so the user can retry.
                If Not reffilestr = txt Then
                    MsgBox("Error could not verify file. Please try again", vbCritical, Me.Text)
                Else
                    MsgBox("Configuration file written OK", vbInformation, Me.Text)
                    pnlDeviceSettings.Visible = True
                    pnlWriteConfig.Visible = False
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If


    End Sub

    ''' <summary>
    ''' Overwrites the file with output_string and reports the outcome as a string instead of
    ''' throwing, so callers must check for "ok".
    ''' </summary>
    Function writefile(ByVal fname As String, ByVal output_string As String) As String
        ''---------------------Subroutine to save to a file------------------------

        Dim myStreamWriter As System.IO.StreamWriter
        Try
            myStreamWriter = New System.IO.StreamWriter(fname)
            myStreamWriter.Write(output_string)
            myStreamWriter.Close()
            Return "ok"


        Catch ex As Exception
            ' An access-denied failure is recognised by its message text and gets an upper-case
            ' "ERROR. " prefix; every other failure gets "Error. ". Either one is shown to the
            ' user by btnWriteConfig_Click.
            If ex.Message.StartsWith("Access to the path") Then
                If ex.Message.EndsWith("is denied.") Then Return "ERROR. " & ex.Message
            End If


            Return "Error. " & ex.Message

        End Try

    End Function

    ''' <summary>
    ''' Closes the form without calling saveSettings.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The title is set after InitializeComponent so that it replaces any title set by the
    ''' designer.
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = "SpaceLogger Wirelss Configuration"
    End Sub

    ''' <summary>
    ''' One handler serves all twelve channel checkboxes: checking or unchecking any of them
    ''' switches the list from Default to Restrict.
    ''' </summary>
    Private Sub cbCh1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCh12.CheckedChanged, cbCh11.CheckedChanged, cbCh10.CheckedChanged, cbCh9.CheckedChanged, cbCh8.CheckedChanged, cbCh7.CheckedChanged, cbCh6.CheckedChanged, cbCh5.CheckedChanged, cbCh4.CheckedChanged, cbCh3.CheckedChanged, cbCh2.CheckedChanged, cbCh1.CheckedChanged
        '' Automatically selects the channel list radio button
        If rbChannelListDefault.Checked = True Then
            rbChannelListRestrict.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Persists the current controls without validating them or writing SETUP.TXT.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        saveSettings()
    End Sub

    Private Sub cmbNetworkType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNetworkType.SelectedIndexChanged

    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Opens the advanced settings form modally; this form waits until it closes and reads
        ' nothing back from it.
        Dim frmadv As New frmAdvancedSettings
        frmadv.ShowDialog()
    End Sub
End Class
