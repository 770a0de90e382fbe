Imports System

Public Class frmMain
    Dim lstrComPort As String
    Dim lblnDtrState As Boolean
    Dim lblnRtsState As Boolean
    Dim lstrVersion As String = String.Format("Version {0}", My.Application.Info.Version.ToString)

    ''' <summary>
    ''' The port is closed before exit. Settings are saved here as well as after each port choice
    ''' and each DTR or RTS toggle.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Make sure ports are closed before ending program and save config settings for program

        If sPort.IsOpen = True Then
            sPort.Close()
        Else
            'Do nothing as sPort is closed!!!
        End If

        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Fills cboComPort from the ports Windows reports and closes the form when there are none.
    ''' </summary>
    Private Sub GetSerialPortNames()
        Dim s As String

        ' Get a list of serial port names.
        For Each s In My.Computer.Ports.SerialPortNames
            cboComPort.Items.Add(s)
            ' With Sorted set, names sort as text, so COM10 is listed before COM2.
            cboComPort.Sorted = True
        Next

        ' Me.Close does not stop frmMain_Load; the rest of the startup still runs after this
        ' returns.
        If My.Computer.Ports.SerialPortNames.Count = 0 Then
            MessageBox.Show("No COM ports have been detected in your system!" & vbNewLine & _
                             "Are you using a USB to RS-232 converter? If so, unplug it and reinsert it into the USB port and try again." & vbNewLine & vbNewLine & _
                             "There must be COM ports listed in Windows Device Manger for this utility to work." & vbNewLine & _
                             "This program will close.", "Port scan error...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        Else
            'Do nothing as one (1) or more COM ports are detected!
        End If

    End Sub

    ''' <summary>
    ''' Startup order: list ports, set fixed line settings, restore the saved port, then restore the
    ''' labels and the DTR and RTS states.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "ComSwitcher " & lstrVersion

        'Clear COM port selection combo box first - just to be safe!
        cboComPort.Items.Clear()

        'Get available ports in system and place into cboComPort.Items
        Call GetSerialPortNames()

        'Make sure there are ports in the system before attempting to open/close same...
        If My.Computer.Ports.ToString = "" Then
            MessageBox.Show("No COM ports have been detected in your system!" & vbNewLine & _
                        "Are you using a USB to RS-232 converter? If so, unplug it and reinsert it into the USB port and try again." & vbNewLine & vbNewLine & _
                        "There must be COM ports listed in Windows Device Manger for this utility to work." & vbNewLine & _
                        "This program will exit.", "Port scan error...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        Else
            'Do nothing - at least one (1) port was detected in the system!
        End If

        'Default setup of this Serial Port app on startup - only a few port settings are required!
        sPort.PortName = "COM1"
        ' Fixed line settings applied on every start; the COM1 name set above is replaced below by
        ' the saved port.
        sPort.BaudRate = 9600
        sPort.DataBits = 8
        sPort.Parity = System.IO.Ports.Parity.None
        sPort.StopBits = System.IO.Ports.StopBits.One

        'ALWAYS start in the DTR Low mode!
        sPort.DtrEnable = False
        ' This text is replaced by the custom labels once chkDtr_Click runs at the end of load.
        lblDtrStatus.Text = "DTR State is Low"

        'ALWAYS start in the RTS Low mode!
        sPort.RtsEnable = False
        lblRtsStatus.Text = "RTS State is Low"

        'Retrieve last COM port used when program was closed
        If My.Settings.MyComPort = "COM1" Then
            sPort.PortName = "COM1"
            cboComPort.Text = "COM1"
        ElseIf My.Settings.MyComPort = "COM2" Then
            sPort.PortName = "COM2"
            cboComPort.Text = "COM2"
        ElseIf My.Settings.MyComPort = "COM3" Then
            sPort.PortName = "COM3"
            cboComPort.Text = "COM3"
        ElseIf My.Settings.MyComPort = "COM4" Then
            sPort.PortName = "COM4"
            cboComPort.Text = "COM4"
        ElseIf My.Settings.MyComPort = "COM5" Then
            sPort.PortName = "COM5"
            cboComPort.Text = "COM5"
        ElseIf My.Settings.MyComPort = "COM6" Then
            sPort.PortName = "COM6"
            cboComPort.Text = "COM6"
        ElseIf My.Settings.MyComPort = "COM7" Then
            sPort.PortName = "COM7"
            cboComPort.Text = "COM7"
        ElseIf My.Settings.MyComPort = "COM8" Then
            sPort.PortName = "COM8"
            cboComPort.Text = "COM8"
        ElseIf My.Settings.MyComPort = "COM9" Then
            sPort.PortName = "COM9"
            cboComPort.Text = "COM9"
        ElseIf My.Settings.MyComPort = "COM10" Then
            sPort.PortName = "COM10"
            cboComPort.Text = "COM10"
        ElseIf My.Settings.MyComPort = "COM11" Then
            sPort.PortName = "COM11"
            cboComPort.Text = "COM11"
        ElseIf My.Settings.MyComPort = "COM12" Then
            sPort.PortName = "COM12"
            cboComPort.Text = "COM12"
        ElseIf My.Settings.MyComPort = "COM13" Then
            sPort.PortName = "COM13"
            cboComPort.Text = "COM13"
        ElseIf My.Settings.MyComPort = "COM14" Then
            sPort.PortName = "COM14"
            cboComPort.Text = "COM14"
        ElseIf My.Settings.MyComPort = "COM15" Then
            sPort.PortName = "COM15"
            cboComPort.Text = "COM15"
        ElseIf My.Settings.MyComPort = "COM16" Then
            sPort.PortName = "COM16"
            cboComPort.Text = "COM16"
        ElseIf My.Settings.MyComPort = "COM17" Then
            sPort.PortName = "COM17"
            cboComPort.Text = "COM17"
        ElseIf My.Settings.MyComPort = "COM18" Then
            sPort.PortName = "COM18"
            cboComPort.Text = "COM18"
        ElseIf My.Settings.MyComPort = "COM19" Then
            sPort.PortName = "COM19"
            cboComPort.Text = "COM19"
        ElseIf My.Settings.MyComPort = "COM20" Then
            sPort.PortName = "COM20"
            cboComPort.Text = "COM20"
        ElseIf My.Settings.MyComPort = "COM21" Then
            sPort.PortName = "COM21"
            cboComPort.Text = "COM21"
        ElseIf My.Settings.MyComPort = "COM22" Then
            sPort.PortName = "COM22"
            cboComPort.Text = "COM22"
        ElseIf My.Settings.MyComPort = "COM23" Then
            sPort.PortName = "COM23"
            cboComPort.Text = "COM23"
        ElseIf My.Settings.MyComPort = "COM24" Then
            sPort.PortName = "COM24"
            cboComPort.Text = "COM24"
        Else 'My.Settings.MyComPort isn't one of COM1 through COM24 - fall back to COM1
            sPort.PortName = "COM1"
        End If

        'Set startup port disabled on program startup!
        rdoClosePort.Checked = True
        ' Setting Checked does not raise rdoClosePort_Click, so the status text is written here
        ' directly; the port is still closed at this point.
        stalblPortStatus.Text = "Disabled"

        'Set application specific label settings
        gstrUserDtrHigh = My.Settings.MyDtrHigh
        gstrUserDtrLow = My.Settings.MyDtrLow
        gstrUserRtsHigh = My.Settings.MyRtsHigh
        gstrUserRtsLow = My.Settings.MyRtsLow

        If My.Settings.MyDtrHigh = "" Then
            gstrUserDtrHigh = "DTR Set Active High"
        Else
            'do nothing as gstrUserDtrHigh holds the retrieved user setting!
        End If

        If My.Settings.MyDtrLow = "" Then
            gstrUserDtrLow = "DTR Set Active Low"
        Else
            'do nothing as gstrUserDtrLow holds the retrieved user setting!
        End If


        If My.Settings.MyRtsHigh = "" Then
            gstrUserRtsHigh = "RTS Set Active High"
        Else
            'do nothing as gstrUserRtsHigh holds the retrieved user setting!
        End If

        If My.Settings.MyRtsLow = "" Then
            gstrUserRtsLow = "RTS Set Active Low"
        Else
            'do nothing as gstrUserRtsLow holds the retrieved user setting!
        End If


        'Write retrived stored values to controls on form and so on...
        If My.Settings.MyDtrState = False Then
            chkDtr.Checked = False
            ' Setting Checked from code does not raise Click, so the handler is called directly to
            ' push the saved state to sPort, the label and the settings. sPort keeps DtrEnable
            ' while closed and applies it when the port is opened.
            chkDtr_Click(sender, e)
        ElseIf My.Settings.MyDtrState = True Then
            chkDtr.Checked = True
            chkDtr_Click(sender, e)
        End If

        ' Only the check state is set here; the single chkRts_Click call after this block applies
        ' it in both cases.
        If My.Settings.MyRtsState = False Then
            chkRts.Checked = False
        ElseIf My.Settings.MyRtsState = True Then
            chkRts.Checked = True
        End If

        'Set RTS state by reading UI checked status of its control
        chkRts_Click(sender, e)

        'Point the help provider to the CHM file in the application folder
        Me.hlpHelp.HelpNamespace = mgstrAppPath & "\" & "ComSwitcher.chm"


    End Sub

    Private Sub cboComPort_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboComPort.SelectedValueChanged

        ' SerialPort refuses a PortName change while open, so the port is closed before the new
        ' name is assigned below.
        If sPort.IsOpen = True Then 'Close port if open before attempting to open next port from here and "Ports Toggle" section...
            sPort.Close()
        Else
            'Do nothing as sPort is already closed!
        End If

        ' Each supported name maps to a spaced display form, e.g. COM12 shows as "COM 12", and
        ' unlocks the Port Enable group, which starts disabled.
        If cboComPort.Text = "COM1" Then
            lstrComPort = "COM1"           'set member variable
            stalblActivePort.Text = "COM 1" 'change label in "Active Ports" section
            grpEnable.Enabled = True        'enable Ports Toggle group control
        ElseIf cboComPort.Text = "COM2" Then
            lstrComPort = "COM2"
            stalblActivePort.Text = "COM 2"
            grpEnable.Enabled = True
        ElseIf cboComPort.Text = "COM3" Then
            lstrComPort = "COM3"
            stalblActivePort.Text = "COM 3"
            grpEnable.Enabled = True
        ElseIf cboComPort.Text = "COM4" Then
            lstrComPort = "COM4"
            stalblActivePort.Text = "COM 4"
            grpEnable.Enabled = True
        ElseIf cboComPort.Text = "COM5" Then
            lstrComPort = "COM5"
            stalblActivePort.Text = "COM 5"
            grpEnable.Enabled = True
        ElseIf cboComPort.Text = "COM6" Then
            lstrComPort = "COM6"
            stalblActivePort.Text = "COM 6"
            grpEnable.Enabled = True
        ElseIf cboComPort.Text = "COM7" Then
            lstrComPort = "COM7"
            stalblActivePort.Text = "COM 7"
            grpEnable.Enabled = True
        ElseIf cboComPort.Text = "COM8" Then
            lstrComPort = "COM8"
            stalblActivePort.Text = "COM 8"
            grpEnable.Enabled = True
        ElseIf cboComPort.Text = "COM9" Then
            lstrComPort = "COM9"
            stalblActivePort.Text = "COM 9"
            grpEnable.Enabled = True
        ElseIf cboComPort.Text = "COM10" Then
            lstrComPort = "COM10"
            stalblActivePort.Text = "COM 10"
            grpEnable.Enabled = True
        ElseIf cboComPort.Text = "COM11" Then
            lstrComPort = "COM11"
            stalblActivePort.Text = "COM 11"
            grpEnable.Enabled = True
        ElseIf cboComPort.Text = "COM12" Then
            lstrComPort = "COM12"
            stalblActivePort.Text = "COM 12"
            grpEnable.Enabled = True
        ElseIf cboComPort.Text = "COM13" Then
            lstrComPort = "COM13"
            stalblActivePort.Text = "COM 13"
            grpEnable.Enabled = True
        ElseIf cboComPort.Text = "COM14" Then
            lstrComPort = "COM14"
            stalblActivePort.Text = "COM 14"
            grpEnable.Enabled = True
        ElseIf cboComPort.Text = "COM15" Then
            lstrComPort = "COM15"
            stalblActivePort.Text = "COM 15"
            grpEnable.Enabled = True
        ElseIf cboComPort.Text = "COM16" Then
            lstrComPort = "COM16"
            stalblActivePort.Text = "COM 16"
            grpEnable.Enabled = True
        ElseIf cboComPort.Text = "COM17" Then
            lstrComPort = "COM17"
            stalblActivePort.Text = "COM 17"
            grpEnable.Enabled = True
        ElseIf cboComPort.Text = "COM18" Then
            lstrComPort = "COM18"
            stalblActivePort.Text = "COM 18"
            grpEnable.Enabled = True
        ElseIf cboComPort.Text = "COM19" Then
            lstrComPort = "COM19"
            stalblActivePort.Text = "COM 19"
            grpEnable.Enabled = True
        ElseIf cboComPort.Text = "COM20" Then
            lstrComPort = "COM20"
            stalblActivePort.Text = "COM 20"
            grpEnable.Enabled = True
        ElseIf cboComPort.Text = "COM21" Then
            lstrComPort = "COM21"
            stalblActivePort.Text = "COM 21"
            grpEnable.Enabled = True
        ElseIf cboComPort.Text = "COM22" Then
            lstrComPort = "COM22"
            stalblActivePort.Text = "COM 22"
            grpEnable.Enabled = True
        ElseIf cboComPort.Text = "COM23" Then
            lstrComPort = "COM23"
            stalblActivePort.Text = "COM 23"
            grpEnable.Enabled = True
        ElseIf cboComPort.Text = "COM24" Then
            lstrComPort = "COM24"
            stalblActivePort.Text = "COM 24"
            grpEnable.Enabled = True
        Else
            ' An unsupported name leaves lstrComPort, the status label and grpEnable as they were.
            MessageBox.Show("Only COM 1 though COM 24 is supported by this program!", _
                "Supported ports error...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        'Retain COM port setting in program
        If lstrComPort = "" Then
            'Do nothing as no port number is assigned to lstrComPort!
        ElseIf lstrComPort <> "" Then
            ' A String field starts as Nothing, which VB's = treats as equal to "", so nothing is
            ' saved until a supported port has been picked once. After an unsupported name,
            ' lstrComPort still holds the previous port, e.g. COM3 then COM30 shows the message
            ' and saves COM3 again.
            My.Settings.MyComPort = lstrComPort
            sPort.PortName = lstrComPort
            ' Saved immediately, so the choice is kept even if the program ends without reaching
            ' FormClosing.
            My.Settings.Save()
        End If

    End Sub
    Private Sub rdoOpenPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoOpenPort.Click

        If sPort.IsOpen = False Then
            ' The styling and the locked combo box below follow only after Open returns. While the
            ' port is open the combo box stays disabled, so PortName can't change under it.
            ' A port in use or removed is reported and Switch OFF stays selected.
            Try
                sPort.Open()
            Catch ex As Exception When TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is System.IO.IOException
                MessageBox.Show("Unable to open " & sPort.PortName & "!" & vbNewLine & ex.Message, _
                    "Port open error...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                rdoClosePort.Checked = True
                Exit Sub
            End Try

            'Style the label for open port
            stalblActivePort.Font = New Font(stalblActivePort.Font, FontStyle.Bold) 'set bold font
            stalblActivePort.BackColor = Color.LightGreen                           'set backcolor to color

            'Style for open port - make font bold
            stalblPortStatus.Text = "Enabled"
            stalblPortStatus.Font = New Font(stalblPortStatus.Font, FontStyle.Bold)     'set bold font
            stalblPortStatus.BackColor = Color.LightGreen                               'set backcolor to color

            'Disable COM port selection
            cboComPort.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' The combo box is unlocked only once the port is closed, keeping PortName changes off an open
    ''' port.
    ''' </summary>
    Private Sub rdoClosePort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoClosePort.Click

        If sPort.IsOpen = True Then
            sPort.Close()

            'Style the label to show that the port is closed
            stalblActivePort.Font = New Font(stalblActivePort.Font, FontStyle.Regular)  'set regular font
            stalblActivePort.BackColor = SystemColors.Control                           'set backcolor to reset

            'Style for closed port - make font regular
            stalblPortStatus.Text = "Disabled"
            stalblPortStatus.Font = New Font(stalblPortStatus.Font, FontStyle.Regular)  'set regular font
            stalblPortStatus.BackColor = SystemColors.Control                           'set backcolor to reset

            'Enable COM port selection
            cboComPort.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Runs on user clicks and from frmMain_Load. Checked means DTR high, shown bold red with the
    ''' custom high label; each change is saved at once.
    ''' </summary>
    Private Sub chkDtr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDtr.Click

        If chkDtr.Checked = True Then
            sPort.DtrEnable = True
            lblnDtrState = True 'Set member variable lblnDtrState = True for DTR high
            lblDtrStatus.Text = gstrUserDtrHigh
            lblDtrStatus.Font = New Font(lblDtrStatus.Font, FontStyle.Bold)         'set bold font
            lblDtrStatus.ForeColor = Color.Red
        ElseIf chkDtr.Checked = False Then
            sPort.DtrEnable = False
            lblnDtrState = False 'Set member variable lblnDtrState = False for DTR low
            lblDtrStatus.Text = gstrUserDtrLow
            lblDtrStatus.Font = New Font(lblDtrStatus.Font, FontStyle.Regular)
            lblDtrStatus.ForeColor = Color.Black
        End If

        'Retain last DTR setting
        My.Settings.MyDtrState = lblnDtrState
        My.Settings.Save()

    End Sub
    ''' <summary>
    ''' Same pattern as chkDtr_Click, for the RTS line.
    ''' </summary>
    Private Sub chkRts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRts.Click

        If chkRts.Checked = True Then
            sPort.RtsEnable = True
            lblnRtsState = True 'Set member variable lblnRtsState = True for RTS high
            lblRtsStatus.Text = gstrUserRtsHigh
            lblRtsStatus.Font = New Font(lblDtrStatus.Font, FontStyle.Bold)
            lblRtsStatus.ForeColor = Color.Red
        ElseIf chkRts.Checked = False Then
            sPort.RtsEnable = False
            lblnRtsState = False 'Set member variable lblnRtsState = False for RTS low
            lblRtsStatus.Text = gstrUserRtsLow
            lblRtsStatus.Font = New Font(lblDtrStatus.Font, FontStyle.Regular)
            lblRtsStatus.ForeColor = Color.Black
        End If

        'Retain user set last RTS setting
        My.Settings.MyRtsState = lblnRtsState
        My.Settings.Save()

    End Sub

    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        'Show frmAbout
        frmAbout.Show()

    End Sub

    Private Sub tsbtnSetupCustomizeLabels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnSetupCustomizeLabels.Click
        'Show frmSetup
        frmSetup.Show()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        'Call up the help file for this exe
        Help.ShowHelp(Me, hlpHelp.HelpNamespace)

    End Sub
End Class
