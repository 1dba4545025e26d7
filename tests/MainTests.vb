Imports System.Globalization
Imports System.IO

''' <summary>
''' Tests of the main window, driven as a user would drive it, with datagrams sent from loopback
''' addresses 127.0.0.x standing in for loggers that answer.
''' </summary>
Public Class MainTests
    ''' <summary>
    ''' First line of every logger answer; the datagram with "OTHERDEVICE" in its place adds no row.
    ''' </summary>
    Private Const Prefix As String = "SPACELOGGER"

    <Fact>
    Public Sub WindowTakesColumnWidthsFromSettingsAndKeepsAResizedOne()
        RunUi(Sub()
                  ' Widths are set in the settings before the window opens, so the columns must
                  ' take them from there.
                  Dim s = JalriVio.My.MySettings.Default
                  s.devicecolwidth = 250
                  s.ipaddresscolwidth = 120
                  s.macaddresscolwidth = 130
                  Dim m = OpenMain()
                  Assert.Equal("SpaceLogger Launcher", m.Text)
                  Assert.Equal({"Device", "IP Address", "Mac Address"}, m.DataGridView1.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.HeaderText))
                  Assert.Equal({250, 120, 130}, m.DataGridView1.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.Width))
                  m.DataGridView1.Columns(1).Width = 175
                  m.Close()

                  ' Reload drops the in-memory values and reads the stored ones, so seeing 175
                  ' afterwards proves that closing the window saved the new width.
                  s.Reload()
                  m = OpenMain()
                  Assert.Equal(175, m.DataGridView1.Columns(1).Width)
                  m.Close()
              End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersion()
        RunUi(Sub()
                  Dim m = OpenMain()
                  Dim shown As String = ""
                  Answer(Sub(f)
                             shown = CType(f, JalriVio.frmAbout).lblVersion.Text
                             f.Close()
                         End Sub)
                  m.AboutToolStripMenuItem.PerformClick()
                  m.Close()
                  ' The label must contain the program's own assembly version.
                  Assert.Contains(GetType(JalriVio.Main).Assembly.GetName().Version.ToString(), shown)
              End Sub)
    End Sub

    <Fact>
    Public Sub LoggerThatAnswersTheBroadcastTwiceIsListedOnce()
        RunUi(Sub()
                  ' The ear is opened before the window, so the discovery broadcast sent when the
                  ' window opens is not missed.
                  Using ear = Ui.Ear()
                      Dim m = OpenMain()
                      Assert.StartsWith("Discovery:", Heard(ear))
                      Send("127.0.0.2", Prefix, "00-04-A3-00-00-02", "North")
                      ' A second answer from the same MAC must not add a row; rows keep the order
                      ' of each logger's first answer.
                      Send("127.0.0.2", Prefix, "00-04-A3-00-00-02", "North")
                      Send("127.0.0.3", Prefix, "00-04-A3-00-00-03", "South")
                      Assert.True(WaitFor(Function() m.DataGridView1.Rows.Count = 2))
                      Assert.Equal({"North", "127.0.0.2", "00-04-A3-00-00-02"}, Cells(m.DataGridView1.Rows(0)))
                      Assert.Equal({"South", "127.0.0.3", "00-04-A3-00-00-03"}, Cells(m.DataGridView1.Rows(1)))
                      m.Close()
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub ShortForeignAndAddressChangeDatagramsAddNoRow()
        RunUi(Sub()
                  Dim m = OpenMain()
                  Send("127.0.0.2", Prefix, "00-04-A3-00-00-02", "North")
                  Assert.True(WaitFor(Function() m.DataGridView1.Rows.Count = 1))
                  ' Only two lines, so it is logged as incomplete and adds no row.
                  Send("127.0.0.5", Prefix, "00-04-A3-00-00-05")
                  Send("127.0.0.6", "OTHERDEVICE", "00-04-A3-00-00-06", "Foreign")
                  Send("127.0.0.7", Prefix, "00-04-A3-00-00-02", "DHCP/IP address changed")
                  Send("127.0.0.3", Prefix, "00-04-A3-00-00-03", "South")
                  Assert.True(WaitFor(Function() m.DataGridView1.Rows.Count = 2))
                  ' Lets queued window messages run before the cells are read.
                  Application.DoEvents()
                  Assert.Equal({"North", "127.0.0.7", "00-04-A3-00-00-02"}, Cells(m.DataGridView1.Rows(0)))
                  Assert.Equal({"South", "127.0.0.3", "00-04-A3-00-00-03"}, Cells(m.DataGridView1.Rows(1)))
                  Assert.Contains("Ignoring incomplete message from 127.0.0.5", m.log)
                  m.Close()
              End Sub)
    End Sub

    <Fact>
    Public Sub RefreshListsOnlyTheLoggersThatAnswerAgain()
        RunUi(Sub()
                  Using ear = Ui.Ear()
                      Dim m = OpenMain()
                      Heard(ear)
                      Send("127.0.0.2", Prefix, "00-04-A3-00-00-02", "North")
                      Assert.True(WaitFor(Function() m.DataGridView1.Rows.Count = 1))
                      ' Refresh empties the grid at once and broadcasts discovery again, so only
                      ' loggers answering afterwards come back.
                      m.RefreshToolStripMenuItem.PerformClick()
                      Assert.Equal(0, m.DataGridView1.Rows.Count)
                      Assert.StartsWith("Discovery:", Heard(ear))
                      Send("127.0.0.3", Prefix, "00-04-A3-00-00-03", "South")
                      Assert.True(WaitFor(Function() m.DataGridView1.Rows.Count = 1))
                      Assert.Equal("South", m.DataGridView1.Rows(0).Cells(0).Value)
                      m.Close()
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub SynchroniseSendsUtcTimeAndReportsTheLoggersAnswer()
        Dim askedNorth As New List(Of String), askedSouth As New List(Of String)
        ' North answers "OK" and South answers an error text; each server records the paths it was
        ' asked for.
        Dim north = WebServer("127.0.0.2", "OK", askedNorth)
        Dim south = WebServer("127.0.0.3", "ERROR: bad time", askedSouth)
        Dim results As New List(Of String)
        RunUi(Sub()
                  Dim m = OpenMain()
                  Send("127.0.0.2", Prefix, "00-04-A3-00-00-02", "North")
                  Send("127.0.0.3", Prefix, "00-04-A3-00-00-03", "South")
                  Assert.True(WaitFor(Function() m.DataGridView1.Rows.Count = 2))
                  For Each r As DataGridViewRow In m.DataGridView1.Rows
                      m.DataGridView1.ClearSelection()
                      r.Selected = True
                      ' Each logger brings two boxes, answered in this order: first a prompt
                      ' naming the logger, then the outcome.
                      Answer(Sub(box)
                                 Assert.Contains("logger " & CStr(r.Cells(0).Value), MessageText(box))
                                 Press(box, "OK")
                             End Sub)
                      Answer(Sub(box)
                                 results.Add(MessageText(box))
                                 Press(box, "OK")
                             End Sub)
                      m.SynchroniseLoggerTimeToolStripMenuItem.PerformClick()
                  Next
                  m.Close()
              End Sub)
        north.Close()
        south.Close()
        ' "OK" counts as success, and any other answer gives "Invalid response from logger".
        Assert.Equal({"Time Updated successfully", "Invalid response from logger"}, results)
        ' The sent time must lie between 60 seconds before now and 1 second after now in UTC, so a
        ' local time in a zone away from UTC would fall outside the range.
        Dim sent = Date.ParseExact(askedNorth.Single().Replace("/TIME.htm?time=", ""), "yyyyMMddHHmmss", CultureInfo.InvariantCulture)
        Assert.InRange((Date.UtcNow - sent).TotalSeconds, -1, 60)
        ' South was still asked exactly once, even though its answer was refused.
        Assert.Single(askedSouth)
    End Sub

    <Fact>
    Public Sub DoubleClickOpensTheLoggersLauncherPage()
        ' Mono hands no URL to a browser; it runs the URL as a path under the working directory,
        ' so a script there stands for the browser and notes the URL it was started for.
        Dim dir = Path.Combine(Path.GetTempPath(), "browser" & Guid.NewGuid().ToString("N"))
        Dim page = Path.Combine(dir, "http:/127.0.0.2/LAUNCHER/home.htm")
        Dim mark = Path.Combine(dir, "opened")
        Directory.CreateDirectory(Path.GetDirectoryName(page))
        ' The script leaves a mark file, and the test waits for that file to appear, not for the
        ' process to end.
        File.WriteAllText(page, "#!/bin/sh" & vbLf & "echo opened > '" & mark & "'" & vbLf)
        ' Without the execute bit, running the path would fail.
        Process.Start("chmod", "+x '" & page & "'").WaitForExit()
        Dim before = Environment.CurrentDirectory
        Environment.CurrentDirectory = dir
        Try
            RunUi(Sub()
                      Dim m = OpenMain()
                      Send("127.0.0.2", Prefix, "00-04-A3-00-00-02", "North")
                      Assert.True(WaitFor(Function() m.DataGridView1.Rows.Count = 1))
                      m.DataGridView1.Rows(0).Selected = True
                      ' OnDoubleClick is protected, so reflection is used to raise the grid's
                      ' DoubleClick as a real double click would.
                      GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m.DataGridView1, {EventArgs.Empty})
                      Assert.True(WaitFor(Function() File.Exists(mark)))
                      m.Close()
                  End Sub)
        Finally
            ' Runs even when an assertion fails, so later tests get back the old working directory
            ' and no leftover folder.
            Environment.CurrentDirectory = before
            Directory.Delete(dir, True)
        End Try
    End Sub
End Class
