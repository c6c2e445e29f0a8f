<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.rtbRedirectConsole = New System.Windows.Forms.RichTextBox()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtHost = New System.Windows.Forms.TextBox()
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.btnVersion = New System.Windows.Forms.Button()
        Me.txtEnablePW = New System.Windows.Forms.TextBox()
        Me.lblUsername = New System.Windows.Forms.Label()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.lblEnablePW = New System.Windows.Forms.Label()
        Me.lblHost = New System.Windows.Forms.Label()
        Me.btnShowInt = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnShowMAC = New System.Windows.Forms.Button()
        Me.btnShowRunning = New System.Windows.Forms.Button()
        Me.btnVlan = New System.Windows.Forms.Button()
        Me.btnIntConfig = New System.Windows.Forms.Button()
        Me.btnShowIntDesc = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lstHosts = New System.Windows.Forms.ListBox()
        Me.btnAbout = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(12, 0)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(77, 23)
        Me.btnConnect.TabIndex = 1
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'rtbRedirectConsole
        '
        Me.rtbRedirectConsole.AcceptsTab = True
        Me.rtbRedirectConsole.BackColor = System.Drawing.SystemColors.Window
        Me.rtbRedirectConsole.Location = New System.Drawing.Point(167, 62)
        Me.rtbRedirectConsole.MaxLength = 0
        Me.rtbRedirectConsole.Name = "rtbRedirectConsole"
        Me.rtbRedirectConsole.ReadOnly = True
        Me.rtbRedirectConsole.Size = New System.Drawing.Size(431, 355)
        Me.rtbRedirectConsole.TabIndex = 4
        Me.rtbRedirectConsole.Text = ""
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(152, 0)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(100, 20)
        Me.txtUsername.TabIndex = 5
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(152, 26)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(100, 20)
        Me.txtPassword.TabIndex = 6
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(612, 0)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'txtHost
        '
        Me.txtHost.Location = New System.Drawing.Point(334, 0)
        Me.txtHost.Name = "txtHost"
        Me.txtHost.Size = New System.Drawing.Size(100, 20)
        Me.txtHost.TabIndex = 8
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(440, 0)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(35, 20)
        Me.txtPort.TabIndex = 9
        '
        'btnVersion
        '
        Me.btnVersion.Location = New System.Drawing.Point(612, 62)
        Me.btnVersion.Name = "btnVersion"
        Me.btnVersion.Size = New System.Drawing.Size(75, 23)
        Me.btnVersion.TabIndex = 10
        Me.btnVersion.Text = "Version"
        Me.btnVersion.UseVisualStyleBackColor = True
        '
        'txtEnablePW
        '
        Me.txtEnablePW.Location = New System.Drawing.Point(334, 26)
        Me.txtEnablePW.Name = "txtEnablePW"
        Me.txtEnablePW.Size = New System.Drawing.Size(100, 20)
        Me.txtEnablePW.TabIndex = 11
        '
        'lblUsername
        '
        Me.lblUsername.AutoSize = True
        Me.lblUsername.Location = New System.Drawing.Point(95, 5)
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.Size = New System.Drawing.Size(55, 13)
        Me.lblUsername.TabIndex = 12
        Me.lblUsername.Text = "Username"
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(95, 29)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(53, 13)
        Me.lblPassword.TabIndex = 13
        Me.lblPassword.Text = "Password"
        '
        'lblEnablePW
        '
        Me.lblEnablePW.AutoSize = True
        Me.lblEnablePW.Location = New System.Drawing.Point(258, 29)
        Me.lblEnablePW.Name = "lblEnablePW"
        Me.lblEnablePW.Size = New System.Drawing.Size(61, 13)
        Me.lblEnablePW.TabIndex = 14
        Me.lblEnablePW.Text = "Enable PW"
        '
        'lblHost
        '
        Me.lblHost.AutoSize = True
        Me.lblHost.Location = New System.Drawing.Point(258, 5)
        Me.lblHost.Name = "lblHost"
        Me.lblHost.Size = New System.Drawing.Size(72, 13)
        Me.lblHost.TabIndex = 15
        Me.lblHost.Text = "Host and Port"
        '
        'btnShowInt
        '
        Me.btnShowInt.Location = New System.Drawing.Point(612, 91)
        Me.btnShowInt.Name = "btnShowInt"
        Me.btnShowInt.Size = New System.Drawing.Size(75, 53)
        Me.btnShowInt.TabIndex = 16
        Me.btnShowInt.Text = "Show Interfaces Status"
        Me.btnShowInt.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(612, 398)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 17
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnShowMAC
        '
        Me.btnShowMAC.Location = New System.Drawing.Point(612, 263)
        Me.btnShowMAC.Name = "btnShowMAC"
        Me.btnShowMAC.Size = New System.Drawing.Size(75, 36)
        Me.btnShowMAC.TabIndex = 18
        Me.btnShowMAC.Text = "Show MAC Address"
        Me.btnShowMAC.UseVisualStyleBackColor = True
        '
        'btnShowRunning
        '
        Me.btnShowRunning.Location = New System.Drawing.Point(612, 305)
        Me.btnShowRunning.Name = "btnShowRunning"
        Me.btnShowRunning.Size = New System.Drawing.Size(75, 51)
        Me.btnShowRunning.TabIndex = 19
        Me.btnShowRunning.Text = "Show Running Config"
        Me.btnShowRunning.UseVisualStyleBackColor = True
        '
        'btnVlan
        '
        Me.btnVlan.Location = New System.Drawing.Point(612, 362)
        Me.btnVlan.Name = "btnVlan"
        Me.btnVlan.Size = New System.Drawing.Size(75, 23)
        Me.btnVlan.TabIndex = 20
        Me.btnVlan.Text = "Show VLAN"
        Me.btnVlan.UseVisualStyleBackColor = True
        '
        'btnIntConfig
        '
        Me.btnIntConfig.Location = New System.Drawing.Point(612, 206)
        Me.btnIntConfig.Name = "btnIntConfig"
        Me.btnIntConfig.Size = New System.Drawing.Size(75, 36)
        Me.btnIntConfig.TabIndex = 21
        Me.btnIntConfig.Text = "Interface Config"
        Me.btnIntConfig.UseVisualStyleBackColor = True
        '
        'btnShowIntDesc
        '
        Me.btnShowIntDesc.Location = New System.Drawing.Point(612, 150)
        Me.btnShowIntDesc.Name = "btnShowIntDesc"
        Me.btnShowIntDesc.Size = New System.Drawing.Size(75, 50)
        Me.btnShowIntDesc.TabIndex = 22
        Me.btnShowIntDesc.Text = "Show Interfaces Description"
        Me.btnShowIntDesc.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Green
        Me.lblStatus.Location = New System.Drawing.Point(12, 429)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(138, 25)
        Me.lblStatus.TabIndex = 23
        Me.lblStatus.Text = "Status: Idle "
        '
        'lstHosts
        '
        Me.lstHosts.FormattingEnabled = True
        Me.lstHosts.Location = New System.Drawing.Point(12, 62)
        Me.lstHosts.Name = "lstHosts"
        Me.lstHosts.Size = New System.Drawing.Size(149, 355)
        Me.lstHosts.TabIndex = 25
        '
        'btnAbout
        '
        Me.btnAbout.Location = New System.Drawing.Point(612, 24)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(75, 23)
        Me.btnAbout.TabIndex = 27
        Me.btnAbout.Text = "About"
        Me.btnAbout.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(699, 463)
        Me.Controls.Add(Me.btnAbout)
        Me.Controls.Add(Me.lstHosts)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.btnShowIntDesc)
        Me.Controls.Add(Me.btnIntConfig)
        Me.Controls.Add(Me.btnVlan)
        Me.Controls.Add(Me.btnShowRunning)
        Me.Controls.Add(Me.btnShowMAC)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnShowInt)
        Me.Controls.Add(Me.lblHost)
        Me.Controls.Add(Me.lblEnablePW)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.lblUsername)
        Me.Controls.Add(Me.txtEnablePW)
        Me.Controls.Add(Me.btnVersion)
        Me.Controls.Add(Me.txtPort)
        Me.Controls.Add(Me.txtHost)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtUsername)
        Me.Controls.Add(Me.rtbRedirectConsole)
        Me.Controls.Add(Me.btnConnect)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "CiscoGUI"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents rtbRedirectConsole As System.Windows.Forms.RichTextBox
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents txtHost As System.Windows.Forms.TextBox
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents btnVersion As System.Windows.Forms.Button
    Friend WithEvents txtEnablePW As System.Windows.Forms.TextBox
    Friend WithEvents lblUsername As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents lblEnablePW As System.Windows.Forms.Label
    Friend WithEvents lblHost As System.Windows.Forms.Label
    Friend WithEvents btnShowInt As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnShowMAC As System.Windows.Forms.Button
    Friend WithEvents btnShowRunning As System.Windows.Forms.Button
    Friend WithEvents btnVlan As System.Windows.Forms.Button
    Friend WithEvents btnIntConfig As System.Windows.Forms.Button
    Friend WithEvents btnShowIntDesc As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lstHosts As System.Windows.Forms.ListBox
    Friend WithEvents btnAbout As System.Windows.Forms.Button

End Class
