' A Windows form that switches the eight channels of a serial-connected device. The user picks a
' COM port and connects with fixed line settings. Channel buttons and the All ON/OFF menu items
' then write "<channel,level>" lines, and the lbl_mode text decides whether ON is level 0 or level
' 1. The status labels are the form's only record of each channel's state, and each channel
' handler reads its label to decide which way to toggle. The btn_connect caption is the connection
' flag, while text read from the port lands in receivedData, which parseData splits on commas.
Imports System.Text

Public Class frm_main
    ''' <summary>
    ''' Holds the last chunk read in SerialPort_DataReceived. Each event replaces it rather than
    ''' appending, so a reply that arrives in two events keeps only its second part. It is written
    ''' on the thread SerialPort raises DataReceived on, not the UI thread.
    ''' </summary>
    Private receivedData As String = ""

    ''' <summary>
    ''' Holds the port name used by the next connect. An empty string means no port is chosen, and
    ''' btn_connect_Click refuses to open in that case. Load and refresh reset it so a name from an
    ''' older port list is never reused.
    ''' </summary>
    Dim COMPORT As String
    ''' <summary>
    ''' Applied to SerialPort.BaudRate on every connect, so the device must use the same rate.
    ''' </summary>
    Dim BAUD = 9600
    Private Sub frm_main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Drives the clock labels updated in Timer_Tick.
        Timer.Start()

        COMPORT = ""
        ' Only ports present at load are listed. A device plugged in later appears only after
        ' btn_refresh_Click rebuilds the list.
        For Each port As String In My.Computer.Ports.SerialPortNames
            cb_port.Items.Add(port)
        Next

        ' Channel buttons and the All ON/OFF menu items stay disabled until a port is open, so
        ' their handlers can assume SerialPort is open.
        AllONToolStripMenuItem.Enabled = False
        AllOFFToolStripMenuItem.Enabled = False
        btn_CH1.Enabled = False
        btn_CH2.Enabled = False
        btn_CH3.Enabled = False
        btn_CH4.Enabled = False
        btn_CH5.Enabled = False
        btn_CH6.Enabled = False
        btn_CH7.Enabled = False
        btn_CH8.Enabled = False

    End Sub

    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        ' "hh" is a 12-hour clock with no AM/PM marker, so 01:00:00 is shown both after midnight
        ' and after noon.
        lbl_runtime.Text = DateTime.Now.ToString("hh:mm:ss")
        ' MMMM gives the full month name in the current culture, for example 05/March/2024 style
        ' text.
        lbl_rundate.Text = DateTime.Now.ToString("dd/MMMM/yyyy")
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each command is "&lt;channel,level&gt;" followed by SerialPort.NewLine, with channel 1 to 8
    ''' and level 0 or 1. ON is level 0 in Active LOW mode and level 1 in Active HIGH mode. Every
    ''' status label then shows ON, so a later channel click switches that channel OFF. These writes
    ''' need an open port, so the menu item is enabled only while one is.
    ''' </summary>
    Private Sub AllONToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AllONToolStripMenuItem.Click


        ' Only these two exact strings pick a level, and btn_swMode_Click flips lbl_mode between
        ' them.
        If lbl_mode.Text = "Active LOW" Then
            SerialPort.WriteLine("<1,0>")
            SerialPort.WriteLine("<2,0>")
            SerialPort.WriteLine("<3,0>")
            SerialPort.WriteLine("<4,0>")
            SerialPort.WriteLine("<5,0>")
            SerialPort.WriteLine("<6,0>")
            SerialPort.WriteLine("<7,0>")
            SerialPort.WriteLine("<8,0>")
        ElseIf lbl_mode.Text = "Active HIGH" Then
            SerialPort.WriteLine("<1,1>")
            SerialPort.WriteLine("<2,1>")
            SerialPort.WriteLine("<3,1>")
            SerialPort.WriteLine("<4,1>")
            SerialPort.WriteLine("<5,1>")
            SerialPort.WriteLine("<6,1>")
            SerialPort.WriteLine("<7,1>")
            SerialPort.WriteLine("<8,1>")
        End If
        ' The labels must read "ON" because each channel handler tests its label's Text to choose
        ' the next command. After this loop, a channel click sends the OFF level.
        For Each lbl_status As Label In {lbl_status1, lbl_status2, lbl_status3, lbl_status4, lbl_status5, lbl_status6, lbl_status7, lbl_status8}
            lbl_status.Text = "ON"
            lbl_status.BackColor = Color.LightGreen
        Next

    End Sub

    ''' <summary>
    ''' Same commands with the levels swapped: OFF is level 1 in Active LOW mode and level 0 in
    ''' Active HIGH mode. Every status label then shows OFF.
    ''' </summary>
    Private Sub AllOFFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AllOFFToolStripMenuItem.Click


        If lbl_mode.Text = "Active LOW" Then
            SerialPort.WriteLine("<1,1>")
            SerialPort.WriteLine("<2,1>")
            SerialPort.WriteLine("<3,1>")
            SerialPort.WriteLine("<4,1>")
            SerialPort.WriteLine("<5,1>")
            SerialPort.WriteLine("<6,1>")
            SerialPort.WriteLine("<7,1>")
            SerialPort.WriteLine("<8,1>")
        ElseIf lbl_mode.Text = "Active HIGH" Then
            SerialPort.WriteLine("<1,0>")
            SerialPort.WriteLine("<2,0>")
            SerialPort.WriteLine("<3,0>")
            SerialPort.WriteLine("<4,0>")
            SerialPort.WriteLine("<5,0>")
            SerialPort.WriteLine("<6,0>")
            SerialPort.WriteLine("<7,0>")
            SerialPort.WriteLine("<8,0>")
        End If
        ' Setting "OFF" here makes the next click on any channel send that channel's ON level.
        For Each lbl_status As Label In {lbl_status1, lbl_status2, lbl_status3, lbl_status4, lbl_status5, lbl_status6, lbl_status7, lbl_status8}
            lbl_status.Text = "OFF"
            lbl_status.BackColor = Color.Red
        Next
    End Sub

    Private Sub cb_port_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_port.SelectedIndexChanged
        ' COMPORT changes only when the selection is non-empty; otherwise it keeps its previous
        ' value until another port is picked.
        If cb_port.SelectedItem <> "" Then
            COMPORT = cb_port.SelectedItem
        End If
    End Sub

    Private Sub btn_chk_Click(sender As Object, e As EventArgs) Handles btn_chk.Click
        ' Sent with SerialPort.NewLine like the channel commands. No label changes here, and any
        ' reply arrives through SerialPort_DataReceived into receivedData.
        SerialPort.WriteLine("<CHK>")
    End Sub

    Private Sub btn_swMode_Click(sender As Object, e As EventArgs) Handles btn_swMode.Click
        ' Only the label changes: no command is sent and the status labels keep their text.
        ' Example: channel 1 shows ON in Active LOW after "<1,0>" was sent. After switching to
        ' Active HIGH, the next click sends "<1,0>" again and relabels the channel OFF.
        If lbl_mode.Text = "Active LOW" Then
            lbl_mode.Text = "Active HIGH"
        ElseIf lbl_mode.Text = "Active HIGH" Then
            lbl_mode.Text = "Active LOW"
        End If
    End Sub

    Private Sub btn_refresh_Click(sender As Object, e As EventArgs) Handles btn_refresh.Click
        ' While connected, the list stays as is so COMPORT keeps matching the open port.
        If btn_connect.Text = "Disconnect" Then
            MsgBox("Please Disconnect device before load COM Port.", MsgBoxStyle.Critical, "Warning!")

        Else
            ' Clearing the list and COMPORT forces the user to reselect a port before the next
            ' connect.
            cb_port.Items.Clear()
            COMPORT = ""
            For Each port As String In My.Computer.Ports.SerialPortNames
                cb_port.Items.Add(port)
            Next
        End If
    End Sub


    Private Sub btn_connect_Click(sender As Object, e As EventArgs) Handles btn_connect.Click

        ' The caption is the only connection state, and it changes only after a successful Open or
        ' a Close.
        If btn_connect.Text = "Connect" Then
            If COMPORT <> "" Then

                ' The port name and settings are assigned while the port is closed, because
                ' PortName cannot be changed on an open SerialPort. Calling Close on a port that
                ' is not open does nothing.
                SerialPort.Close()

                SerialPort.PortName = COMPORT
                SerialPort.BaudRate = BAUD
                ' The line is 8 data bits, no parity, one stop bit and no flow control (8N1); the
                ' device must match.
                SerialPort.DataBits = 8
                SerialPort.Parity = IO.Ports.Parity.None
                SerialPort.StopBits = IO.Ports.StopBits.One
                SerialPort.Handshake = IO.Ports.Handshake.None
                ' The system default encoding turns WriteLine strings into bytes. The commands are
                ' plain ASCII, so their bytes are the same under the usual default code pages.
                SerialPort.Encoding = Encoding.Default
                ' 10000 ms, or ten seconds, is the limit for blocking reads on this port.
                SerialPort.ReadTimeout = 10000

                ' Open throws if the port is missing or in use. Its message is shown, and the
                ' caption and channel buttons below change only after it succeeds, so a failed
                ' open leaves the form in its disconnected state.
                Try
                    SerialPort.Open()
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "Warning!")
                    Exit Sub
                End Try

                ' This line is reached only when Open did not throw.
                btn_connect.Text = "Disconnect"

                AllONToolStripMenuItem.Enabled = True
                AllOFFToolStripMenuItem.Enabled = True
                btn_CH1.Enabled = True
                btn_CH2.Enabled = True
                btn_CH3.Enabled = True
                btn_CH4.Enabled = True
                btn_CH5.Enabled = True
                btn_CH6.Enabled = True
                btn_CH7.Enabled = True
                btn_CH8.Enabled = True

            Else
                MsgBox("Please select COM Port.", MsgBoxStyle.Critical, "Warning!")
            End If
        ElseIf btn_connect.Text = "Disconnect" Then
            ' Disabling the controls again keeps every channel and All ON/OFF handler from writing
            ' to the closed port.
            SerialPort.Close()

            btn_connect.Text = "Connect"


            AllONToolStripMenuItem.Enabled = False
            AllOFFToolStripMenuItem.Enabled = False
            btn_CH1.Enabled = False
            btn_CH2.Enabled = False
            btn_CH3.Enabled = False
            btn_CH4.Enabled = False
            btn_CH5.Enabled = False
            btn_CH6.Enabled = False
            btn_CH7.Enabled = False
            btn_CH8.Enabled = False
        End If

    End Sub

    Private Sub btn_CH1_Click(sender As Object, e As EventArgs) Handles btn_CH1.Click

        ' The two mode checks are separate Ifs, but the mode cannot change inside the handler, so
        ' at most one block runs. Example: in Active LOW with the label "OFF", "<1,0>" is sent and
        ' the label turns green "ON". A second click sends "<1,1>" and shows red "OFF".
        If lbl_mode.Text = "Active LOW" Then
            If lbl_status1.Text = "OFF" Then
                SerialPort.WriteLine("<1,0>")
                lbl_status1.Text = "ON"
                lbl_status1.BackColor = Color.LightGreen
            ElseIf lbl_status1.Text = "ON" Then
                SerialPort.WriteLine("<1,1>")
                lbl_status1.Text = "OFF"
                lbl_status1.BackColor = Color.Red

            End If
        End If

        ' This mirrors the Active LOW block with the levels swapped: ON is level 1 and OFF is
        ' level 0.
        If lbl_mode.Text = "Active HIGH" Then
            If lbl_status1.Text = "OFF" Then
                SerialPort.WriteLine("<1,1>")
                lbl_status1.Text = "ON"
                lbl_status1.BackColor = Color.LightGreen
            ElseIf lbl_status1.Text = "ON" Then
                SerialPort.WriteLine("<1,0>")
                lbl_status1.Text = "OFF"
                lbl_status1.BackColor = Color.Red

            End If
        End If

    End Sub

    Private Sub btn_CH2_Click(sender As Object, e As EventArgs) Handles btn_CH2.Click
        ' This is the same label-driven toggle as channel 1, applied to channel 2 and lbl_status2.
        If lbl_mode.Text = "Active LOW" Then
            If lbl_status2.Text = "OFF" Then
                SerialPort.WriteLine("<2,0>")
                lbl_status2.Text = "ON"
                lbl_status2.BackColor = Color.LightGreen
            ElseIf lbl_status2.Text = "ON" Then
                SerialPort.WriteLine("<2,1>")
                lbl_status2.Text = "OFF"
                lbl_status2.BackColor = Color.Red

            End If
        End If
        ' In Active HIGH, "<2,1>" turns channel 2 on and "<2,0>" turns it off.
        If lbl_mode.Text = "Active HIGH" Then
            If lbl_status2.Text = "OFF" Then
                SerialPort.WriteLine("<2,1>")
                lbl_status2.Text = "ON"
                lbl_status2.BackColor = Color.LightGreen
            ElseIf lbl_status2.Text = "ON" Then
                SerialPort.WriteLine("<2,0>")
                lbl_status2.Text = "OFF"
                lbl_status2.BackColor = Color.Red

            End If
        End If

    End Sub

    Private Sub btn_CH3_Click(sender As Object, e As EventArgs) Handles btn_CH3.Click
        ' This is the same toggle for channel 3, using lbl_status3 as its state.
        If lbl_mode.Text = "Active LOW" Then
            If lbl_status3.Text = "OFF" Then
                SerialPort.WriteLine("<3,0>")
                lbl_status3.Text = "ON"
                lbl_status3.BackColor = Color.LightGreen
            ElseIf lbl_status3.Text = "ON" Then
                SerialPort.WriteLine("<3,1>")
                lbl_status3.Text = "OFF"
                lbl_status3.BackColor = Color.Red

            End If
        End If


        If lbl_mode.Text = "Active HIGH" Then
            If lbl_status3.Text = "OFF" Then
                SerialPort.WriteLine("<3,1>")
                lbl_status3.Text = "ON"
                lbl_status3.BackColor = Color.LightGreen
            ElseIf lbl_status3.Text = "ON" Then
                SerialPort.WriteLine("<3,0>")
                lbl_status3.Text = "OFF"
                lbl_status3.BackColor = Color.Red

            End If
        End If

    End Sub

    Private Sub btn_CH4_Click(sender As Object, e As EventArgs) Handles btn_CH4.Click
        ' This is the same toggle for channel 4, using lbl_status4 as its state.
        If lbl_mode.Text = "Active LOW" Then
            If lbl_status4.Text = "OFF" Then
                SerialPort.WriteLine("<4,0>")
                lbl_status4.Text = "ON"
                lbl_status4.BackColor = Color.LightGreen
            ElseIf lbl_status4.Text = "ON" Then
                SerialPort.WriteLine("<4,1>")
                lbl_status4.Text = "OFF"
                lbl_status4.BackColor = Color.Red

            End If
        End If
        If lbl_mode.Text = "Active HIGH" Then
            If lbl_status4.Text = "OFF" Then
                SerialPort.WriteLine("<4,1>")
                lbl_status4.Text = "ON"
                lbl_status4.BackColor = Color.LightGreen
            ElseIf lbl_status4.Text = "ON" Then
                SerialPort.WriteLine("<4,0>")
                lbl_status4.Text = "OFF"
                lbl_status4.BackColor = Color.Red

            End If
        End If
    End Sub

    Private Sub btn_CH5_Click(sender As Object, e As EventArgs) Handles btn_CH5.Click
        ' This is the same toggle for channel 5, using lbl_status5 as its state.
        If lbl_mode.Text = "Active LOW" Then

            If lbl_status5.Text = "OFF" Then
                SerialPort.WriteLine("<5,0>")
                lbl_status5.Text = "ON"
                lbl_status5.BackColor = Color.LightGreen
            ElseIf lbl_status5.Text = "ON" Then
                SerialPort.WriteLine("<5,1>")
                lbl_status5.Text = "OFF"
                lbl_status5.BackColor = Color.Red

            End If
        End If
        If lbl_mode.Text = "Active HIGH" Then

            If lbl_status5.Text = "OFF" Then
                SerialPort.WriteLine("<5,1>")
                lbl_status5.Text = "ON"
                lbl_status5.BackColor = Color.LightGreen
            ElseIf lbl_status5.Text = "ON" Then
                SerialPort.WriteLine("<5,0>")
                lbl_status5.Text = "OFF"
                lbl_status5.BackColor = Color.Red

            End If
        End If
    End Sub

    Private Sub btn_CH6_Click(sender As Object, e As EventArgs) Handles btn_CH6.Click
        ' This is the same toggle for channel 6, using lbl_status6 as its state.
        If lbl_mode.Text = "Active LOW" Then
            If lbl_status6.Text = "OFF" Then
                SerialPort.WriteLine("<6,0>")
                lbl_status6.Text = "ON"
                lbl_status6.BackColor = Color.LightGreen
            ElseIf lbl_status6.Text = "ON" Then
                SerialPort.WriteLine("<6,1>")
                lbl_status6.Text = "OFF"
                lbl_status6.BackColor = Color.Red

            End If
        End If
        If lbl_mode.Text = "Active HIGH" Then
            If lbl_status6.Text = "OFF" Then
                SerialPort.WriteLine("<6,1>")
                lbl_status6.Text = "ON"
                lbl_status6.BackColor = Color.LightGreen
            ElseIf lbl_status6.Text = "ON" Then
                SerialPort.WriteLine("<6,0>")
                lbl_status6.Text = "OFF"
                lbl_status6.BackColor = Color.Red

            End If
        End If
    End Sub

    Private Sub btn_CH7_Click(sender As Object, e As EventArgs) Handles btn_CH7.Click

        ' This is the same toggle for channel 7, using lbl_status7 as its state.
        If lbl_mode.Text = "Active LOW" Then
            If lbl_status7.Text = "OFF" Then
                SerialPort.WriteLine("<7,0>")
                lbl_status7.Text = "ON"
                lbl_status7.BackColor = Color.LightGreen
            ElseIf lbl_status7.Text = "ON" Then
                SerialPort.WriteLine("<7,1>")
                lbl_status7.Text = "OFF"
                lbl_status7.BackColor = Color.Red

            End If
        End If

        If lbl_mode.Text = "Active HIGH" Then
            If lbl_status7.Text = "OFF" Then
                SerialPort.WriteLine("<7,1>")
                lbl_status7.Text = "ON"
                lbl_status7.BackColor = Color.LightGreen
            ElseIf lbl_status7.Text = "ON" Then
                SerialPort.WriteLine("<7,0>")
                lbl_status7.Text = "OFF"
                lbl_status7.BackColor = Color.Red

            End If
        End If

    End Sub

    Private Sub btn_CH8_Click(sender As Object, e As EventArgs) Handles btn_CH8.Click
        ' This is the same toggle for channel 8, using lbl_status8 as its state.
        If lbl_mode.Text = "Active LOW" Then
            If lbl_status8.Text = "OFF" Then
                SerialPort.WriteLine("<8,0>")
                lbl_status8.Text = "ON"
                lbl_status8.BackColor = Color.LightGreen
            ElseIf lbl_status8.Text = "ON" Then
                SerialPort.WriteLine("<8,1>")
                lbl_status8.Text = "OFF"
                lbl_status8.BackColor = Color.Red

            End If
        End If
        If lbl_mode.Text = "Active HIGH" Then
            If lbl_status8.Text = "OFF" Then
                SerialPort.WriteLine("<8,1>")
                lbl_status8.Text = "ON"
                lbl_status8.BackColor = Color.LightGreen
            ElseIf lbl_status8.Text = "ON" Then
                SerialPort.WriteLine("<8,0>")
                lbl_status8.Text = "OFF"
                lbl_status8.BackColor = Color.Red

            End If
        End If
    End Sub

    Private Sub SerialPort_DataReceived(sender As Object, e As IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort.DataReceived
        ' The text is stored but not shown in any control here. It is read later through
        ' parseData.
        receivedData = ReceiveSerialData()
    End Sub


    Private Sub AboutSoftwareToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutSoftwareToolStripMenuItem.Click
        ' ShowDialog blocks this form until the About box is closed.
        AboutBox.ShowDialog()
    End Sub


    ''' <summary>
    ''' Returns whatever text is buffered, decoded with SerialPort.Encoding, without waiting for a
    ''' full line. A timeout comes back as an ordinary string, so callers cannot tell it apart from
    ''' device text by type. Exceptions other than TimeoutException propagate to the caller.
    ''' </summary>
    Public Function ReceiveSerialData() As String
        Dim Incoming As String
        Try

            Incoming = SerialPort.ReadExisting()


        Catch ex As TimeoutException
            Return "Error: Serial Port read timed out."
        End Try

        ' In this branch the literal "nothing" plus CR LF is returned instead of Nothing.
        If Incoming Is Nothing Then
            Return "nothing" & vbCrLf
        Else
            Return Incoming
        End If

    End Function

    ''' <summary>
    ''' Declared without an As clause, this function returns the String array from Split as Object.
    ''' Example: "1,0" &amp; vbCrLf gives {"1", "0" &amp; vbCrLf}, so the line ending stays on the
    ''' last field.
    ''' </summary>
    Public Function parseData()

        Return Split(receivedData, ",")
    End Function

End Class
