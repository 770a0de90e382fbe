''' <summary>
''' Fills the About box from the assembly's product name, version and description when it loads. Its
''' only action is OK, which closes the box.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Name, version and description come from the assembly
        Me.Text = "About " & My.Application.Info.ProductName
        lblProductName.Text = My.Application.Info.ProductName
        lblVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        lblDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
