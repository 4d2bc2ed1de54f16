<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Log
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Log))
        Me.LogGroup = New System.Windows.Forms.GroupBox()
        Me.CloseLogButton = New System.Windows.Forms.Button()
        Me.ProgramLog = New System.Windows.Forms.RichTextBox()
        Me.LogGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'LogGroup
        '
        Me.LogGroup.Controls.Add(Me.CloseLogButton)
        Me.LogGroup.Controls.Add(Me.ProgramLog)
        Me.LogGroup.Location = New System.Drawing.Point(12, 12)
        Me.LogGroup.Name = "LogGroup"
        Me.LogGroup.Size = New System.Drawing.Size(721, 393)
        Me.LogGroup.TabIndex = 0
        Me.LogGroup.TabStop = False
        Me.LogGroup.Text = "Program Log"
        '
        'CloseLogButton
        '
        Me.CloseLogButton.Location = New System.Drawing.Point(319, 361)
        Me.CloseLogButton.Name = "CloseLogButton"
        Me.CloseLogButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseLogButton.TabIndex = 1
        Me.CloseLogButton.Text = "Close"
        Me.CloseLogButton.UseVisualStyleBackColor = True
        '
        'ProgramLog
        '
        Me.ProgramLog.BackColor = System.Drawing.SystemColors.Window
        Me.ProgramLog.HideSelection = False
        Me.ProgramLog.Location = New System.Drawing.Point(7, 20)
        Me.ProgramLog.Name = "ProgramLog"
        Me.ProgramLog.ReadOnly = True
        Me.ProgramLog.Size = New System.Drawing.Size(708, 335)
        Me.ProgramLog.TabIndex = 0
        Me.ProgramLog.Text = ""
        '
        'Log
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(745, 414)
        Me.Controls.Add(Me.LogGroup)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Log"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "PQube® Modbus Demo Program Log"
        Me.LogGroup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LogGroup As System.Windows.Forms.GroupBox
    Friend WithEvents CloseLogButton As System.Windows.Forms.Button
    Friend WithEvents ProgramLog As System.Windows.Forms.RichTextBox
End Class
