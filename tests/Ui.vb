''' <summary>
''' Drives the program's forms as a user would, through My.Forms' default instances, as the program
''' creates them.
''' </summary>
Public Module Ui

    ' Shows frmMain, which loads the saved settings, as My.Application does at start
    Public Function ShowMain() As frmMain
        Dim frm As frmMain = ComSwitcher64.My.MyProject.Forms.frmMain
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ' Adds a port name to the list, as Windows would list it, and picks it
    Public Sub PickPort(ByVal frm As frmMain, ByVal strPort As String)
        frm.cboComPort.Items.Add(strPort)
        frm.cboComPort.SelectedItem = strPort
    End Sub

    ' A mouse click: OnClick toggles check boxes and radio buttons and raises Click
    Public Sub ClickOn(ByVal ctl As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl, New Object() {EventArgs.Empty})
    End Sub

    ' Runs an action that shows a MessageBox, closes the box and returns its caption
    Public Function CloseMessageBox(ByVal act As Action) As String
        Dim strCaption As String = Nothing
        Dim tmr As New Timer() With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 For Each frmOpen As Form In Application.OpenForms
                                     If frmOpen.GetType().Name = "MessageBoxForm" Then
                                         strCaption = frmOpen.Text
                                         frmOpen.Close()
                                         Exit For
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        act()
        tmr.Dispose()
        Return strCaption
    End Function
End Module

''' <summary>
''' Each test starts from the default settings and leaves no form open.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected Sub New()
        Dispose()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form).ToArray()
            frmOpen.Close()
        Next
        ComSwitcher64.My.MySettings.Default.Reset()
    End Sub
End Class
