<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MetersToAdd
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
        Me.btnClose = New System.Windows.Forms.Button()
        Me.ListOfMeters = New System.Windows.Forms.ListBox()
        Me.rdVoltage = New System.Windows.Forms.RadioButton()
        Me.rdCurrent = New System.Windows.Forms.RadioButton()
        Me.rdMisc = New System.Windows.Forms.RadioButton()
        Me.rdPowerEnergy = New System.Windows.Forms.RadioButton()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(311, 266)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'ListOfMeters
        '
        Me.ListOfMeters.BackColor = System.Drawing.SystemColors.Control
        Me.ListOfMeters.FormattingEnabled = True
        Me.ListOfMeters.Location = New System.Drawing.Point(5, 35)
        Me.ListOfMeters.Name = "ListOfMeters"
        Me.ListOfMeters.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListOfMeters.Size = New System.Drawing.Size(381, 225)
        Me.ListOfMeters.TabIndex = 6
        '
        'rdVoltage
        '
        Me.rdVoltage.AutoSize = True
        Me.rdVoltage.Checked = True
        Me.rdVoltage.Location = New System.Drawing.Point(7, 11)
        Me.rdVoltage.Name = "rdVoltage"
        Me.rdVoltage.Size = New System.Drawing.Size(61, 17)
        Me.rdVoltage.TabIndex = 7
        Me.rdVoltage.TabStop = True
        Me.rdVoltage.Text = "Voltage"
        Me.rdVoltage.UseVisualStyleBackColor = True
        '
        'rdCurrent
        '
        Me.rdCurrent.AutoSize = True
        Me.rdCurrent.Location = New System.Drawing.Point(78, 11)
        Me.rdCurrent.Name = "rdCurrent"
        Me.rdCurrent.Size = New System.Drawing.Size(59, 17)
        Me.rdCurrent.TabIndex = 8
        Me.rdCurrent.Text = "Current"
        Me.rdCurrent.UseVisualStyleBackColor = True
        '
        'rdMisc
        '
        Me.rdMisc.AutoSize = True
        Me.rdMisc.Location = New System.Drawing.Point(257, 11)
        Me.rdMisc.Name = "rdMisc"
        Me.rdMisc.Size = New System.Drawing.Size(130, 17)
        Me.rdMisc.TabIndex = 10
        Me.rdMisc.Text = "Analog && Temperature"
        Me.rdMisc.UseVisualStyleBackColor = True
        '
        'rdPowerEnergy
        '
        Me.rdPowerEnergy.AutoSize = True
        Me.rdPowerEnergy.Location = New System.Drawing.Point(147, 11)
        Me.rdPowerEnergy.Name = "rdPowerEnergy"
        Me.rdPowerEnergy.Size = New System.Drawing.Size(100, 17)
        Me.rdPowerEnergy.TabIndex = 9
        Me.rdPowerEnergy.Text = "Power && Energy"
        Me.rdPowerEnergy.UseVisualStyleBackColor = True
        '
        'btnImport
        '
        Me.btnImport.Location = New System.Drawing.Point(230, 266)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(75, 23)
        Me.btnImport.TabIndex = 11
        Me.btnImport.Text = "Import"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdMisc)
        Me.GroupBox1.Controls.Add(Me.btnImport)
        Me.GroupBox1.Controls.Add(Me.btnClose)
        Me.GroupBox1.Controls.Add(Me.rdVoltage)
        Me.GroupBox1.Controls.Add(Me.ListOfMeters)
        Me.GroupBox1.Controls.Add(Me.rdCurrent)
        Me.GroupBox1.Controls.Add(Me.rdPowerEnergy)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 7)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(391, 300)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        '
        'MetersToAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(402, 316)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MetersToAdd"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Modbus Meter List"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ListOfMeters As System.Windows.Forms.ListBox
    Friend WithEvents rdVoltage As System.Windows.Forms.RadioButton
    Friend WithEvents rdCurrent As System.Windows.Forms.RadioButton
    Friend WithEvents rdMisc As System.Windows.Forms.RadioButton
    Friend WithEvents rdPowerEnergy As System.Windows.Forms.RadioButton
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
