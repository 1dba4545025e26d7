' Form for editing a device's wireless and IP settings, with validation that blocks leaving a tab
' while its fields are invalid. TabControl1_Selecting passes the name of the tab being left
' (current_tab) to ValidatedOK, which clears the error labels and runs
' validatedOK_WirelessSettings for the wireless tab. That method relies on validate_ip for each
' four-box address group. Each field's change handler clears its own error message once input
' appears. Open loads a setup file into the settings collection, which then fills the form.
' writesettingstofile_orr builds KEY=value lines from appsettings and the address boxes.
Partial Public Class frmAdvancedSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Collection that Open fills from a setup file and then uses to populate this form's controls.
    ''' </summary>
    Dim settings As New clsDiscovererDeviceSettingsCollection

    ''' <summary>
    ''' Appends one line per setting to rv, ending with SAVE, and returns "ok"; fname and rv are not
    ''' used beyond this.
    ''' </summary>
    Private Function writesettingstofile_orr(ByVal fname) As String
        Dim rv As String = ""

        Dim appversion As String


        ' A network-deployed install reports the deployment version; otherwise the assembly
        ' version is used.
        If System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
            appversion = System.Deployment.Application.ApplicationDeployment.CurrentDeployment.CurrentVersion.ToString
        Else
            appversion = My.Application.Info.Version.ToString()
        End If


        rv &= "NAME=" & Chr(34) & tbDeviceName.Text & Chr(34) & vbCrLf
        rv &= "SSID=" & Chr(34) & appsettings.networkName & Chr(34) & vbCrLf
        rv &= "WIFI_KEY=" & Chr(34) & appsettings.networkkey & Chr(34) & vbCrLf

        ' Only "wpa2" is translated; any other security type is written as it is stored.
        Select Case appsettings.securitytype
            Case "wpa2"
                rv &= "SECURITY=WPA_AUTO_WITH_PASS_PHRASE" & vbCrLf
            Case Else
                rv &= "SECURITY=" & appsettings.securitytype & vbCrLf
        End Select


        Dim tempchannellist = ""

        ' Builds a comma list of the enabled channels; for example, ch1, ch6 and ch11 give
        ' "1,6,11," and then "1,6,11" once the trailing comma is cut. The default setting writes
        ' an empty CHANNEL_LIST.
        If appsettings.channelListDefault = False Then
            If appsettings.ch1 Then tempchannellist = "1,"
            If appsettings.ch2 Then tempchannellist &= "2,"
            If appsettings.ch3 Then tempchannellist &= "3,"
            If appsettings.ch4 Then tempchannellist &= "4,"
            If appsettings.ch5 Then tempchannellist &= "5,"
            If appsettings.ch6 Then tempchannellist &= "6,"
            If appsettings.ch7 Then tempchannellist &= "7,"
            If appsettings.ch8 Then tempchannellist &= "8,"
            If appsettings.ch9 Then tempchannellist &= "9,"
            If appsettings.ch10 Then tempchannellist &= "10,"
            If appsettings.ch11 Then tempchannellist &= "11,"
            If appsettings.ch12 Then tempchannellist &= "12,"
            ' A single channel such as "1," has length 2, so it is also trimmed, to "1".
            If tempchannellist.Length > 1 Then
                If Mid(tempchannellist, Len(tempchannellist), 1) = "," Then
                    tempchannellist = Mid(tempchannellist, 1, Len(tempchannellist) - 1)
                End If
            End If
        Else
            tempchannellist = ""
        End If

        rv &= "CHANNEL_LIST=" & tempchannellist & vbCrLf


        ' The comparison ignores case; any value other than "adhoc" is written as infrastructure
        ' (I).
        If appsettings.network_type.ToLower = "adhoc" Then
            rv &= "NETWORK_TYPE=A" & vbCrLf
        Else
            rv &= "NETWORK_TYPE=I" & vbCrLf
        End If

        If appsettings.addresstype = "fixed" Then
            ' Fixed addressing is written only when the dotted address built from the four boxes
            ' is not 19 characters long; otherwise FIXED_IP=N is written, as for dynamic
            ' addressing.
            If (tbIPAddr1.Text & "." & tbIPAddr2.Text & "." & tbIPAddr3.Text & "." & tbIPAddr4.Text).Length <> 19 Then
                rv &= "FIXED_IP=Y" & vbCrLf
                rv &= "IP_ADDRESS=" & tbIPAddr1.Text & "." & tbIPAddr2.Text & "." & tbIPAddr3.Text & "." & tbIPAddr4.Text & vbCrLf
                rv &= "IP_MASK=" & tbip_mask1.Text & "." & tbip_mask2.Text & "." & tbip_mask3.Text & "." & tbip_mask4.Text & vbCrLf
                rv &= "IP_GATEWAY=" & tbip_gateway1.Text & "." & tbip_gateway2.Text & "." & tbip_gateway3.Text & "." & tbip_gateway4.Text & vbCrLf
                rv &= "IP_DNS1=" & tbip_dns1_1.Text & "." & tbip_dns1_2.Text & "." & tbip_dns1_3.Text & "." & tbip_dns1_4.Text & vbCrLf
                ' The second DNS server is optional and is written only when its first box has
                ' text.
                If tbip_dns2_1.Text <> "" Then
                    rv &= "IP_DNS2=" & tbip_dns2_1.Text & "." & tbip_dns2_2.Text & "." & tbip_dns2_3.Text & "." & tbip_dns2_4.Text & vbCrLf
                End If
            Else
                rv &= "FIXED_IP=N" & vbCrLf
            End If
        Else
            rv &= "FIXED_IP=N" & vbCrLf
        End If


        rv &= "SAVE" & vbCrLf


        Return "ok"
    End Function

    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click
        ' Clearing the name first means a cancelled dialog leaves it empty, so nothing is loaded.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName <> "" Then
            ' The file must be loaded before setupsettings copies the values onto the form.
            settings.loadfromsetupfile(OpenFileDialog1.FileName)
            settings.setupsettings(Me)
        End If
    End Sub

    ''' <summary>
    ''' Checks the four boxes named sectname plus 1 to 4; each must parse as an integer from 0 to
    ''' 255. For example, "tbIPAddr" checks tbIPAddr1 to tbIPAddr4 and reports in lblErrtbIPAddr.
    ''' Every box is checked, even after the first failure.
    ''' </summary>
    Function validate_ip(ByVal sectname As String) As Boolean
        Dim rv = True
        Dim tbx As TextBox
        Dim n As Integer
        For i = 1 To 4
            tbx = findControl(sectname & i)
            If IsNothing(tbx) Then
                rv = False
            End If

            If Not Integer.TryParse(tbx.Text, n) Then
                rv = False
            Else
                If n < 0 Then rv = False
                If n > 255 Then rv = False
            End If
        Next
        Dim lbl As Label
        lbl = findControl("lblErr" & sectname)

        ' The label is cleared before the message is set, so a group that now passes loses its old
        ' error.
        If Not IsNothing(lbl) Then lbl.Text = ""
        If rv = False Then
            If Not IsNothing(lbl) Then lbl.Text = "Invalid IP Address"
        End If
        Return rv

    End Function
    ''' <summary>
    ''' Runs every check instead of stopping at the first failure, so all invalid fields show their
    ''' messages together.
    ''' </summary>
    Function validatedOK_WirelessSettings() As Boolean
        Dim rv = True


        If tbDeviceName.Text = "" Then
            lblErrtbDeviceName.Text = "You must provide a device name"
            rv = False
        End If

        If tbNetworkName.Text = "" Then
            rv = False
            lblErrtbNetworkName.Text = "You must provide a network name"
        End If

        If IsNothing(cmbSecurity.SelectedItem) Then
            lblErrcmbSecurity.Text = "You must select a security setting"
            rv = False
        End If

        If tbNetworkKey.Text = "" Then
            ' A network key is required for every security choice except "Open (No Security)".
            If cmbSecurity.SelectedItem <> "Open (No Security)" Then
                lblErrtbNetworkKey.Text = "You must provide a network key"
                rv = False
            End If
        End If

        If cmbFixedDynamic.SelectedItem = "Fixed" Then
            If Not validate_ip("tbIPAddr") Then rv = False
            If Not validate_ip("tbip_mask") Then rv = False
            If Not validate_ip("tbip_dns1_") Then rv = False
            If Not validate_ip("tbip_dns2_") Then rv = False
            If Not validate_ip("tbip_gateway") Then rv = False
        End If

        Return rv
    End Function
    ''' <summary>
    ''' Error labels are cleared before validation so that only current problems show; tabs other
    ''' than the wireless tab always pass.
    ''' </summary>
    Function ValidatedOK(ByVal tabname) As Boolean

        do_clear_errlables("lblErr", Controls)
        If tabname = WirelessSettings.Name Then Return validatedOK_WirelessSettings()
        Return True
    End Function
    ''' <summary>
    ''' Name of the tab being left; it starts empty, so the first tab change skips the wireless
    ''' checks.
    ''' </summary>
    Dim current_tab As String = ""

    Private appsettings As New clsSLSsecure_app_settings

    Private Sub TabControl1_Click(sender As Object, e As EventArgs) Handles TabControl1.Click
        Debug.Print("CLICK")
    End Sub


    Private Sub TabControl1_Selecting(sender As Object, e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        ' Cancelling keeps the user on the invalid tab; the stored name changes only when
        ' validation passes.
        If Not ValidatedOK(current_tab) Then
            e.Cancel = True
        Else
            current_tab = TabControl1.SelectedTab.Name
        End If
        Debug.Print("Selecting")
    End Sub

    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.DefaultExt = "CFG"
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.ShowDialog()


        If SaveFileDialog1.FileName <> "" Then
            ' Any result other than "ok" is the error text to show.
            Dim Result As String = writesettingstofile(SaveFileDialog1.FileName)
            If Not Result.ToUpper = "OK" Then MsgBox(Result, vbExclamation)
        End If
    End Sub

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Error labels start empty, and the default channel list is selected, before the user
        ' edits anything.
        do_clear_errlables("lblErr", Controls)
        rbChannelListDefault.Checked = True

    End Sub

    Private Sub tbDeviceName_TextChanged(sender As Object, e As EventArgs) Handles tbDeviceName.TextChanged

        ' Clears the error message as soon as the field has text again; an empty field keeps its
        ' message until the next validation.
        If lblErrtbDeviceName.Text <> "" Then
            If tbDeviceName.Text <> "" Then
                lblErrtbDeviceName.Text = ""
            End If
        End If

    End Sub

    Private Sub tbNetworkName_TextChanged(sender As Object, e As EventArgs) Handles tbNetworkName.TextChanged

        If lblErrtbNetworkName.Text <> "" Then
            If tbNetworkName.Text <> "" Then
                lblErrtbNetworkName.Text = ""
            End If
        End If

    End Sub

    Private Sub tbNetworkKey_TextChanged(sender As Object, e As EventArgs) Handles tbNetworkKey.TextChanged
        If lblErrtbNetworkKey.Text <> "" Then
            If tbNetworkKey.Text <> "" Then
                lblErrtbNetworkKey.Text = ""
            End If
        End If

    End Sub

    Private Sub cmbSecurity_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSecurity.SelectedIndexChanged
        ' The security error clears once any item is selected.
        If lblErrcmbSecurity.Text <> "" Then
            If Not IsNothing(cmbSecurity.SelectedItem) Then
                lblErrcmbSecurity.Text = ""
            End If
        End If
    End Sub


    Private Sub FileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FileToolStripMenuItem.Click

    End Sub
End Class
