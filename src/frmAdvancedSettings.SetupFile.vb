' Builds a table of device settings and writes the form's current values out as a key=value setup
' file. setupSettings fills settings.settings with one entry per setting, recording its key, the
' name of the control that holds it, its type, any limits or quoting, and the display-to-stored
' pairs for combo boxes, then passes the form to settings.setupsettings. writesettingstofile later
' walks the same list in order, finds each control by name through a recursive search of the
' form's control tree, formats the value by type and hands the text to writefile. The event
' handlers keep the IP panel and the channel controls consistent with each other.
Imports System.IO

Partial Public Class frmAdvancedSettings
    Inherits System.Windows.Forms.Form

    Private Sub setupSettings()

        ' Records the name of the tab that is selected when the settings are set up.
        current_tab = TabControl1.SelectedTab.Name
        ' initialise the settings list.
        Dim ds1 As clsDiscovererDeviceSetting
        Dim cbvals As clsChkBoxVals
        Dim dd_val As clsDDValues

        ' Each entry pairs the key written to the file (setting_name) with the control that holds
        ' its value (setting_form_name). Entries go into the list in this order, and
        ' writesettingstofile emits lines in the same order, so NAME is written first.
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "tbDeviceName"
        ds1.setting_name = "NAME"
        ds1.setting_maxlen = 64
        ds1.setting_type = "string"
        ds1.setting_display_name = "Device name"
        ds1.setting_required = True
        ' Quoted string values are wrapped in double quotes on output. For example, a device name
        ' of Station1 is written as NAME="Station1".
        ds1.quoted = True
        settings.settings.Add(ds1)

        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "tbNetworkName"
        ds1.setting_name = "SSID"
        ds1.setting_maxlen = 64
        ds1.setting_type = "string"
        ds1.quoted = True
        ds1.setting_display_name = "Network name"
        ds1.setting_required = True
        settings.settings.Add(ds1)


        ' Combo entries store display/recorded pairs. The writer matches the combo's selected text
        ' against display_value and writes recorded_value, so the item text in the control must
        ' equal display_value exactly. For example, selecting "WEP 64bit (10 digits)" writes
        ' SECURITY=WEP_40.
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "cmbSecurity"
        ds1.setting_name = "SECURITY"
        ds1.setting_type = "combo"
        ds1.setting_display_name = "Security mode"
        ds1.setting_required = True

        dd_val = New clsDDValues
        dd_val.display_value = "Open (No Security)"
        dd_val.recorded_value = "OPEN"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "WEP 64bit (10 digits)"
        dd_val.recorded_value = "WEP_40"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "WEP 128bit (26 digits)"
        dd_val.recorded_value = "WEP_104"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "WPA with key"
        dd_val.recorded_value = "WPA_WITH_KEY"
        ds1.setting_dd_values.Add(dd_val)

        dd_val = New clsDDValues
        dd_val.display_value = "WPA with pass prhase"
        dd_val.recorded_value = "WPA_WITH_PASS_PHRASE"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "WPA2 with key"
        dd_val.recorded_value = "WPA2_WITH_KEY"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "WPA2 with pass prhase"
        dd_val.recorded_value = "WPA2_WITH_PASS_PHRASE"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "WPA auto with key"
        dd_val.recorded_value = "WPA_AUTO_WITH_KEY"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "WPA auto with pass prhase"
        dd_val.recorded_value = "WPA_AUTO_WITH_PASS_PHRASE"
        ds1.setting_dd_values.Add(dd_val)

        settings.settings.Add(ds1)


        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "tbNetworkKey"
        ds1.setting_name = "WIFI_KEY"
        ds1.setting_maxlen = 64
        ds1.setting_type = "string"
        ds1.quoted = True
        ds1.setting_display_name = "Network key"
        ds1.setting_required = True
        settings.settings.Add(ds1)

        ' This entry's type is "checkboxlist", which none of the branches in writesettingstofile
        ' match, so it contributes no line there. The channel list that is written comes from the
        ' "chklist" entry further down.
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "cbChan"
        ds1.setting_name = "CHANNEL_LIST"
        ds1.setting_type = "checkboxlist"
        ' Do...Loop Until runs the body before it tests the condition, so this adds the names "1"
        ' through "12" and then stops once i reaches 13.
        Dim i As Integer = 1
        Do
            cbvals = New clsChkBoxVals
            cbvals.name = i.ToString
            ds1.chkboxes.Add(cbvals)
            i += 1
        Loop Until i > 12
        settings.settings.Add(ds1)

        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "cmbNetworkType"
        ds1.setting_name = "NETWORK_TYPE"
        dd_val = New clsDDValues
        dd_val.display_value = "Infrastructure"
        dd_val.recorded_value = "I"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "Adhoc"
        dd_val.recorded_value = "A"
        ds1.setting_dd_values.Add(dd_val)
        ds1.setting_type = "combo"
        ds1.quoted = False
        settings.settings.Add(ds1)


        ' cmbFixedDynamic also controls whether the five network IP entries are written:
        ' writesettingstofile skips them unless "Fixed" is selected. For example, choosing
        ' "Dynamic" writes FIXED_IP=N and no IP_ADDRESS line.
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "cmbFixedDynamic"
        ds1.setting_name = "FIXED_IP"
        dd_val = New clsDDValues
        dd_val.display_value = "Fixed"
        dd_val.recorded_value = "Y"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "Dynamic"
        dd_val.recorded_value = "N"
        ds1.setting_dd_values.Add(dd_val)
        ds1.setting_type = "combo"
        ds1.quoted = False
        ds1.setting_default_value = "N"
        settings.settings.Add(ds1)


        ds1 = New clsDiscovererDeviceSetting
        ' Each box name is appended to the prefix "cbCh", which gives the control names cbCh1 to
        ' cbCh12. These are the same check boxes that cbCh1_CheckedChanged and
        ' rbChannelListDefault_CheckedChanged handle.
        ds1.setting_type = "chklist"
        ds1.setting_name = "CHANNEL_LIST"
        ds1.setting_form_name = "cbCh"
        Dim j As Integer
        j = 1
        Do
            cbvals = New clsChkBoxVals
            cbvals.name = j.ToString
            ds1.chkboxes.Add(cbvals)
            j += 1
        Loop Until j > 12
        settings.settings.Add(ds1)


        ' For ipaddr entries the form name is a prefix: the writer appends 1 to 4 to reach the
        ' four octet text boxes, for example tbIPAddr1 to tbIPAddr4.
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_type = "ipaddr"
        ds1.setting_name = "IP_ADDRESS"
        ds1.setting_form_name = "tbIPAddr"
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_type = "ipaddr"
        ds1.setting_name = "IP_MASK"
        ds1.setting_form_name = "tbip_mask"
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_type = "ipaddr"
        ds1.setting_name = "IP_GATEWAY"
        ds1.setting_form_name = "tbip_gateway"
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_type = "ipaddr"
        ds1.setting_name = "IP_DNS1"
        ' The trailing underscore keeps the octet number separate from the DNS number in the
        ' control names, so the boxes are tbip_dns1_1 to tbip_dns1_4.
        ds1.setting_form_name = "tbip_dns1_"
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_type = "ipaddr"
        ds1.setting_name = "IP_DNS2"
        ds1.setting_form_name = "tbip_dns2_"
        settings.settings.Add(ds1)

        ds1 = New clsDiscovererDeviceSetting

        ds1.setting_form_name = "cmbBaud"
        ds1.setting_name = "BAUD"

        dd_val = New clsDDValues
        dd_val.display_value = "110"
        dd_val.recorded_value = "110"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "300"
        dd_val.recorded_value = "300"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "1200"
        dd_val.recorded_value = "1200"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "2400"
        dd_val.recorded_value = "2400"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "4800"
        dd_val.recorded_value = "4800"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "9600"
        dd_val.recorded_value = "9600"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "19200"
        dd_val.recorded_value = "19200"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "38400"
        dd_val.recorded_value = "38400"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "57600"
        dd_val.recorded_value = "57600"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "115200"
        dd_val.recorded_value = "115200"
        ds1.setting_dd_values.Add(dd_val)


        ds1.setting_type = "combo"
        ds1.quoted = False
        settings.settings.Add(ds1)


        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "tbPrefix"
        ds1.setting_name = "PREFIX"
        ds1.setting_maxlen = 30
        ds1.setting_type = "string"
        ds1.quoted = True
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "tbSTX"
        ds1.setting_name = "STX"
        ds1.setting_maxlen = 30
        ds1.setting_type = "string"
        ds1.quoted = True
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "tbETX"
        ds1.setting_name = "ETX"
        ds1.setting_maxlen = 30
        ds1.setting_type = "string"
        ds1.quoted = True
        settings.settings.Add(ds1)

        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "chkTimestamp"
        ds1.setting_name = "TIMESTAMP"
        ds1.setting_type = "yesno"
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "chkLogSTX"
        ds1.setting_name = "LOGSTX"
        ds1.setting_type = "yesno"
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "chkLogETX"
        ds1.setting_name = "LOGETX"
        ds1.setting_type = "yesno"
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "chkNewline"
        ds1.setting_name = "NEWLINE"
        ds1.setting_type = "yesno"
        settings.settings.Add(ds1)

        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "chkLatest"
        ds1.setting_name = "LATEST"
        ds1.setting_type = "yesno"
        settings.settings.Add(ds1)

        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "chkLograw"
        ds1.setting_name = "LOGRAW"
        ds1.setting_type = "yesno"
        settings.settings.Add(ds1)

        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "cmbWSUnits"
        ds1.setting_name = "WSUNITS"
        dd_val = New clsDDValues
        dd_val.display_value = "Meters/Sec (MPS)"
        dd_val.recorded_value = "MPS"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "Miles/Hour (MPH)"
        dd_val.recorded_value = "MPH"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "Knots (KTS)"
        dd_val.recorded_value = "KTS"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "Feet/Second (FPS)"
        dd_val.recorded_value = "FPS"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "Kilometers/Hour (KPH)"
        dd_val.recorded_value = "KPH"
        ds1.setting_dd_values.Add(dd_val)
        ds1.setting_type = "combo"
        ds1.quoted = False
        settings.settings.Add(ds1)


        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "tbAveTime"
        ds1.setting_name = "AVE_TIME"
        ' Min/max limits, like maxlen, are stored on the entry. writesettingstofile writes the
        ' text exactly as typed and does not check it against them.
        ds1.setting_max_val = 60
        ds1.setting_min_val = 0
        ds1.setting_type = "number"
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "cmbSensor"
        ds1.setting_name = "SENSOR"
        dd_val = New clsDDValues
        dd_val.display_value = "WS1"
        dd_val.recorded_value = "WS1"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "WS2"
        dd_val.recorded_value = "WS2"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "WS3"
        dd_val.recorded_value = "WS3"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "METPAK"
        dd_val.recorded_value = "METPAK"
        ds1.setting_dd_values.Add(dd_val)
        dd_val = New clsDDValues
        dd_val.display_value = "METPAK PRO"
        dd_val.recorded_value = "METPAKPRO"
        ds1.setting_dd_values.Add(dd_val)
        ds1.setting_type = "combo"
        ds1.quoted = False
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "tbTBSF"
        ds1.setting_name = "TBSF"
        ds1.setting_max_val = 65535
        ds1.setting_min_val = 0
        ds1.setting_type = "number"
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "tbHPAOffset"
        ds1.setting_name = "HPA_OFFSET"
        ' The limits may be fractional and negative. This range allows one decimal place on either
        ' side of zero.
        ds1.setting_max_val = 999.9
        ds1.setting_min_val = -999.9
        ds1.setting_type = "number"
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "tbDIROffset"
        ds1.setting_name = "DIR_OFFSET"
        ds1.setting_max_val = 180
        ds1.setting_min_val = -180
        ds1.setting_type = "number"
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "tbFTPUser"
        ds1.setting_name = "FTP_USER"
        ds1.setting_maxlen = 32
        ds1.setting_type = "string"
        ds1.quoted = True
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "tbFTPPassword"
        ds1.setting_name = "FTP_PASSWORD"
        ds1.setting_maxlen = 32
        ds1.setting_type = "string"
        ds1.quoted = True
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ' FTP_ADDRESS is an ipaddr entry but is not in the Fixed-only list in writesettingstofile,
        ' so it is always written, whatever cmbFixedDynamic shows.
        ds1.setting_type = "ipaddr"
        ds1.setting_name = "FTP_ADDRESS"
        ds1.setting_form_name = "tbFTPAddress"
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "tbFTPDir"
        ds1.setting_name = "FTP_DIR"
        ds1.setting_maxlen = 32
        ds1.setting_type = "string"
        ds1.quoted = True
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "chkSNTPEnabled"
        ds1.setting_name = "SNTP_ENABLED"
        ds1.setting_type = "yesno"
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "tbSNTPServer"
        ds1.setting_name = "SNTP_SERVER"
        ds1.setting_maxlen = 64
        ds1.setting_type = "string"
        ds1.quoted = True
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "tbSNTPTimezone"
        ds1.setting_name = "SNTP_TIMEZONE"
        ds1.setting_max_val = 720
        ds1.setting_min_val = 1
        ds1.setting_type = "number"
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "tbSNTPUpdate"
        ds1.setting_name = "SNTP_UPDATE"
        ds1.setting_max_val = 1440
        ds1.setting_min_val = 1
        ds1.setting_type = "number"
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "tbWSADDR"
        ds1.setting_name = "DB_SERVER"
        ds1.setting_maxlen = 32
        ds1.setting_type = "string"
        ds1.quoted = True
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "tbWSSERVICEURL"
        ds1.setting_name = "DB_SERVICE"
        ds1.setting_maxlen = 32
        ds1.setting_type = "string"
        ds1.quoted = True
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "tbWSPWD"
        ds1.setting_name = "DB_SECRET"
        ds1.setting_maxlen = 32
        ds1.setting_type = "string"
        ds1.quoted = True
        settings.settings.Add(ds1)
        ds1 = New clsDiscovererDeviceSetting
        ds1.setting_form_name = "tbLOCATION"
        ds1.setting_name = "LOCATION"
        ds1.setting_maxlen = 32
        ds1.setting_type = "string"
        ds1.quoted = True
        settings.settings.Add(ds1)

        ' Called only after every entry has been added, so it receives the complete list along
        ' with the form.
        settings.setupsettings(Me)

    End Sub

    ''' <summary>
    ''' Hides the IP settings panel only when "Dynamic" is the selected item. Any other selection
    ''' shows the panel.
    ''' </summary>
    Private Sub cmbFixedDynamic_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFixedDynamic.SelectedIndexChanged
        If cmbFixedDynamic.SelectedItem = "Dynamic" Then
            pnlIPSettings.Visible = False
        Else
            pnlIPSettings.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' One handler serves all twelve channel boxes. If any box is checked, the restrict option is
    ''' selected; when the last one is cleared, the default option is selected again.
    ''' </summary>
    Private Sub cbCh1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCh1.CheckedChanged, cbCh2.CheckedChanged, cbCh11.CheckedChanged, cbCh10.CheckedChanged, cbCh9.CheckedChanged, cbCh8.CheckedChanged, cbCh7.CheckedChanged, cbCh6.CheckedChanged, cbCh5.CheckedChanged, cbCh4.CheckedChanged, cbCh3.CheckedChanged, cbCh12.CheckedChanged
        Dim allun As Boolean
        allun = True
        If cbCh1.Checked Then allun = False
        If cbCh2.Checked Then allun = False
        If cbCh3.Checked Then allun = False
        If cbCh4.Checked Then allun = False
        If cbCh5.Checked Then allun = False
        If cbCh6.Checked Then allun = False
        If cbCh7.Checked Then allun = False
        If cbCh8.Checked Then allun = False
        If cbCh9.Checked Then allun = False
        If cbCh10.Checked Then allun = False
        If cbCh11.Checked Then allun = False
        If cbCh12.Checked Then allun = False
        If allun Then
            rbChannelListDefault.Checked = True
        Else
            rbChannelListRestrict.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Clearing the boxes raises cbCh1_CheckedChanged for each box that changes. While some boxes
    ''' are still checked, that handler may select rbChannelListRestrict. Once the last box is
    ''' cleared it selects rbChannelListDefault again, so the sequence ends with every box clear and
    ''' the default option checked. Setting Checked to False on a box that is already clear raises
    ''' no event, which stops the recursion.
    ''' </summary>
    Private Sub rbChannelListDefault_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbChannelListDefault.CheckedChanged
        If rbChannelListDefault.Checked Then
            cbCh1.Checked = False
            cbCh2.Checked = False
            cbCh3.Checked = False
            cbCh4.Checked = False
            cbCh5.Checked = False
            cbCh6.Checked = False
            cbCh7.Checked = False
            cbCh8.Checked = False
            cbCh9.Checked = False
            cbCh10.Checked = False
            cbCh11.Checked = False
            cbCh12.Checked = False
        End If
    End Sub


    ''' <summary>
    ''' Creates or overwrites fname with output_string. Returns "ok" on success or an error string
    ''' otherwise, and never throws to the caller.
    ''' </summary>
    Public Function writefile(ByVal fname As String, ByVal output_string As String) As String
        Try

            Dim fs As StreamWriter

            fs = New StreamWriter(fname)

            fs.Write(output_string)

            fs.Close()
            Return "ok"
        Catch ex As Exception
            ' Access-denied failures are reported with an upper-case "ERROR. " prefix and all
            ' other failures with "Error. ", so callers can tell them apart. The choice is made
            ' from the exception's message text, not its type.
            If ex.Message.StartsWith("Access to the path") Then
                If ex.Message.EndsWith("is denied.") Then
                    Return "ERROR. " & ex.Message
                End If
            End If
            Return "Error. " & ex.Message
        End Try


    End Function

    ''' <summary>
    ''' The parameter and return value are untyped. The caller's assignment casts the result to the
    ''' control type it expects, and gets Nothing when no control has that name.
    ''' </summary>
    Private Function findControl(ByVal inname)
        Return getctrlbyname(inname, Me.Controls)

    End Function
    ''' <summary>
    ''' Clears the Text of every control, at any depth, whose name begins with inname. For example,
    ''' "lblErr" clears both lblErrName and lblErr itself. Each control is checked before its
    ''' children, and the function always returns Nothing.
    ''' </summary>
    Private Function do_clear_errlables(ByVal inname As String, ByVal inctls As Control.ControlCollection)
        Dim inctl As Control = Nothing
        For Each ctl As Control In inctls
            Debug.Print(ctl.Name)
            If ctl.Name.StartsWith(inname) Then
                ctl.Text = ""
            End If
            If Not IsNothing(ctl.Controls) Then
                inctl = do_clear_errlables(inname, ctl.Controls)
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' A depth-first search that tests each control before descending into its children. It returns
    ''' the first match in that order, or Nothing once the whole tree has been searched without a
    ''' match. Every visited name is printed to the debug output.
    ''' </summary>
    Private Function getctrlbyname(ByVal inname As String, ByVal inctls As Control.ControlCollection)
        Dim inctl As Control = Nothing
        For Each ctl As Control In inctls
            Debug.Print(ctl.Name)
            If ctl.Name = inname Then
                Return ctl
            End If
            If Not IsNothing(ctl.Controls) Then
                inctl = getctrlbyname(inname, ctl.Controls)
                If Not IsNothing(inctl) Then
                    Return inctl
                End If
            End If
        Next
        Return Nothing
    End Function


    ''' <summary>
    ''' Builds the setup text from settings.settings and the current control values, then returns
    ''' writefile's status string. setupSettings must already have filled the list, or only the
    ''' header and the SAVE line are produced. Setting types not handled below produce no line.
    ''' </summary>
    Private Function writesettingstofile(ByVal fname) As String
        Dim output As String = ""

        ' Each line ends with CR+LF, starting with this comment header.
        output &= "// Setup File " & vbCrLf

        Dim build As String

        If System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
            build = System.Deployment.Application.ApplicationDeployment.CurrentDeployment.CurrentVersion.ToString
        Else
            build = My.Application.Info.Version.ToString
        End If

        For Each setting As clsDiscovererDeviceSetting In settings.settings
            ' Empty text boxes are left out of the file entirely, so the device receives no value
            ' for that key. A missing control is skipped without error for these two types.
            If setting.setting_type = "string" Or setting.setting_type = "number" Then
                If setting.setting_name.ToLower = "location" Then
                    Debug.Print("HELLO")
                End If
                Dim t As TextBox = findControl(setting.setting_form_name)
                If Not IsNothing(t) Then
                    Dim s As String = t.Text
                    If s <> "" Then
                        If setting.quoted Then
                            s = """" & s & """"
                        Else
                            s = t.Text
                        End If
                        output &= setting.setting_name & "=" & s & vbCrLf
                    End If
                End If
            End If
            ' Check boxes always produce a line, Y when checked and N otherwise. Unlike text
            ' boxes, this branch expects the control to exist.
            If setting.setting_type = "yesno" Then
                Dim t As CheckBox = findControl(setting.setting_form_name)
                If t.Checked Then
                    output &= setting.setting_name & "=" & "Y" & vbCrLf
                Else
                    output &= setting.setting_name & "=" & "N" & vbCrLf
                End If
            End If
            If setting.setting_type = "combo" Then
                Dim t As ComboBox = findControl(setting.setting_form_name)
                Dim val As String = ""
                ' The loop does not stop at the first match, so if two pairs shared a display
                ' text, the later one would be used. If nothing is selected or nothing matches,
                ' val stays empty and no line is written.
                For Each ddv As clsDDValues In setting.setting_dd_values
                    If ddv.display_value = t.SelectedItem Then
                        val = ddv.recorded_value
                    End If
                Next
                If val <> "" Then
                    ' Only SECURITY leaves quoted unset in setupSettings; every other combo sets
                    ' it to False.
                    If setting.quoted Then
                        val = """" & val & """"
                    End If
                    output &= setting.setting_name & "=" & val & vbCrLf
                End If
            End If


            If setting.setting_type = "ipaddr" Then
                Dim allok As Boolean = True
                ' Only the five network address keys depend on the Fixed/Dynamic choice. Other
                ' ipaddr entries, such as FTP_ADDRESS, always pass.
                Select Case setting.setting_name
                    Case "IP_ADDRESS", "IP_MASK", "IP_GATEWAY", "IP_DNS1", "IP_DNS2"
                        If cmbFixedDynamic.SelectedItem <> "Fixed" Then
                            allok = False
                        End If
                End Select
                If allok Then
                    Dim val As String = ""
                    Dim t As TextBox
                    ' Joins the four octet boxes with dots, so 192, 168, 0 and 1 become
                    ' 192.168.0.1. Empty boxes are joined as they are, so all-empty octets give
                    ' "...".
                    For i = 1 To 4
                        t = findControl(setting.setting_form_name & i.ToString)
                        val &= t.Text
                        If i < 4 Then
                            val &= "."
                        End If
                    Next
                    output &= setting.setting_name & "=" & val & vbCrLf

                End If
            End If


            ' Adds the name of each checked box followed by a comma, then removes the final comma.
            ' For example, boxes 1, 6 and 11 give "1,6,11," and then "1,6,11". The key is written
            ' even when no box is checked, with an empty value.
            If setting.setting_type = "chklist" Then
                Dim val As String = ""
                For Each chkbx As clsChkBoxVals In setting.chkboxes
                    Dim t As CheckBox = findControl(setting.setting_form_name & chkbx.name)
                    If Not IsNothing(t) Then
                        If t.Checked Then
                            val &= chkbx.name & ","
                        End If
                    End If

                Next
                If val <> "" Then
                    If Mid$(val, Len(val), 1) = "," Then
                        val = Mid$(val, 1, Len(val) - 1)
                    End If
                End If
                output &= setting.setting_name & "=" & val & vbCrLf

            End If
        Next
        ' SAVE is always the last line, after every setting line.
        output &= "SAVE" & vbCrLf

        ' Passes writefile's result back unchanged: "ok", or a message beginning "ERROR. " or
        ' "Error. ".
        Return writefile(fname, output)

    End Function


End Class
