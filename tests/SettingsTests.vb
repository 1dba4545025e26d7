Imports System.IO
Imports JalriVio

''' <summary>
''' xUnit builds a fresh instance for each test. Each test drives frmSettings on its own UI thread
''' through WithForm and checks the results only after that thread has ended.
''' </summary>
Public Class SettingsTests
    ''' <summary>
    ''' Each key is the prefix of four boxes, so SetAddress with "tbIPAddr" fills tbIPAddr1 to
    ''' tbIPAddr4 with 192, 168, 1 and 50.
    ''' </summary>
    Private Shared ReadOnly Addresses As New Dictionary(Of String, String) From {
        {"tbIPAddr", "192.168.1.50"}, {"tbip_mask", "255.255.255.0"}, {"tbip_gateway", "192.168.1.1"},
        {"tbip_dns1_", "8.8.8.8"}, {"tbip_dns2_", "8.8.4.4"}}

    ''' <summary>
    ''' xUnit runs this constructor before every test, so both saved settings start cleared and no
    ''' test sees what an earlier one stored.
    ''' </summary>
    Public Sub New()
        JalriVio.My.MySettings.Default.appsettings_enc = ""
        JalriVio.My.MySettings.Default.lastdevicename = ""
    End Sub

    <Fact>
    Public Sub WriteKeepsTheSettingsForTheNextWindow()
        WithForm(Of frmSettings)(Sub(w)
                     w.tbDeviceName.Text = "Station-7"
                     w.tbNetworkName.Text = "HomeNet"
                     w.tbNetworkKey.Text = "secret-key"
                     w.cmbSecurity.SelectedIndex = 5
                     w.cmbNetworkType.SelectedIndex = 1
                     w.cmbFixedDynamic.SelectedIndex = 1
                     For Each a In Addresses
                         SetAddress(w, a.Key, a.Value)
                     Next
                     w.cbCh3.Checked = True
                     w.cbCh11.Checked = True
                     w.btnWrite.PerformClick()
                     Assert.True(w.pnlWriteConfig.Visible)
                 End Sub)
        ' WithForm joins the UI thread before it returns, so the write has finished by the time
        ' the stored string is read here.
        Dim stored = JalriVio.My.MySettings.Default.appsettings_enc
        Assert.NotEqual("", stored)
        Assert.DoesNotContain("HomeNet", stored)
        Assert.DoesNotContain("appsetting", stored)

        ' Reload reads the persisted values again, so the second window is checked against what
        ' was saved rather than only the in-memory copy.
        JalriVio.My.MySettings.Default.Reload()
        WithForm(Of frmSettings)(Sub(w)
                     Assert.Equal({"Station-7", "HomeNet", "secret-key"}, {w.tbDeviceName.Text, w.tbNetworkName.Text, w.tbNetworkKey.Text})
                     Assert.Equal({5, 1, 1}, {w.cmbSecurity.SelectedIndex, w.cmbNetworkType.SelectedIndex, w.cmbFixedDynamic.SelectedIndex})
                     Assert.True(w.pnlIPSettings.Visible)
                     For Each a In Addresses
                         Assert.Equal(a.Value, GetAddress(w, a.Key))
                     Next
                     ' This test only ticked boxes 3 and 11 and never set the radio button, yet
                     ' the reloaded window selects the restrict option.
                     Assert.True(w.rbChannelListRestrict.Checked)
                     ' Range 1 to 12 finds cbCh1 to cbCh12 anywhere in the form, and only
                     ' positions 3 and 11 are expected to be ticked.
                     Assert.Equal({False, False, True, False, False, False, False, False, False, False, True, False},
                                  Enumerable.Range(1, 12).Select(Function(i) CType(w.Controls.Find("cbCh" & i, True)(0), CheckBox).Checked))
                 End Sub)
    End Sub

    <Fact>
    Public Sub WriteWithProblemsListsThemInOneMessageAndStays()
        ' The Answer callback fills this on the UI thread, and it is read only after WithForm has
        ' joined that thread.
        Dim message As String = ""
        WithForm(Of frmSettings)(Sub(w)
                     w.tbNetworkName.Text = "HomeNet"
                     w.tbNetworkKey.Text = "secret-key"
                     w.cmbFixedDynamic.SelectedIndex = 1
                     For Each a In Addresses
                         SetAddress(w, a.Key, a.Value)
                     Next
                     ' Emptying the fourth box leaves 192.168.1. with no last part, which produces
                     ' the IP address line of the message.
                     w.tbIPAddr4.Text = ""
                     w.rbChannelListRestrict.Checked = True
                     ' This is queued before the click because the modal message box keeps
                     ' PerformClick from returning. Answer's timer finds the box, records its text
                     ' and presses OK.
                     Answer(Sub(box)
                                message = MessageText(box)
                                Press(box, "OK")
                            End Sub)
                     w.btnWrite.PerformClick()
                     ' The write panel staying hidden shows that a failed check keeps the form on
                     ' its device settings.
                     Assert.False(w.pnlWriteConfig.Visible)
                 End Sub)
        Assert.Equal("You must enter a device name" & vbCrLf &
                     "You must enter a valid IP address for the device" & vbCrLf &
                     "You must select at least one channel from the list, or select 'Default'", message)
    End Sub

    <Fact>
    Public Sub WriteConfigWritesTheSetupFileToTheChosenDrive()
        Dim setupFile = "/:\SETUP.TXT"
        Dim message As String = ""
        WithForm(Of frmSettings)(Sub(w)
                     w.tbDeviceName.Text = "Station-7"
                     w.tbNetworkName.Text = "HomeNet"
                     w.tbNetworkKey.Text = "secret-key"
                     w.cmbSecurity.SelectedIndex = 0
                     w.btnWrite.PerformClick()
                     ' Each target item is a drive name, a space and the drive type, listed in
                     ' DriveInfo order.
                     Assert.Equal(DriveInfo.GetDrives().Select(Function(d) d.Name & " " & d.DriveType.ToString()), w.cmbTargetDrive.Items.Cast(Of String)())
                     w.btnCancelWriteConfig.PerformClick()
                     Assert.True(w.pnlDeviceSettings.Visible)
                     Assert.False(w.pnlWriteConfig.Visible)

                     w.btnWrite.PerformClick()
                     ' Items are a name, a space and a type, so the one starting with "/ " belongs
                     ' to the drive named "/".
                     w.cmbTargetDrive.SelectedItem = w.cmbTargetDrive.Items.Cast(Of String)().First(Function(d) d.StartsWith("/ "))
                     Answer(Sub(box)
                                message = MessageText(box)
                                Press(box, "OK")
                            End Sub)
                     w.btnWriteConfig.PerformClick()
                     Assert.True(w.pnlDeviceSettings.Visible)
                 End Sub)
        ' The file is read and then deleted before the assertions run, so a failed comparison does
        ' not leave it behind.
        Dim written = File.ReadAllText(setupFile)
        File.Delete(setupFile)
        Assert.Equal("Configuration file written OK", message)
        Assert.Equal("NAME=""Station-7""" & vbCrLf & "SSID=""HomeNet""" & vbCrLf & "WIFI_KEY=""secret-key""" & vbCrLf &
                     "SECURITY=OPEN" & vbCrLf & "CHANNEL_LIST=" & vbCrLf & "NETWORK_TYPE=I" & vbCrLf & "FIXED_IP=N" & vbCrLf &
                     "SAVE" & vbCrLf, written)
    End Sub
End Class
