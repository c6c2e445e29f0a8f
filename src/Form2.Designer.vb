<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblInterface = New System.Windows.Forms.Label()
        Me.txtInterface = New System.Windows.Forms.TextBox()
        Me.lblConfig = New System.Windows.Forms.Label()
        Me.txtConfig = New System.Windows.Forms.TextBox()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.rtbOutput = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'lblInterface
        '
        Me.lblInterface.AutoSize = True
        Me.lblInterface.Location = New System.Drawing.Point(12, 15)
        Me.lblInterface.Name = "lblInterface"
        Me.lblInterface.Text = "Interface"
        '
        'txtInterface
        '
        Me.txtInterface.Location = New System.Drawing.Point(100, 12)
        Me.txtInterface.Name = "txtInterface"
        Me.txtInterface.Size = New System.Drawing.Size(200, 20)
        Me.txtInterface.TabIndex = 0
        '
        'lblConfig
        '
        Me.lblConfig.AutoSize = True
        Me.lblConfig.Location = New System.Drawing.Point(12, 41)
        Me.lblConfig.Name = "lblConfig"
        Me.lblConfig.Text = "Configuration"
        '
        'txtConfig
        '
        Me.txtConfig.Location = New System.Drawing.Point(100, 38)
        Me.txtConfig.Multiline = True
        Me.txtConfig.Name = "txtConfig"
        Me.txtConfig.Size = New System.Drawing.Size(200, 100)
        Me.txtConfig.TabIndex = 1
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(306, 12)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 2
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'rtbOutput
        '
        Me.rtbOutput.Location = New System.Drawing.Point(12, 144)
        Me.rtbOutput.Name = "rtbOutput"
        Me.rtbOutput.ReadOnly = True
        Me.rtbOutput.Size = New System.Drawing.Size(369, 200)
        Me.rtbOutput.TabIndex = 3
        Me.rtbOutput.Text = ""
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(393, 356)
        Me.Controls.Add(Me.rtbOutput)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.txtConfig)
        Me.Controls.Add(Me.lblConfig)
        Me.Controls.Add(Me.txtInterface)
        Me.Controls.Add(Me.lblInterface)
        Me.Name = "Form2"
        Me.Text = "Interface Config"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblInterface As System.Windows.Forms.Label
    Friend WithEvents txtInterface As System.Windows.Forms.TextBox
    Friend WithEvents lblConfig As System.Windows.Forms.Label
    Friend WithEvents txtConfig As System.Windows.Forms.TextBox
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents rtbOutput As System.Windows.Forms.RichTextBox

End Class
