' Finds devices on the local network by broadcasting a UDP discovery datagram to port 30303 from
' each IPv4 address, and lists the devices that reply in a grid of name, IP address and MAC
' address. Main_Load binds one UdpClient to port 30303, starts an asynchronous receive and then
' sends the broadcasts. receiveCallback runs off the UI thread, passes tagged replies to
' Update_rows, which marshals onto the UI thread, and then re-arms the receive. Rows are keyed by
' MAC address, and context-menu items use the selected row's IP cell to open the device's web page
' or to set its clock over HTTP.
Imports System.Net.Sockets
Imports System.Net
Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Deployment.Application
Public Class Main
    ''' <summary>
    ''' Matches Update_rows's signature so the method can re-invoke itself on the UI thread.
    ''' </summary>
    Public Delegate Sub DelUpdate_rows(ByVal inmess As udpMessage)
    Private Delegate Sub DoStuffDelegate()
    Public log As String = ""
    Private ReadOnly logLock As New Object
    ''' <summary>
    ''' Holds the socket created in Main_Load. Because UdpState is a structure, the copy handed to
    ''' BeginReceive shares the same UdpClient reference but has its own ep field.
    ''' </summary>
    Dim GlobalUDP As UdpState
    ''' <summary>
    ''' The last data row the pointer entered; dgContextMenu_Opening moves the selection to it so
    ''' menu commands act on the right-clicked row.
    ''' </summary>
    Public mouseoverrow As Integer
    Private Structure urlresp
        Public payload() As Byte
        Public resultstring() As String
    End Structure
    Public Structure UdpState
        Public ep As IPEndPoint
        Public UDPClient As UdpClient
    End Structure
    ''' <summary>
    ''' One received datagram with its sender, carried from the receive callback to Update_rows.
    ''' </summary>
    Public Structure udpMessage
        Public ep As IPEndPoint
        Public msg As String
    End Structure

    Private Sub Update_rows(ByVal inmess As udpMessage)
        ' On a receive thread, Invoke blocks until the grid update has run, so receiveCallback
        ' re-arms the receive only after the row is added.
        If Me.InvokeRequired Then
            Me.Invoke(New DelUpdate_rows(AddressOf Update_rows), inmess)
        Else
            Dim l As List(Of String) = New List(Of String)
            Dim dr As DataGridViewRow

            Debug.Print(inmess.msg)
            ' Peek returns -1 at the end of the text, so the last line is collected even without a
            ' trailing line break.
            Using sr As New IO.StringReader(inmess.msg)
                While sr.Peek <> -1
                    l.Add(sr.ReadLine())
                End While
            End Using
            ' With fewer than three lines, l(1) or l(2) would be out of range.
            If l.Count < 3 Then
                logmess("Ignoring incomplete message from " & inmess.ep.Address.ToString())
                Return
            End If
            ' An address-change notice only rewrites the IP cell of rows whose MAC matches; from
            ' an unknown MAC it adds nothing.
            If l(2) = "DHCP/IP address changed" Then
                For Each dr In DataGridView1.Rows
                    If dr.Cells(2).Value = l(1) Then
                        Debug.Print("IP Address for " & dr.Cells(0).Value & "changed from " & dr.Cells(1).Value & "to " & inmess.ep.Address.ToString())
                        dr.Cells(1).Value = inmess.ep.Address.ToString()
                    End If
                Next
            Else
                If Not is_mac_in_list(l(1)) Then
                    ' Column order is name, IP, MAC, the same order the settings widths use.
                    Dim nr(3) As String
                    nr(1) = inmess.ep.Address.ToString()
                    nr(0) = l(2)
                    nr(2) = l(1)
                    DataGridView1.Rows.Add(nr)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Scans the MAC column row by row; a match on any row counts, so a repeated reply never adds a
    ''' second row.
    ''' </summary>
    Public Function is_mac_in_list(ByVal inmac) As Boolean
        For Each dr As DataGridViewRow In DataGridView1.Rows
            If dr.Cells(2).Value = inmac Then Return True
        Next
        Return False
    End Function
    ''' <summary>
    ''' Appends to the in-memory log. Nothing in this class writes the log elsewhere. Replies are
    ''' logged on pool threads while the UI thread logs its sends, so one append runs at a time.
    ''' </summary>
    Private Sub logmess(ByVal intext As String)
        SyncLock logLock
            log = log & intext & vbCrLf
        End SyncLock
    End Sub

    Private Function GetBroadcastAddress(ByVal address As IPAddress, ByVal subnetMask As IPAddress) As IPAddress
        Dim broadcast As IPAddress
        Try
            Dim ipAdressBytes As Byte() = address.GetAddressBytes()
            Dim subnetMaskBytes As Byte() = subnetMask.GetAddressBytes()
            If ipAdressBytes.Length <> subnetMaskBytes.Length Then
                Return Nothing
            End If
            Dim broadcastAddress As Byte() = New Byte(ipAdressBytes.Length - 1) {}
            For i As Integer = 0 To broadcastAddress.Length - 1
                broadcastAddress(i) = (ipAdressBytes(i) Or (subnetMaskBytes(i) Xor 255))
            Next
            broadcast = New IPAddress(broadcastAddress)
        Catch ex As Exception
            MsgBox(ex.Message)
            broadcast = Nothing
        End Try

        Return broadcast
    End Function
    ''' <summary>
    ''' For each IPv4-capable adapter, each unicast address with a non-zero IPv4 mask gets one
    ''' datagram to its subnet broadcast address. It sends through GlobalUDP, so Main_Load must
    ''' create the client before the first call.
    ''' </summary>
    Private Sub sendDiscoveryMessage()
        logmess("Getting network interfaces")
        Dim ifaces As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()
        logmess("Found " & ifaces.Count.ToString() & " adapters")
        For Each iface As NetworkInterface In ifaces
            If iface.Supports(NetworkInterfaceComponent.IPv4) Then
                logmess(iface.Name & " supports IPV4")
                Dim ipprops As IPInterfaceProperties
                ipprops = iface.GetIPProperties()
                If Not IsNothing(ipprops) Then
                    Dim ipinfo As UnicastIPAddressInformationCollection = ipprops.UnicastAddresses
                    For Each ipaddr As UnicastIPAddressInformation In ipinfo
                        logmess(ipaddr.Address.ToString())
                        If Not IsNothing(ipaddr.IPv4Mask) Then
                            If Not ipaddr.IPv4Mask.Equals(IPAddress.Any) Then
                                Dim baddr As IPAddress = GetBroadcastAddress(ipaddr.Address, ipaddr.IPv4Mask)
                                Debug.WriteLine("sending to " & baddr.ToString())
                                logmess("-- sending to " & baddr.ToString())
                                Dim sendbuf As Byte() = System.Text.Encoding.ASCII.GetBytes("Discovery: Who is out there?")
                                ' A failed send is reported, and the loop goes on to the remaining
                                ' addresses.
                                Try
                                    GlobalUDP.UDPClient.Send(sendbuf, sendbuf.Length, New IPEndPoint(baddr, 30303))
                                Catch ex As Exception
                                    logmess(ex.Message)
                                    MsgBox(ex.Message)
                                End Try
                            Else
                                logmess("-- Cannot send ")
                            End If
                        End If
                    Next
                End If
            End If
        Next


    End Sub


    ''' <summary>
    ''' EndReceive writes the sender into u.ep, which is why udpmess.ep holds the device's address
    ''' rather than the broadcast endpoint set in Main_Load.
    ''' </summary>
    Public Sub receiveCallback(ByVal ar As IAsyncResult)
        Dim receiveBytes As [Byte]()
        Dim receiveString As String = ""

        ' Get the UdpState object.
        ' Retrieve the UdpClient object used to receive this message.

        Dim u As UdpState = CType(ar.AsyncState, UdpState)
        ' Closing the form closes the socket, which ends the pending receive here.
        If IsNothing(u.UDPClient.Client) Then Return

        ' Find out which IPEndPoint sent this message.
        receiveBytes = u.UDPClient.EndReceive(ar, u.ep)
        receiveString = System.Text.Encoding.ASCII.GetString(receiveBytes)
        ' Only datagrams whose first 11 characters are this tag reach the grid; any other datagram
        ' is written to the console.
        If Mid(receiveString, 1, 11) = "SPACELOGGER" Then
            Dim udpmess As udpMessage
            udpmess.msg = receiveString
            Debug.Print("This is a spacelogger message" & vbCr)
            logmess("This is a spacelogger message from" & u.ep.Address.ToString() & vbCr)
            logmess(receiveString)
            udpmess.ep = u.ep
            Update_rows(udpmess)
        Else
            Console.WriteLine(receiveString)
            Console.WriteLine(u.ep.Address.ToString())
        End If

        ' This reformatted string only feeds the debug print below.
        receiveString = u.ep.Address.ToString() & "\n" & receiveString.Replace("\r\n", "\n")
        Debug.Print(receiveString)

        ' Re-arming here keeps exactly one receive pending, and nothing else in the class restarts
        ' listening.
        u.UDPClient.BeginReceive(New AsyncCallback(AddressOf receiveCallback), u)

    End Sub

    ''' <summary>
    ''' Saves the widths in column order 0 to 2, matching the constructor. Closing the client ends
    ''' the pending receive, which receiveCallback detects through the Client check.
    ''' </summary>
    Private Sub Main_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.devicecolwidth = DataGridView1.Columns(0).Width
        My.Settings.ipaddresscolwidth = DataGridView1.Columns(1).Width
        My.Settings.macaddresscolwidth = DataGridView1.Columns(2).Width
        My.Settings.Save()
        If Not IsNothing(GlobalUDP.UDPClient) Then
            If Not IsNothing(GlobalUDP.UDPClient.Client) Then
                GlobalUDP.UDPClient.Close()
            End If
        End If

    End Sub

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            ' Binding to port 30303 makes replies sent to that port arrive here. A second running
            ' instance cannot bind the same port and ends in the message box below.
            GlobalUDP.UDPClient = New UdpClient
            ' Only the starting value; EndReceive replaces it with each sender.
            GlobalUDP.ep = New IPEndPoint(IPAddress.Broadcast, 30303)
            Dim localEP As New IPEndPoint(IPAddress.Any, 30303)
            GlobalUDP.UDPClient.Client.Bind(localEP)
            GlobalUDP.UDPClient.EnableBroadcast = True
            GlobalUDP.UDPClient.MulticastLoopback = False
            GlobalUDP.UDPClient.BeginReceive(New AsyncCallback(AddressOf receiveCallback), GlobalUDP)
            sendDiscoveryMessage()
        Catch ex As Exception
            MessageBox.Show("Unable to transmit discovery message.  Check network connectivity and ensure that no other instances of this program are running.", "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Decodes with the system's default code page. Returns an empty string when the download
    ''' fails, so callers can compare the text without a null check.
    ''' </summary>
    Private Function GetURLDataText(ByVal URL As String) As String
        Dim bindata() As Byte = GetURLDataBin(URL)
        If Not IsNothing(bindata) Then
            Return System.Text.Encoding.Default.GetString(bindata)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Copies the response in 4096-byte chunks into memory until Read returns 0. On any error it
    ''' shows a message and returns Nothing, and the Finally block closes the stream and the
    ''' response in both cases.
    ''' </summary>
    Private Function GetURLDataBin(ByVal URL As String) As Byte()
        Dim buffer(4096) As Byte
        Dim bytesreturned As Integer
        Dim ms As IO.MemoryStream
        Dim sResponse As IO.Stream = Nothing
        Dim myHttpWebResponse As HttpWebResponse = Nothing
        Try
            Dim myHttpWebRequest As HttpWebRequest = CType(WebRequest.Create(URL), HttpWebRequest)
            myHttpWebResponse = CType(myHttpWebRequest.GetResponse(), HttpWebResponse)


            sResponse = myHttpWebResponse.GetResponseStream()

            ms = New IO.MemoryStream
            Do
                bytesreturned = sResponse.Read(buffer, 0, 4096)
                If bytesreturned > 0 Then
                    ms.Write(buffer, 0, bytesreturned)
                End If
            Loop While (bytesreturned > 0)
            GetURLDataBin = ms.ToArray()
        Catch ex As Exception
            MsgBox("GetURLDataBin" & ex.Message & URL)
            GetURLDataBin = Nothing
        Finally
            If Not IsNothing(sResponse) Then sResponse.Close()
            If Not IsNothing(myHttpWebResponse) Then myHttpWebResponse.Close()
        End Try
    End Function
    ''' <summary>
    ''' The widths are applied after InitializeComponent because the grid columns exist only from
    ''' that point.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        DataGridView1.Columns(0).Width = My.Settings.devicecolwidth
        DataGridView1.Columns(1).Width = My.Settings.ipaddresscolwidth
        DataGridView1.Columns(2).Width = My.Settings.macaddresscolwidth
        Me.Text = "SpaceLogger Launcher"
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Main_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeEnd

    End Sub

    Private Sub DataGridView1_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentDoubleClick

    End Sub

    Private Sub DataGridView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.Click

    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ' Clearing first means only devices that answer this new broadcast appear again.
        DataGridView1.Rows.Clear()
        sendDiscoveryMessage()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
        Application.Exit()
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        Dim s As New frmSettings()

        s.ShowDialog()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
    End Sub
    ''' <summary>
    ''' Builds the URL from the IP cell of the first selected row. Exceptions from Process.Start are
    ''' swallowed, and the cursor is reset in Finally.
    ''' </summary>
    Private Sub openPage()

        Dim url As String = ""
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                url = DataGridView1.SelectedRows(0).Cells(1).Value
            End If
            Me.Cursor = Cursors.AppStarting

            Process.Start("http://" & url & "/LAUNCHER/home.htm")
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView1.DoubleClick
        openPage()
    End Sub

    Private Sub DataGridView1_CellMouseEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter
        ' The header row has index -1 and is skipped, so mouseoverrow always names a data row.
        If e.RowIndex > -1 Then
            mouseoverrow = e.RowIndex
        End If

    End Sub

    ''' <summary>
    ''' Cancels the menu when no row is selected; otherwise it moves the selection to the row under
    ''' the pointer before the menu opens.
    ''' </summary>
    Private Sub dgContextMenu_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dgContextMenu.Opening
        If DataGridView1.SelectedRows.Count < 1 Then
            e.Cancel = True
        Else
            If DataGridView1.SelectedRows(0).Index <> mouseoverrow Then
                DataGridView1.ClearSelection()
                DataGridView1.Rows(mouseoverrow).Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the PC's current time, converted to UTC, as a fourteen-digit yyyyMMddHHmmss query
    ''' value, with the year first and the seconds last, after the user confirms with OK.
    ''' </summary>
    Private Sub SynchroniseLoggerTimeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SynchroniseLoggerTimeToolStripMenuItem.Click
        Dim url As String = ""
        Dim lname As String = ""
        Dim ltimesend As Date
        Try


            If DataGridView1.SelectedRows.Count > 0 Then
                url = DataGridView1.SelectedRows(0).Cells(1).Value
                lname = DataGridView1.SelectedRows(0).Cells(0).Value
                Me.Cursor = Cursors.AppStarting
                Dim timenow As DateTime = Now()
                Dim timenowuniversal As Date = timenow.ToUniversalTime()
                ltimesend = timenowuniversal
                Dim response As DialogResult = MsgBox("Are you sure you wish to synchronise the time on logger " & lname & "?" & vbCrLf & vbCrLf & "If yes click OK to perform synchronisation with your PC standard time.", MsgBoxStyle.OkCancel, "Confirm Time Update")
                If response = DialogResult.OK Then
                    Dim myurl As String = ""
                    myurl = "http://" & url & "/TIME.htm?time=" & ltimesend.ToString("yyyyMMddHHmmss")
                    Try
                        Dim smess2 As String = GetURLDataText(myurl)
                        ' Success needs the body to equal OK in any letter case. A failed download
                        ' returns an empty string, so it shows the invalid-response message rather
                        ' than the catch's message.
                        If smess2.ToUpper = "OK" Then
                            MsgBox("Time Updated successfully", MsgBoxStyle.Information, Me.Text)
                        Else
                            MsgBox("Invalid response from logger", MsgBoxStyle.Critical, Me.Text)
                        End If


                    Catch ex As Exception
                        MsgBox("Could not send update")
                    End Try
                End If
            End If

        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ViewLoggerInBrowserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewLoggerInBrowserToolStripMenuItem.Click
        openPage()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim abfrm As New frmAbout()

        abfrm.ShowDialog()
    End Sub

    Private Sub AdvancedSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdvancedSettingsToolStripMenuItem.Click
        Dim advformSettings As New frmAdvancedSettings()
        advformSettings.ShowDialog()
    End Sub
End Class
