Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms as a user would, on a UI thread of the test's own, answers the
''' dialogs that they open, and plays the part of the loggers on the loopback network.
''' </summary>
Public Module Ui
    Private failure As Exception
    Private ReadOnly pending As New List(Of Action(Of Form))
    Private ReadOnly claimed As New HashSet(Of Form)

    Public Sub RunUi(ByVal body As Action)
        failure = Nothing
        pending.Clear()
        claimed.Clear()
        Dim t As New Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    If failure Is Nothing Then failure = ex
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        If Not t.Join(120000) Then Throw New TimeoutException("the window did not finish")
        If failure IsNot Nothing Then Throw New Exception(failure.ToString())
    End Sub

    ''' <summary>Pumps messages until cond holds; false after five seconds.</summary>
    Public Function WaitFor(ByVal cond As Func(Of Boolean)) As Boolean
        Dim sw = Stopwatch.StartNew()
        Do Until cond()
            If sw.ElapsedMilliseconds > 5000 Then Return False
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>Hands the next modal window that opens to act, in the order of the calls.</summary>
    Public Sub Answer(ByVal act As Action(Of Form))
        pending.Add(act)
        Dim t As New System.Windows.Forms.Timer() With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               If pending.Count = 0 OrElse pending(0) IsNot act Then Return
                               Dim f = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso Not claimed.Contains(x))
                               If f Is Nothing Then Return
                               t.Stop()
                               pending.RemoveAt(0)
                               claimed.Add(f)
                               Try
                                   act(f)
                               Catch ex As Exception
                                   If failure Is Nothing Then failure = ex
                                   f.Close()
                               Finally
                                   ' A file dialog shows the same window each time it opens.
                                   claimed.Remove(f)
                               End Try
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Shows a new form of type T as a dialog, hands it to act, and closes it.</summary>
    Public Sub WithForm(Of T As {Form, New})(ByVal act As Action(Of T))
        RunUi(Sub()
                  Answer(Sub(f)
                             act(CType(f, T))
                             f.Close()
                         End Sub)
                  Dim form As New T()
                  form.ShowDialog()
              End Sub)
    End Sub

    ''' <summary>The text of a message box.</summary>
    Public Function MessageText(ByVal box As Form) As String
        Return CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
    End Function

    Public Sub Press(ByVal f As Form, ByVal buttonText As String)
        f.Controls.OfType(Of Button)().First(Function(b) b.Text = buttonText).PerformClick()
    End Sub

    ''' <summary>Answers a file dialog: types the path as its file name, then presses button.</summary>
    Public Sub ChooseFile(ByVal dialog As Form, ByVal path As String, ByVal button As String)
        dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
        Press(dialog, button)
    End Sub

    ''' <summary>Shows the main window, which broadcasts and listens on UDP port 30303.</summary>
    Public Function OpenMain() As JalriVio.Main
        Dim m As New JalriVio.Main()
        m.Show()
        Application.DoEvents()
        Return m
    End Function

    ''' <summary>A socket that hears the launcher's discovery broadcast, as a logger does.</summary>
    Public Function Ear() As UdpClient
        Dim u As New UdpClient()
        u.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        u.Client.Bind(New IPEndPoint(IPAddress.Parse("127.255.255.255"), 30303))
        Return u
    End Function

    Public Function Heard(ByVal ear As UdpClient) As String
        If Not WaitFor(Function() ear.Available > 0) Then Return ""
        Dim from As IPEndPoint = Nothing
        Return Encoding.ASCII.GetString(ear.Receive(from))
    End Function

    ''' <summary>Sends a logger's datagram from the address fromIp to the launcher.</summary>
    Public Sub Send(ByVal fromIp As String, ByVal ParamArray lines As String())
        Using u As New UdpClient(New IPEndPoint(IPAddress.Parse(fromIp), 0))
            Dim b = Encoding.ASCII.GetBytes(String.Join(vbCrLf, lines) & vbCrLf)
            u.Send(b, b.Length, New IPEndPoint(IPAddress.Loopback, 30303))
        End Using
    End Sub

    ''' <summary>A logger's web server on port 80 of ip: answers body and keeps each URL asked.</summary>
    Public Function WebServer(ByVal ip As String, ByVal body As String, ByVal asked As List(Of String)) As HttpListener
        Dim l As New HttpListener()
        l.Prefixes.Add("http://" & ip & ":80/")
        l.Start()
        Dim serve As AsyncCallback = Nothing
        serve = Sub(ar)
                    Try
                        Dim ctx = l.EndGetContext(ar)
                        asked.Add(ctx.Request.RawUrl)
                        Dim b = Encoding.ASCII.GetBytes(body)
                        ctx.Response.OutputStream.Write(b, 0, b.Length)
                        ctx.Response.Close()
                        l.BeginGetContext(serve, Nothing)
                    Catch ex As Exception When Not l.IsListening
                    End Try
                End Sub
        l.BeginGetContext(serve, Nothing)
        Return l
    End Function

    '''<summary>Types an address into the four boxes named prefix1 to prefix4.</summary>
    Public Sub SetAddress(ByVal f As Form, ByVal prefix As String, ByVal address As String)
        Dim parts = address.Split("."c)
        For i = 1 To 4
            f.Controls.Find(prefix & i, True)(0).Text = parts(i - 1)
        Next
    End Sub

    Public Function GetAddress(ByVal f As Form, ByVal prefix As String) As String
        Return String.Join(".", Enumerable.Range(1, 4).Select(Function(i) f.Controls.Find(prefix & i, True)(0).Text))
    End Function

    '''<summary>The row's values under the grid's columns (Mono keeps a cell for a fourth value too).</summary>
    Public Function Cells(ByVal row As DataGridViewRow) As String()
        Return row.Cells.Cast(Of DataGridViewCell)().Take(row.DataGridView.ColumnCount).Select(Function(c) CStr(c.Value)).ToArray()
    End Function
End Module
