''' <summary>
''' Edits the four DTR/RTS status labels. On load it shows the global label strings already in use.
''' Save writes the raw box texts to My.Settings, fills the globals from those texts with default
''' wording where a box is blank, relabels frmMain for its current check box states and closes.
''' Cancel closes without writing settings or globals.
''' </summary>
Public Class frmSetup

    Private Sub frmSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Show the labels in use
        txtDtrHigh.Text = gstrUserDtrHigh
        txtDtrLow.Text = gstrUserDtrLow
        txtRtsHigh.Text = gstrUserRtsHigh
        txtRtsLow.Text = gstrUserRtsLow
    End Sub

    ''' <summary>
    ''' Saves the four labels; an empty box means frmMain's own text, as at startup.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Settings keep the raw text, empty included. Only the globals below get the default
        ' wording.
        My.Settings.MyDtrHigh = txtDtrHigh.Text
        My.Settings.MyDtrLow = txtDtrLow.Text
        My.Settings.MyRtsHigh = txtRtsHigh.Text
        My.Settings.MyRtsLow = txtRtsLow.Text
        My.Settings.Save()

        ' IIf returns Object, converted to String on assignment. For example, an empty DTR high
        ' box gives DTR Set Active High.
        gstrUserDtrHigh = IIf(txtDtrHigh.Text = "", "DTR Set Active High", txtDtrHigh.Text)
        gstrUserDtrLow = IIf(txtDtrLow.Text = "", "DTR Set Active Low", txtDtrLow.Text)
        gstrUserRtsHigh = IIf(txtRtsHigh.Text = "", "RTS Set Active High", txtRtsHigh.Text)
        gstrUserRtsLow = IIf(txtRtsLow.Text = "", "RTS Set Active Low", txtRtsLow.Text)

        'Show the new labels at once for the current line states
        If frmMain.chkDtr.Checked = True Then
            frmMain.lblDtrStatus.Text = gstrUserDtrHigh
        Else
            frmMain.lblDtrStatus.Text = gstrUserDtrLow
        End If

        If frmMain.chkRts.Checked = True Then
            frmMain.lblRtsStatus.Text = gstrUserRtsHigh
        Else
            frmMain.lblRtsStatus.Text = gstrUserRtsLow
        End If

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
