Imports System.IO
Imports JalriVio

''' <summary>
''' Tests of the advanced-settings form, driven through its own menu items, tabs and controls. Each
''' test instance gets its own folder under the temp path, so config files written by one test are
''' never opened by another.
''' </summary>
Public Class AdvancedSettingsTests
    ''' <summary>
    ''' The new GUID in 32-digit "N" form makes the folder name unique to this instance.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "cfg" & Guid.NewGuid().ToString("N"))

    ''' <summary>
    ''' The folder must exist before any test writes into it, because File.WriteAllText does not
    ''' create directories.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(dir)
    End Sub

    ''' <summary>
    ''' Joins the lines with CRLF and ends with a trailing CRLF, the same layout the saved file is
    ''' later compared against, and returns the full path; for example CfgFile("x.CFG", "A", "B")
    ''' writes "A", CRLF, "B", CRLF.
    ''' </summary>
    Private Function CfgFile(ByVal name As String, ByVal ParamArray lines As String()) As String
        Dim p = Path.Combine(dir, name)
        File.WriteAllText(p, String.Join(vbCrLf, lines) & vbCrLf)
        Return p
    End Function

    ''' <summary>
    ''' The answer for the file dialog is registered before the click that opens that dialog, and it
    ''' names the file and the Open button.
    ''' </summary>
    Private Sub Open(ByVal a As frmAdvancedSettings, ByVal file As String)
        Answer(Sub(d) ChooseFile(d, file, "Open"))
        a.OpenToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub OpenFillsTheFormFromACommentedFileOnly()
        ' This file has the same NAME and SSID as the good one but lacks the "// Setup File" first
        ' line, so it shows that the header, not the keys, decides whether the form is filled.
        Dim bad = CfgFile("bad.CFG", "NAME=""Station 9""", "SSID=""Field""")
        ' File codes map to display items: WEP_104 becomes "WEP 128bit (26 digits)",
        ' NETWORK_TYPE=A becomes "Adhoc" and FIXED_IP=Y becomes "Fixed"; MYKEY is no known setting
        ' and lands in the custom-settings grid.
        Dim good = CfgFile("good.CFG", "// Setup File", "NAME=""Station 9""", "SSID=""Field""", "SECURITY=WEP_104",
                           "WIFI_KEY=""abcdef""", "CHANNEL_LIST=1,6,11", "NETWORK_TYPE=A", "FIXED_IP=Y", "IP_ADDRESS=10.0.0.5",
                           "BAUD=9600", "AVE_TIME=10", "HPA_OFFSET=-2.5", "TIMESTAMP=Y", "LOGRAW=N", "MYKEY=hello", "SAVE")
        WithForm(Of frmAdvancedSettings)(Sub(a)
                     Open(a, bad)
                     ' After the header-less file is opened, both boxes are still empty.
                     Assert.Equal({"", ""}, {a.tbDeviceName.Text, a.tbNetworkName.Text})

                     Open(a, good)
                     Assert.Equal({"Station 9", "Field", "abcdef"}, {a.tbDeviceName.Text, a.tbNetworkName.Text, a.tbNetworkKey.Text})
                     Assert.Equal({"WEP 128bit (26 digits)", "Adhoc", "Fixed", "9600"},
                                  {a.cmbSecurity.SelectedItem, a.cmbNetworkType.SelectedItem, a.cmbFixedDynamic.SelectedItem, a.cmbBaud.SelectedItem})
                     ' Finds cbCh1 to cbCh12 by name and keeps the numbers of the checked boxes,
                     ' so CHANNEL_LIST=1,6,11 must check exactly those three.
                     Assert.Equal({"1", "6", "11"}, Enumerable.Range(1, 12).Where(Function(i) CType(a.Controls.Find("cbCh" & i, True)(0), CheckBox).Checked).Select(Function(i) i.ToString()))
                     Assert.Equal("10.0.0.5", GetAddress(a, "tbIPAddr"))
                     Assert.Equal({"10", "-2.5"}, {a.tbAveTime.Text, a.tbHPAOffset.Text})
                     Assert.Equal({True, False}, {a.chkTimestamp.Checked, a.chkLograw.Checked})
                     ' The unknown key and its value fill the first row of the custom-settings
                     ' grid.
                     Assert.Equal({"MYKEY", "hello"}, {a.dgvCustomSettings.Rows(0).Cells(0).Value, a.dgvCustomSettings.Rows(0).Cells(1).Value})
                 End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesTheTableInOrderAndOpensAsItWas()
        ' The name has no extension; the later read of saved & ".CFG" shows that the form adds
        ' ".CFG" on save.
        Dim saved = Path.Combine(dir, "station")
        RunUi(Sub()
                  Dim m = OpenMain()
                  ' The window is opened twice from the menu, as a user may; each time it starts afresh.
                  Answer(Sub(f) f.Close())
                  m.AdvancedSettingsToolStripMenuItem.PerformClick()
                  Answer(Sub(f)
                             Dim a = CType(f, frmAdvancedSettings)
                             a.tbDeviceName.Text = "Station 9"
                             a.tbNetworkName.Text = "Field"
                             ' This display item is written as SECURITY=WPA2_WITH_KEY.
                             a.cmbSecurity.SelectedItem = "WPA2 with key"
                             a.tbNetworkKey.Text = "abcdef"
                             a.cbCh6.Checked = True
                             a.cmbNetworkType.SelectedItem = "Infrastructure"
                             a.cmbFixedDynamic.SelectedItem = "Dynamic"
                             a.cmbBaud.SelectedItem = "9600"
                             a.tbAveTime.Text = "10"
                             a.tbHPAOffset.Text = "-2.5"
                             a.chkTimestamp.Checked = True
                             SetAddress(a, "tbFTPAddress", "1.2.3.4")
                             ' A file that cannot be written is reported, not passed over.
                             Directory.CreateDirectory(saved & "-dir.CFG")
                             ' Holds the message-box text so it can be checked after the click
                             ' returns.
                             Dim shown As String = ""
                             ' The form adds ".CFG", so this choice targets a path that was just
                             ' created as a directory; the write fails and the message box gets an
                             ' access error.
                             Answer(Sub(d) ChooseFile(d, saved & "-dir", "Save"))
                             Answer(Sub(b)
                                        shown = MessageText(b)
                                        Press(b, "OK")
                                    End Sub)
                             a.SaveToolStripMenuItem.PerformClick()
                             Assert.StartsWith("ERROR. Access to the path", shown)
                             ' The second save goes to a writable path and must produce the file
                             ' checked below.
                             Answer(Sub(d) ChooseFile(d, saved, "Save"))
                             a.SaveToolStripMenuItem.PerformClick()
                             f.Close()
                         End Sub)
                  m.AdvancedSettingsToolStripMenuItem.PerformClick()
                  m.Close()
              End Sub)
        ' The header keeps a trailing space, and keys come in a fixed order rather than the order
        ' of entry; CHANNEL_LIST follows FIXED_IP here but came earlier in good.CFG, so reading
        ' does not depend on order. Options never touched (LOGSTX, LOGETX, NEWLINE, LATEST,
        ' LOGRAW, SNTP_ENABLED) are still written, as N.
        Assert.Equal("// Setup File " & vbCrLf & "NAME=""Station 9""" & vbCrLf & "SSID=""Field""" & vbCrLf & "SECURITY=WPA2_WITH_KEY" & vbCrLf &
                     "WIFI_KEY=""abcdef""" & vbCrLf & "NETWORK_TYPE=I" & vbCrLf & "FIXED_IP=N" & vbCrLf & "CHANNEL_LIST=6" & vbCrLf &
                     "BAUD=9600" & vbCrLf & "TIMESTAMP=Y" & vbCrLf & "LOGSTX=N" & vbCrLf & "LOGETX=N" & vbCrLf & "NEWLINE=N" & vbCrLf &
                     "LATEST=N" & vbCrLf & "LOGRAW=N" & vbCrLf & "AVE_TIME=10" & vbCrLf & "HPA_OFFSET=-2.5" & vbCrLf &
                     "FTP_ADDRESS=1.2.3.4" & vbCrLf & "SNTP_ENABLED=N" & vbCrLf & "SAVE" & vbCrLf, File.ReadAllText(saved & ".CFG"))

        WithForm(Of frmAdvancedSettings)(Sub(a)
                     ' Reopening the saved file must give back every value that was entered,
                     ' proving the save and the open agree.
                     Open(a, saved & ".CFG")
                     Assert.Equal({"Station 9", "Field", "abcdef", "10", "-2.5"}, {a.tbDeviceName.Text, a.tbNetworkName.Text, a.tbNetworkKey.Text, a.tbAveTime.Text, a.tbHPAOffset.Text})
                     Assert.Equal({"WPA2 with key", "Infrastructure", "Dynamic", "9600"},
                                  {a.cmbSecurity.SelectedItem, a.cmbNetworkType.SelectedItem, a.cmbFixedDynamic.SelectedItem, a.cmbBaud.SelectedItem})
                     Assert.Equal({True, True, False}, {a.cbCh6.Checked, a.chkTimestamp.Checked, a.chkLograw.Checked})
                     Assert.Equal("1.2.3.4", GetAddress(a, "tbFTPAddress"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub LeavingTheWirelessTabIsRefusedWhileItIsInvalid()
        WithForm(Of frmAdvancedSettings)(Sub(a)
                     ' With every wireless field empty, the tab change is refused and the
                     ' selection stays on the wireless tab, while four error labels are filled.
                     a.TabControl1.SelectedTab = a.SensorSettings
                     Assert.Same(a.WirelessSettings, a.TabControl1.SelectedTab)
                     Assert.Equal({"You must provide a device name", "You must provide a network name", "You must select a security setting", "You must provide a network key"},
                                  {a.lblErrtbDeviceName.Text, a.lblErrtbNetworkName.Text, a.lblErrcmbSecurity.Text, a.lblErrtbNetworkKey.Text})
                     a.tbDeviceName.Text = "Station 9"
                     ' An error label clears as soon as its field becomes valid, without another
                     ' attempt to leave the tab.
                     Assert.Equal("", a.lblErrtbDeviceName.Text)

                     a.tbNetworkName.Text = "Field"
                     a.cmbSecurity.SelectedItem = "WPA2 with key"
                     a.tbNetworkKey.Text = "abcdef"
                     a.cmbFixedDynamic.SelectedItem = "Fixed"
                     ' 300 is outside 0 to 255, so this address is invalid; the other four
                     ' addresses are valid, so only the IP error keeps the tab from changing.
                     SetAddress(a, "tbIPAddr", "10.0.0.300")
                     SetAddress(a, "tbip_mask", "255.0.0.0")
                     SetAddress(a, "tbip_gateway", "10.0.0.1")
                     SetAddress(a, "tbip_dns1_", "10.0.0.2")
                     SetAddress(a, "tbip_dns2_", "10.0.0.3")
                     a.TabControl1.SelectedTab = a.SensorSettings
                     Assert.Same(a.WirelessSettings, a.TabControl1.SelectedTab)
                     Assert.Equal("Invalid IP Address", a.lblErrtbIPAddr.Text)

                     a.tbIPAddr4.Text = "5"
                     a.TabControl1.SelectedTab = a.SensorSettings
                     Assert.Same(a.SensorSettings, a.TabControl1.SelectedTab)
                 End Sub)
    End Sub

    <Fact>
    Public Sub AddressPanelAndChannelChoiceFollowTheUser()
        WithForm(Of frmAdvancedSettings)(Sub(a)
                     ' Choosing "Fixed" shows the IP panel and "Dynamic" hides it again.
                     a.cmbFixedDynamic.SelectedItem = "Fixed"
                     Assert.True(a.pnlIPSettings.Visible)
                     a.cmbFixedDynamic.SelectedItem = "Dynamic"
                     Assert.False(a.pnlIPSettings.Visible)

                     ' Checking one channel selects the restrict option by itself, and choosing
                     ' the default option clears the channel boxes.
                     a.cbCh6.Checked = True
                     Assert.True(a.rbChannelListRestrict.Checked)
                     a.rbChannelListDefault.Checked = True
                     Assert.False(a.cbCh6.Checked)
                 End Sub)
    End Sub
End Class
