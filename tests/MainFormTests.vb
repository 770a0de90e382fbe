''' <summary>
''' Tests frmMain's start-up, port choice, opening and closing, DTR/RTS line control and shutdown
''' through the Ui helpers, starting from reset settings. Line states are read from the last line of
''' a log file named by the MODEMLINES_LOG environment variable, in the form DTR=x RTS=y. Settings
''' written before ShowMain model an earlier run, and Reload after an action confirms what was
''' actually saved.
''' </summary>
Public Class MainFormTests
    Inherits ProgramTest

    ''' <summary>
    ''' This is null when the variable is unset, and then ReadAllLines throws.
    ''' </summary>
    Private ReadOnly mstrLog As String = Environment.GetEnvironmentVariable("MODEMLINES_LOG")

    ' The last line state that the COM port stand-in recorded
    Private Function LastLines() As String
        ' Last throws on an empty file, so a line must have been switched before this is called.
        Return File.ReadAllLines(mstrLog).Last()
    End Function

    <Fact>
    Public Sub StartRestoresSavedSettings()
        With ComSwitcher64.My.MySettings.Default
            .MyComPort = "COM3"
            .MyDtrState = True
            .MyRtsState = False
            .MyDtrHigh = "Relay on"
            .Save()
        End With

        Dim frm As frmMain = ShowMain()

        ' The caption carries the full four-part assembly version, for example ComSwitcher Version
        ' 1.0.0.0.
        Assert.Equal("ComSwitcher Version " & GetType(frmMain).Assembly.GetName().Version.ToString, frm.Text)
        Assert.Equal("COM3", frm.cboComPort.Text)
        Assert.Equal("COM3", frm.sPort.PortName)
        ' At start the saved port is chosen but not opened.
        Assert.Equal("Disabled", frm.stalblPortStatus.Text)
        Assert.True(frm.chkDtr.Checked)
        Assert.Equal("Relay on", frm.lblDtrStatus.Text)
        Assert.True(frm.lblDtrStatus.Font.Bold)
        Assert.Equal(Color.Red, frm.lblDtrStatus.ForeColor)
        Assert.False(frm.chkRts.Checked)
        Assert.Equal("RTS Set Active Low", frm.lblRtsStatus.Text)
    End Sub

    <Fact>
    Public Sub ChoosingComPortShowsAndSavesIt()
        Dim frm As frmMain = ShowMain()

        PickPort(frm, "COM12")

        ' The status bar puts a space after COM, so COM12 reads COM 12.
        Assert.Equal("COM 12", frm.stalblActivePort.Text)
        Assert.True(frm.grpEnable.Enabled)
        Assert.Equal("COM12", frm.sPort.PortName)
        ComSwitcher64.My.MySettings.Default.Reload()
        Assert.Equal("COM12", ComSwitcher64.My.MySettings.Default.MyComPort)
    End Sub

    <Fact>
    Public Sub UnsupportedPortShowsMessageAndKeepsChoice()
        Dim frm As frmMain = ShowMain()
        PickPort(frm, "COM3")

        ' A non-COM name such as /dev/ttyS0 is refused with a message, and the previous port stays
        ' chosen, set and saved.
        Dim strCaption As String = CloseMessageBox(Sub() PickPort(frm, "/dev/ttyS0"))

        Assert.Equal("Supported ports error...", strCaption)
        Assert.Equal("COM 3", frm.stalblActivePort.Text)
        Assert.Equal("COM3", frm.sPort.PortName)
        Assert.Equal("COM3", ComSwitcher64.My.MySettings.Default.MyComPort)
    End Sub

    <Fact>
    Public Sub SwitchOnOpensPortAndSwitchOffClosesIt()
        Dim frm As frmMain = ShowMain()
        PickPort(frm, "COM3")

        ClickOn(frm.rdoOpenPort)

        Assert.True(frm.sPort.IsOpen)
        Assert.Equal("Enabled", frm.stalblPortStatus.Text)
        Assert.True(frm.stalblPortStatus.Font.Bold)
        Assert.Equal(Color.LightGreen, frm.stalblPortStatus.BackColor)
        ' The port list is disabled while the port is open and enabled again after it closes.
        Assert.False(frm.cboComPort.Enabled)

        ClickOn(frm.rdoClosePort)

        Assert.False(frm.sPort.IsOpen)
        Assert.Equal("Disabled", frm.stalblPortStatus.Text)
        Assert.False(frm.stalblPortStatus.Font.Bold)
        Assert.True(frm.cboComPort.Enabled)

        ' A listed port with no device behind it, as when it was removed, is reported and stays off
        PickPort(frm, "COM5")
        Assert.Equal("Port open error...", CloseMessageBox(Sub() ClickOn(frm.rdoOpenPort)))
        Assert.False(frm.sPort.IsOpen)
        ' A failed open falls back to the off button.
        Assert.True(frm.rdoClosePort.Checked)
        Assert.Equal("Disabled", frm.stalblPortStatus.Text)
        Assert.True(frm.cboComPort.Enabled)
    End Sub

    <Fact>
    Public Sub DtrAndRtsSetLinesLabelsAndAreRestored()
        Dim frm As frmMain = ShowMain()
        PickPort(frm, "COM3")
        ClickOn(frm.rdoOpenPort)

        ClickOn(frm.chkDtr)
        ' Each switch writes both lines, so the log line also shows the other line's current
        ' state.
        Assert.Equal("DTR=1 RTS=0", LastLines())
        Assert.Equal("DTR Set Active High", frm.lblDtrStatus.Text)
        Assert.Equal(Color.Red, frm.lblDtrStatus.ForeColor)

        ClickOn(frm.chkRts)
        Assert.Equal("DTR=1 RTS=1", LastLines())
        Assert.Equal("RTS Set Active High", frm.lblRtsStatus.Text)
        Assert.True(frm.lblRtsStatus.Font.Bold)

        ClickOn(frm.chkDtr)
        Assert.Equal("DTR=0 RTS=1", LastLines())
        Assert.Equal("DTR Set Active Low", frm.lblDtrStatus.Text)
        Assert.Equal(Color.Black, frm.lblDtrStatus.ForeColor)

        ' Closing saves the line states, which the new default instance restores when it loads.
        frm.Close()
        ComSwitcher64.My.MySettings.Default.Reload()
        frm = ShowMain()
        Assert.False(frm.chkDtr.Checked)
        Assert.True(frm.chkRts.Checked)
        Assert.Equal("RTS Set Active High", frm.lblRtsStatus.Text)
    End Sub

    <Fact>
    Public Sub ClosingClosesPortAndSavesSettings()
        Dim frm As frmMain = ShowMain()
        PickPort(frm, "COM3")
        ClickOn(frm.rdoOpenPort)
        Dim blnOpenAtClosing As Boolean = True
        ' Records whether the port is still open when FormClosing runs. frmMain's own handler was
        ' attached earlier, so it runs first.
        AddHandler frm.FormClosing, Sub() blnOpenAtClosing = frm.sPort.IsOpen
        ' This is changed in memory only, so the later Reload shows whether closing saved it.
        ComSwitcher64.My.MySettings.Default.MyRtsLow = "Lamp off"

        frm.Close()

        Assert.False(blnOpenAtClosing)
        ComSwitcher64.My.MySettings.Default.Reload()
        Assert.Equal("Lamp off", ComSwitcher64.My.MySettings.Default.MyRtsLow)
    End Sub
End Class
