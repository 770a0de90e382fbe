''' <summary>
''' Tests the Customize Labels dialog and the About box through the program's default form
''' instances. ProgramTest resets settings and closes forms around each test. Settings are saved
''' before frmMain is shown so its load picks them up, and Reload reads back what was persisted.
''' </summary>
Public Class FormsTests
    Inherits ProgramTest

    ' Opens Setup > Customize Labels over a main window whose DTR high label is custom and RTS is high
    Private Function OpenSetup(ByRef frm As frmMain) As frmSetup
        ' Saved before ShowMain, because the main window reads these settings when it loads.
        With ComSwitcher64.My.MySettings.Default
            .MyDtrHigh = "Relay on"
            .MyRtsState = True
            .Save()
        End With
        frm = ShowMain()
        frm.tsbtnSetupCustomizeLabels.PerformClick()
        Return ComSwitcher64.My.MyProject.Forms.frmSetup
    End Function

    <Fact>
    Public Sub CustomizeLabelsSaveShowsAndKeepsThem()
        Dim frm As frmMain = Nothing
        Dim frmLabels As frmSetup = OpenSetup(frm)
        Assert.Equal("Relay on", frmLabels.txtDtrHigh.Text)
        Assert.Equal("RTS Set Active High", frmLabels.txtRtsHigh.Text)

        ' The blank DTR high box should fall back to the default wording, which the final DTR
        ' click checks.
        frmLabels.txtDtrHigh.Text = ""
        frmLabels.txtDtrLow.Text = "Relay off"
        frmLabels.txtRtsHigh.Text = "Lamp on"
        frmLabels.btnSave.PerformClick()

        Assert.True(frmLabels.IsDisposed)
        ' DTR is low and RTS high here, so the status labels show the DTR low and RTS high texts
        ' just entered.
        Assert.Equal("Relay off", frm.lblDtrStatus.Text)
        Assert.Equal("Lamp on", frm.lblRtsStatus.Text)
        ComSwitcher64.My.MySettings.Default.Reload()
        Assert.Equal("Relay off", ComSwitcher64.My.MySettings.Default.MyDtrLow)
        Assert.Equal("Lamp on", ComSwitcher64.My.MySettings.Default.MyRtsHigh)
        ' Checking DTR shows the high label, proving the blank box left that global at its default
        ' wording.
        ClickOn(frm.chkDtr)
        Assert.Equal("DTR Set Active High", frm.lblDtrStatus.Text)
    End Sub

    <Fact>
    Public Sub CustomizeLabelsCancelChangesNothing()
        Dim frm As frmMain = Nothing
        Dim frmLabels As frmSetup = OpenSetup(frm)

        frmLabels.txtDtrLow.Text = "Relay off"
        frmLabels.btnCancel.PerformClick()

        Assert.True(frmLabels.IsDisposed)
        Assert.Equal("DTR Set Active Low", frm.lblDtrStatus.Text)
        ComSwitcher64.My.MySettings.Default.Reload()
        ' Reset leaves the saved label empty, so an empty value means Cancel wrote nothing.
        Assert.Equal("", ComSwitcher64.My.MySettings.Default.MyDtrLow)
    End Sub

    <Fact>
    Public Sub AboutShowsVersion()
        Dim frm As frmMain = ShowMain()

        frm.btnAbout.PerformClick()

        Dim frmBox As frmAbout = ComSwitcher64.My.MyProject.Forms.frmAbout
        Assert.True(frmBox.Visible)
        ' frmAbout reads My.Application.Info.Version, which is this assembly version.
        Assert.Equal("Version " & GetType(frmMain).Assembly.GetName().Version.ToString, frmBox.lblVersion.Text)
        frmBox.btnOK.PerformClick()
        Assert.True(frmBox.IsDisposed)
    End Sub

    <Fact>
    Public Sub HelpFileLiesBesideProgram()
        Dim strFolder As String = Path.GetDirectoryName(GetType(frmMain).Assembly.Location)

        Dim frm As frmMain = ShowMain()

        Assert.True(File.Exists(Path.Combine(strFolder, "ComSwitcher.chm")))
        Assert.Equal(strFolder & "\ComSwitcher.chm", frm.hlpHelp.HelpNamespace)
    End Sub
End Class
