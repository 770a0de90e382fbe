<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDtrHigh = New System.Windows.Forms.Label()
        Me.txtDtrHigh = New System.Windows.Forms.TextBox()
        Me.lblDtrLow = New System.Windows.Forms.Label()
        Me.txtDtrLow = New System.Windows.Forms.TextBox()
        Me.lblRtsHigh = New System.Windows.Forms.Label()
        Me.txtRtsHigh = New System.Windows.Forms.TextBox()
        Me.lblRtsLow = New System.Windows.Forms.Label()
        Me.txtRtsLow = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblDtrHigh
        '
        Me.lblDtrHigh.AutoSize = True
        Me.lblDtrHigh.Location = New System.Drawing.Point(12, 15)
        Me.lblDtrHigh.Name = "lblDtrHigh"
        Me.lblDtrHigh.TabIndex = 0
        Me.lblDtrHigh.Text = "DTR high label:"
        '
        'txtDtrHigh
        '
        Me.txtDtrHigh.Location = New System.Drawing.Point(110, 12)
        Me.txtDtrHigh.Name = "txtDtrHigh"
        Me.txtDtrHigh.Size = New System.Drawing.Size(170, 20)
        Me.txtDtrHigh.TabIndex = 1
        '
        'lblDtrLow
        '
        Me.lblDtrLow.AutoSize = True
        Me.lblDtrLow.Location = New System.Drawing.Point(12, 41)
        Me.lblDtrLow.Name = "lblDtrLow"
        Me.lblDtrLow.TabIndex = 2
        Me.lblDtrLow.Text = "DTR low label:"
        '
        'txtDtrLow
        '
        Me.txtDtrLow.Location = New System.Drawing.Point(110, 38)
        Me.txtDtrLow.Name = "txtDtrLow"
        Me.txtDtrLow.Size = New System.Drawing.Size(170, 20)
        Me.txtDtrLow.TabIndex = 3
        '
        'lblRtsHigh
        '
        Me.lblRtsHigh.AutoSize = True
        Me.lblRtsHigh.Location = New System.Drawing.Point(12, 67)
        Me.lblRtsHigh.Name = "lblRtsHigh"
        Me.lblRtsHigh.TabIndex = 4
        Me.lblRtsHigh.Text = "RTS high label:"
        '
        'txtRtsHigh
        '
        Me.txtRtsHigh.Location = New System.Drawing.Point(110, 64)
        Me.txtRtsHigh.Name = "txtRtsHigh"
        Me.txtRtsHigh.Size = New System.Drawing.Size(170, 20)
        Me.txtRtsHigh.TabIndex = 5
        '
        'lblRtsLow
        '
        Me.lblRtsLow.AutoSize = True
        Me.lblRtsLow.Location = New System.Drawing.Point(12, 93)
        Me.lblRtsLow.Name = "lblRtsLow"
        Me.lblRtsLow.TabIndex = 6
        Me.lblRtsLow.Text = "RTS low label:"
        '
        'txtRtsLow
        '
        Me.txtRtsLow.Location = New System.Drawing.Point(110, 90)
        Me.txtRtsLow.Name = "txtRtsLow"
        Me.txtRtsLow.Size = New System.Drawing.Size(170, 20)
        Me.txtRtsLow.TabIndex = 7
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(124, 118)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(205, 118)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmSetup
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(292, 153)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtDtrHigh)
        Me.Controls.Add(Me.lblDtrHigh)
        Me.Controls.Add(Me.txtDtrLow)
        Me.Controls.Add(Me.lblDtrLow)
        Me.Controls.Add(Me.txtRtsHigh)
        Me.Controls.Add(Me.lblRtsHigh)
        Me.Controls.Add(Me.txtRtsLow)
        Me.Controls.Add(Me.lblRtsLow)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customize Labels"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDtrHigh As System.Windows.Forms.Label
    Friend WithEvents txtDtrHigh As System.Windows.Forms.TextBox
    Friend WithEvents lblDtrLow As System.Windows.Forms.Label
    Friend WithEvents txtDtrLow As System.Windows.Forms.TextBox
    Friend WithEvents lblRtsHigh As System.Windows.Forms.Label
    Friend WithEvents txtRtsHigh As System.Windows.Forms.TextBox
    Friend WithEvents lblRtsLow As System.Windows.Forms.Label
    Friend WithEvents txtRtsLow As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

End Class
