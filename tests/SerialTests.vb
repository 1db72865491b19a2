''' <summary>
''' Each test makes its own linked pair of pseudo-terminals with socat: the program side shows in
''' the COM Port list as an Arduino does, and the test reads and writes the board side.
''' </summary>
Public Class SerialTests
    Implements IDisposable

    ''' <summary>
    ''' socat creates both paths as links to its pseudo-terminals, and Dispose deletes them.
    ''' </summary>
    Const PORT = "/dev/ttyACM9"
    Const BOARD_SIDE = "/tmp/ArduinoControl.Tests.board"

    Private ReadOnly socat As Process
    ''' <summary>
    ''' This is the board end. The constructor opens it, and Received reads the program's frames
    ''' from it.
    ''' </summary>
    Private ReadOnly board As New IO.Ports.SerialPort(BOARD_SIDE)
    ''' <summary>
    ''' The form is shown only after both links exist, so its port list already contains PORT.
    ''' </summary>
    Private ReadOnly form As frm_main

    Public Sub New()
        ' raw with echo=0 passes bytes through unchanged and sends nothing back, so the board
        ' reads only what the program writes.
        socat = Process.Start("socat", "pty,raw,echo=0,link=" & PORT & " pty,raw,echo=0,link=" & BOARD_SIDE)
        ' The constructor waits until socat has made both links before opening the board side.
        Do Until IO.File.Exists(PORT) AndAlso IO.File.Exists(BOARD_SIDE)
            Threading.Thread.Sleep(50)
        Loop
        ' A read that gets no line within five seconds throws a TimeoutException, and the test
        ' fails instead of hanging.
        board.ReadTimeout = 5000
        board.Open()
        form = FormTests.ShowMain()
    End Sub

    ''' <summary>
    ''' xUnit builds a new instance for each test and calls Dispose after it. The form and board
    ''' close before socat is killed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
        board.Close()
        socat.Kill()
        ' Removing the links means the next constructor's wait loop cannot pass on stale paths.
        IO.File.Delete(PORT)
        IO.File.Delete(BOARD_SIDE)
    End Sub

    Private Sub Connect()
        ' The selection takes effect only if PORT is in the combo box items.
        form.cb_port.SelectedItem = PORT
        form.btn_connect.PerformClick()
    End Sub

    ''' <summary>
    ''' The next count lines that the board received, joined by spaces.
    ''' </summary>
    Private Function Received(count As Integer) As String
        Dim lines As New List(Of String)
        For i = 1 To count
            ' ReadLine blocks until a newline, so every frame the program sends must end with one.
            lines.Add(board.ReadLine())
        Next
        Return String.Join(" ", lines)
    End Function

    ''' <summary>
    ''' Clicks button, expecting the "Warning!" box, and closes it.
    ''' </summary>
    Private Function Warning(button As Button) As String
        ' If no modal box appears, the caption stays empty and the assertion that follows fails.
        Dim caption As String = ""
        FormTests.AnswerBox(Sub() button.PerformClick(),
                            Sub(box)
                                caption = box.Text
                                box.Close()
                            End Sub)
        Return caption
    End Function

    Private Function Channels() As Button()
        Return {form.btn_CH1, form.btn_CH2, form.btn_CH3, form.btn_CH4, form.btn_CH5, form.btn_CH6, form.btn_CH7, form.btn_CH8}
    End Function

    <Fact>
    Public Sub ConnectAndDisconnect()
        ' Typed text is not a picked port.
        form.cb_port.Text = "COM3"
        Assert.Equal("Warning!", Warning(form.btn_connect))
        Assert.Equal("Connect", form.btn_connect.Text)
        ' A refused connect leaves the port closed.
        Assert.False(form.SerialPort.IsOpen)
        ' A listed port that has since been unplugged.
        form.cb_port.SelectedIndex = form.cb_port.Items.Add("/dev/ttyACM8")
        ' No socat link exists for ttyACM8, so opening it fails and the warning appears.
        Assert.Equal("Warning!", Warning(form.btn_connect))
        Assert.Equal("Connect", form.btn_connect.Text)

        Connect()
        Assert.Equal("Disconnect", form.btn_connect.Text)
        Assert.True(form.SerialPort.IsOpen)
        Assert.Equal(PORT, form.SerialPort.PortName)
        ' The program opens the port at 9600 baud.
        Assert.Equal(9600, form.SerialPort.BaudRate)
        Assert.All(Channels(), Sub(channel) Assert.True(channel.Enabled))

        form.btn_connect.PerformClick()
        Assert.Equal("Connect", form.btn_connect.Text)
        Assert.False(form.SerialPort.IsOpen)
        Assert.All(Channels(), Sub(channel) Assert.False(channel.Enabled))
    End Sub

    <Fact>
    Public Sub ChannelToggle()
        Connect()
        form.btn_CH1.PerformClick()
        ' Frames are "<channel,value>". In Active LOW mode, switching on sends 0; here CH1 goes
        ' from OFF to ON and sends "<1,0>".
        Assert.Equal("<1,0>", Received(1))
        Assert.Equal("ON", form.lbl_status1.Text)
        Assert.Equal(Color.LightGreen, form.lbl_status1.BackColor)
        form.btn_CH1.PerformClick()
        Assert.Equal("<1,1>", Received(1))
        Assert.Equal("OFF", form.lbl_status1.Text)
        Assert.Equal(Color.Red, form.lbl_status1.BackColor)

        ' In Active HIGH mode, on sends 1. So CH1 turning on and then off yields "<1,1>" and then
        ' "<1,0>", and CH8 turning on yields "<8,1>".
        form.btn_swMode.PerformClick()
        form.btn_CH1.PerformClick()
        form.btn_CH1.PerformClick()
        Assert.Equal("<1,1> <1,0>", Received(2))
        form.btn_CH8.PerformClick()
        Assert.Equal("<8,1>", Received(1))
        Assert.Equal("ON", form.lbl_status8.Text)
        Assert.Equal(Color.LightGreen, form.lbl_status8.BackColor)
    End Sub

    <Fact>
    Public Sub SwitchModeSendsNothing()
        Connect()
        form.btn_swMode.PerformClick()
        Assert.Equal("Active HIGH", form.lbl_mode.Text)
        form.btn_swMode.PerformClick()
        Assert.Equal("Active LOW", form.lbl_mode.Text)
        ' The first line the board gets is the channel's own.
        form.btn_CH1.PerformClick()
        Assert.Equal("<1,0>", Received(1))
    End Sub

    <Fact>
    Public Sub AllOnAllOff()
        Dim low = "<1,0> <2,0> <3,0> <4,0> <5,0> <6,0> <7,0> <8,0>"
        ' This gives "<1,1> <2,1> … <8,1>".
        Dim high = low.Replace(",0>", ",1>")
        ' No port is open yet.
        form.AllONToolStripMenuItem.PerformClick()
        ' Neither click may throw. Any bytes they queued would make the next Received(8) differ
        ' from low.
        form.AllOFFToolStripMenuItem.PerformClick()
        Connect()
        form.AllONToolStripMenuItem.PerformClick()
        ' In Active LOW mode, All ON sends 0 to channels 1 through 8, in that order.
        Assert.Equal(low, Received(8))
        Assert.Equal("ON", form.lbl_status8.Text)
        Assert.Equal(Color.LightGreen, form.lbl_status8.BackColor)
        ' CH1 is ON after All ON, so this click turns it off and sends 1.
        form.btn_CH1.PerformClick()
        Assert.Equal("<1,1>", Received(1))
        form.AllOFFToolStripMenuItem.PerformClick()
        ' All OFF sends an off frame for all eight channels, CH1 included, even though it is
        ' already off.
        Assert.Equal(high, Received(8))
        form.btn_swMode.PerformClick()
        form.AllONToolStripMenuItem.PerformClick()
        ' After the mode switch, on is 1 and off is 0, so the two lists swap.
        Assert.Equal(high, Received(8))
        form.AllOFFToolStripMenuItem.PerformClick()
        Assert.Equal(low, Received(8))
        Assert.Equal("OFF", form.lbl_status1.Text)
        Assert.Equal("OFF", form.lbl_status8.Text)
        Assert.Equal(Color.Red, form.lbl_status8.BackColor)
        ' The port is closed again.
        form.btn_connect.PerformClick()
        ' The test passes if All ON with a closed port does not throw.
        form.AllONToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub Refresh()
        Connect()
        ' Refreshing while connected is refused and leaves the open port alone.
        Assert.Equal("Warning!", Warning(form.btn_refresh))
        Assert.True(form.SerialPort.IsOpen)

        form.btn_connect.PerformClick()
        form.cb_port.Items.Add("stale")
        ' Once disconnected, refresh rebuilds the list from the system's port names, so "stale"
        ' disappears.
        form.btn_refresh.PerformClick()
        Assert.Equal(My.Computer.Ports.SerialPortNames.ToArray(), form.cb_port.Items.Cast(Of String).ToArray())
        Assert.Equal("Warning!", Warning(form.btn_connect))
        Assert.False(form.SerialPort.IsOpen)
    End Sub

    <Fact>
    Public Sub RepliesAreParsed()
        Connect()
        ' These are five bytes with no newline.
        board.Write("1,0,1")
        Dim deadline = DateTime.Now.AddSeconds(5)
        ' Waits up to five seconds for all five bytes to reach the program's receive buffer.
        Do While form.SerialPort.BytesToRead < 5 AndAlso DateTime.Now < deadline
            Threading.Thread.Sleep(50)
        Loop
        ' Mono's SerialPort never raises DataReceived, so the test calls its handler.
        GetType(frm_main).GetMethod("SerialPort_DataReceived", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {form.SerialPort, Nothing})
        ' parseData splits the received text at commas, so "1,0,1" gives "1", "0" and "1".
        Assert.Equal({"1", "0", "1"}, form.parseData())
    End Sub

End Class
