<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives frm_main through its controls in-process, with no serial device attached; ShowMain and
''' AnswerBox are shared helpers that SerialTests also calls.
''' </summary>
Public Class FormTests

    ''' <summary>
    ''' Shows frm_main and lets its Load handler run, as the program's start does.
    ''' </summary>
    Public Shared Function ShowMain() As frm_main
        Dim form As New frm_main
        form.Show()
        ' Pumps the queued window messages once, so the form has handled them before a test reads
        ' its controls.
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Runs click while a timer waits for the modal box that it opens, then hands that box to
    ''' answer, which must close it.
    ''' </summary>
    Public Shared Sub AnswerBox(click As Action, answer As Action(Of Form))
        ' A Windows Forms timer ticks on the UI thread, so it keeps firing inside the modal
        ' message loop that click starts. That loop blocks until the box closes, so the timer must
        ' start before click runs.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   ' frm_main was opened with Show, which is not modal, so only
                                   ' the box that click opened can match.
                                   Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                                   If box IsNot Nothing Then
                                       ' Stopping first keeps later ticks from handing the same
                                       ' box to answer again while answer runs.
                                       timer.Stop()
                                       answer(box)
                                   End If
                               End Sub
        timer.Start()
        click()
        ' click returns only after the box closes, or at once if no modal box opened. In that case
        ' answer never runs.
        timer.Dispose()
    End Sub

    <Fact>
    Public Sub Start()
        Dim form = ShowMain()
        Assert.Equal("8 CH Serial Control :: Telnoto Electronics", form.Text)
        ' The combo box must hold exactly the system's port names, in the same order.
        Assert.Equal(My.Computer.Ports.SerialPortNames.ToArray(), form.cb_port.Items.Cast(Of String).ToArray())
        For Each button In {form.btn_CH1, form.btn_CH2, form.btn_CH3, form.btn_CH4, form.btn_CH5, form.btn_CH6, form.btn_CH7, form.btn_CH8}
            Assert.False(button.Enabled)
        Next
        Assert.Equal("Active LOW", form.lbl_mode.Text)
        For Each label In {form.lbl_status1, form.lbl_status2, form.lbl_status3, form.lbl_status4, form.lbl_status5, form.lbl_status6, form.lbl_status7, form.lbl_status8}
            Assert.Equal("OFF", label.Text)
            Assert.Equal(Color.Red, label.BackColor)
        Next
        form.Close()
    End Sub

    <Fact>
    Public Sub AboutSoftwareOpensAboutBox()
        Dim form = ShowMain()
        Dim shown As String = ""
        AnswerBox(Sub() form.AboutSoftwareToolStripMenuItem.PerformClick(),
                  Sub(box)
                      Dim about = CType(box, AboutBox)
                      shown = about.lbl_product.Text & " / " & about.lbl_company.Text
                      about.btn_ok.PerformClick()
                  End Sub)
        Assert.Equal("8 CH Serial Control / Telnoto Electronics", shown)
        form.Close()
    End Sub

    <Fact>
    Public Sub ClockShowsTimeAndDate()
        Dim form = ShowMain()
        Dim deadline = DateTime.Now.AddSeconds(5)
        ' Polls for up to five seconds, until the clock label no longer shows its placeholder
        ' text.
        Do While form.lbl_runtime.Text = "hh:mm:ss" AndAlso DateTime.Now < deadline
            Application.DoEvents()
        Loop
        ' The previous second is also accepted, in case the label was set just before the second
        ' rolled over. "hh" is the 12-hour hour.
        Assert.Contains(form.lbl_runtime.Text, {DateTime.Now.ToString("hh:mm:ss"), DateTime.Now.AddSeconds(-1).ToString("hh:mm:ss")})
        ' The date label shows the day, the full month name and the four-digit year.
        Assert.Equal(DateTime.Now.ToString("dd/MMMM/yyyy"), form.lbl_rundate.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        Dim form = ShowMain()
        form.ExitToolStripMenuItem.PerformClick()
        ' Closing a form opened with Show disposes it, so IsDisposed shows that the window really
        ' closed.
        Assert.True(form.IsDisposed)
    End Sub

End Class
