<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.cboComPort = New System.Windows.Forms.ComboBox()
        Me.lblComPortSelect = New System.Windows.Forms.Label()
        Me.grpEnable = New System.Windows.Forms.GroupBox()
        Me.rdoClosePort = New System.Windows.Forms.RadioButton()
        Me.rdoOpenPort = New System.Windows.Forms.RadioButton()
        Me.sPort = New System.IO.Ports.SerialPort(Me.components)
        Me.stalblPortSwitching = New System.Windows.Forms.ToolStripStatusLabel()
        Me.staStripStatus = New System.Windows.Forms.StatusStrip()
        Me.stalblActivePort = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stalblPortStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsbtnSetup = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbtnSetupCustomizeLabels = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblDtrStatus = New System.Windows.Forms.Label()
        Me.lblRtsStatus = New System.Windows.Forms.Label()
        Me.grpSwitching = New System.Windows.Forms.GroupBox()
        Me.chkRts = New System.Windows.Forms.CheckBox()
        Me.chkDtr = New System.Windows.Forms.CheckBox()
        Me.btnAbout = New System.Windows.Forms.Button()
        Me.ttComSwitcher = New System.Windows.Forms.ToolTip(Me.components)
        Me.hlpHelp = New System.Windows.Forms.HelpProvider()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.grpEnable.SuspendLayout()
        Me.staStripStatus.SuspendLayout()
        Me.grpSwitching.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboComPort
        '
        Me.cboComPort.FormattingEnabled = True
        Me.cboComPort.Location = New System.Drawing.Point(10, 19)
        Me.cboComPort.Name = "cboComPort"
        Me.cboComPort.Size = New System.Drawing.Size(118, 21)
        Me.cboComPort.TabIndex = 0
        '
        'lblComPortSelect
        '
        Me.lblComPortSelect.AutoSize = True
        Me.lblComPortSelect.Location = New System.Drawing.Point(2, 3)
        Me.lblComPortSelect.Name = "lblComPortSelect"
        Me.lblComPortSelect.Size = New System.Drawing.Size(174, 13)
        Me.lblComPortSelect.TabIndex = 1
        Me.lblComPortSelect.Text = "Select the Port to Control Switching"
        '
        'grpEnable
        '
        Me.grpEnable.Controls.Add(Me.rdoClosePort)
        Me.grpEnable.Controls.Add(Me.rdoOpenPort)
        Me.grpEnable.Enabled = False
        Me.grpEnable.Location = New System.Drawing.Point(10, 42)
        Me.grpEnable.Name = "grpEnable"
        Me.grpEnable.Size = New System.Drawing.Size(118, 63)
        Me.grpEnable.TabIndex = 6
        Me.grpEnable.TabStop = False
        Me.grpEnable.Text = "Port Enable"
        '
        'rdoClosePort
        '
        Me.rdoClosePort.AutoSize = True
        Me.rdoClosePort.Location = New System.Drawing.Point(13, 44)
        Me.rdoClosePort.Name = "rdoClosePort"
        Me.rdoClosePort.Size = New System.Drawing.Size(80, 17)
        Me.rdoClosePort.TabIndex = 1
        Me.rdoClosePort.TabStop = True
        Me.rdoClosePort.Text = "Switch OFF"
        Me.rdoClosePort.UseVisualStyleBackColor = True
        '
        'rdoOpenPort
        '
        Me.rdoOpenPort.AutoSize = True
        Me.rdoOpenPort.Location = New System.Drawing.Point(13, 19)
        Me.rdoOpenPort.Name = "rdoOpenPort"
        Me.rdoOpenPort.Size = New System.Drawing.Size(76, 17)
        Me.rdoOpenPort.TabIndex = 0
        Me.rdoOpenPort.TabStop = True
        Me.rdoOpenPort.Text = "Switch ON"
        Me.rdoOpenPort.UseVisualStyleBackColor = True
        '
        'stalblPortSwitching
        '
        Me.stalblPortSwitching.Name = "stalblPortSwitching"
        Me.stalblPortSwitching.Size = New System.Drawing.Size(87, 17)
        Me.stalblPortSwitching.Text = "Port Switching:"
        '
        'staStripStatus
        '
        Me.staStripStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stalblPortSwitching, Me.stalblActivePort, Me.stalblPortStatus, Me.tsbtnSetup})
        Me.staStripStatus.Location = New System.Drawing.Point(0, 111)
        Me.staStripStatus.Name = "staStripStatus"
        Me.staStripStatus.Size = New System.Drawing.Size(317, 22)
        Me.staStripStatus.TabIndex = 7
        Me.staStripStatus.Text = "StatusStrip1"
        '
        'stalblActivePort
        '
        Me.stalblActivePort.Name = "stalblActivePort"
        Me.stalblActivePort.Size = New System.Drawing.Size(83, 17)
        Me.stalblActivePort.Text = "None Selected"
        '
        'stalblPortStatus
        '
        Me.stalblPortStatus.Name = "stalblPortStatus"
        Me.stalblPortStatus.Size = New System.Drawing.Size(61, 17)
        Me.stalblPortStatus.Text = "Active       "
        '
        'tsbtnSetup
        '
        Me.tsbtnSetup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnSetup.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnSetupCustomizeLabels})
        Me.tsbtnSetup.Image = CType(resources.GetObject("tsbtnSetup.Image"), System.Drawing.Image)
        Me.tsbtnSetup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnSetup.Name = "tsbtnSetup"
        Me.tsbtnSetup.Size = New System.Drawing.Size(50, 20)
        Me.tsbtnSetup.Text = "Setup"
        Me.tsbtnSetup.ToolTipText = "Setup your own custom status labels."
        '
        'tsbtnSetupCustomizeLabels
        '
        Me.tsbtnSetupCustomizeLabels.Name = "tsbtnSetupCustomizeLabels"
        Me.tsbtnSetupCustomizeLabels.Size = New System.Drawing.Size(166, 22)
        Me.tsbtnSetupCustomizeLabels.Text = "Customize Labels"
        '
        'lblDtrStatus
        '
        Me.lblDtrStatus.AutoSize = True
        Me.lblDtrStatus.Location = New System.Drawing.Point(135, 70)
        Me.lblDtrStatus.Name = "lblDtrStatus"
        Me.lblDtrStatus.Size = New System.Drawing.Size(63, 13)
        Me.lblDtrStatus.TabIndex = 8
        Me.lblDtrStatus.Text = "DTR Status"
        '
        'lblRtsStatus
        '
        Me.lblRtsStatus.AutoSize = True
        Me.lblRtsStatus.Location = New System.Drawing.Point(135, 92)
        Me.lblRtsStatus.Name = "lblRtsStatus"
        Me.lblRtsStatus.Size = New System.Drawing.Size(62, 13)
        Me.lblRtsStatus.TabIndex = 9
        Me.lblRtsStatus.Text = "RTS Status"
        '
        'grpSwitching
        '
        Me.grpSwitching.Controls.Add(Me.chkRts)
        Me.grpSwitching.Controls.Add(Me.chkDtr)
        Me.grpSwitching.Location = New System.Drawing.Point(218, 2)
        Me.grpSwitching.Name = "grpSwitching"
        Me.grpSwitching.Size = New System.Drawing.Size(89, 64)
        Me.grpSwitching.TabIndex = 10
        Me.grpSwitching.TabStop = False
        Me.grpSwitching.Text = "Switch States"
        '
        'chkRts
        '
        Me.chkRts.AutoSize = True
        Me.chkRts.Location = New System.Drawing.Point(23, 42)
        Me.chkRts.Name = "chkRts"
        Me.chkRts.Size = New System.Drawing.Size(48, 17)
        Me.chkRts.TabIndex = 1
        Me.chkRts.Text = "RTS"
        Me.chkRts.UseVisualStyleBackColor = True
        '
        'chkDtr
        '
        Me.chkDtr.AutoSize = True
        Me.chkDtr.Location = New System.Drawing.Point(23, 19)
        Me.chkDtr.Name = "chkDtr"
        Me.chkDtr.Size = New System.Drawing.Size(49, 17)
        Me.chkDtr.TabIndex = 0
        Me.chkDtr.Text = "DTR"
        Me.chkDtr.UseVisualStyleBackColor = True
        '
        'btnAbout
        '
        Me.btnAbout.Image = My.Resources.Resources.connect2
        Me.btnAbout.Location = New System.Drawing.Point(182, 3)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(25, 23)
        Me.btnAbout.TabIndex = 11
        Me.ttComSwitcher.SetToolTip(Me.btnAbout, "About ComSwitcher")
        Me.btnAbout.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(151, 32)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(46, 25)
        Me.btnHelp.TabIndex = 12
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(317, 133)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnAbout)
        Me.Controls.Add(Me.grpSwitching)
        Me.Controls.Add(Me.lblRtsStatus)
        Me.Controls.Add(Me.lblDtrStatus)
        Me.Controls.Add(Me.staStripStatus)
        Me.Controls.Add(Me.grpEnable)
        Me.Controls.Add(Me.lblComPortSelect)
        Me.Controls.Add(Me.cboComPort)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "COM Switcher"
        Me.grpEnable.ResumeLayout(False)
        Me.grpEnable.PerformLayout()
        Me.staStripStatus.ResumeLayout(False)
        Me.staStripStatus.PerformLayout()
        Me.grpSwitching.ResumeLayout(False)
        Me.grpSwitching.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboComPort As System.Windows.Forms.ComboBox
    Friend WithEvents lblComPortSelect As System.Windows.Forms.Label
    Friend WithEvents grpEnable As System.Windows.Forms.GroupBox
    Friend WithEvents rdoClosePort As System.Windows.Forms.RadioButton
    Friend WithEvents rdoOpenPort As System.Windows.Forms.RadioButton
    Friend WithEvents sPort As System.IO.Ports.SerialPort
    Friend WithEvents stalblPortSwitching As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents staStripStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents stalblActivePort As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblDtrStatus As System.Windows.Forms.Label
    Friend WithEvents lblRtsStatus As System.Windows.Forms.Label
    Friend WithEvents grpSwitching As System.Windows.Forms.GroupBox
    Friend WithEvents chkRts As System.Windows.Forms.CheckBox
    Friend WithEvents chkDtr As System.Windows.Forms.CheckBox
    Friend WithEvents btnAbout As System.Windows.Forms.Button
    Friend WithEvents ttComSwitcher As ToolTip
    Friend WithEvents stalblPortStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsbtnSetup As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsbtnSetupCustomizeLabels As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents hlpHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents btnHelp As System.Windows.Forms.Button

End Class
