<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PQubeCommands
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PQubeCommands))
        Me.ResetAnEnergyGroup = New System.Windows.Forms.GroupBox()
        Me.pRAEnergy = New System.Windows.Forms.PictureBox()
        Me.ResetAnEnergyButton = New System.Windows.Forms.Button()
        Me.ResetEnergyGroup = New System.Windows.Forms.GroupBox()
        Me.pREnergy = New System.Windows.Forms.PictureBox()
        Me.ResetEnergyButton = New System.Windows.Forms.Button()
        Me.ResetPeakGroup = New System.Windows.Forms.GroupBox()
        Me.pRPeak = New System.Windows.Forms.PictureBox()
        Me.ResetPeakButton = New System.Windows.Forms.Button()
        Me.SnapshotGroup = New System.Windows.Forms.GroupBox()
        Me.pSnap = New System.Windows.Forms.PictureBox()
        Me.SnapshotButton = New System.Windows.Forms.Button()
        Me.HarmonicGroup = New System.Windows.Forms.GroupBox()
        Me.HarmOfInterest = New System.Windows.Forms.Label()
        Me.SetHarmText = New System.Windows.Forms.TextBox()
        Me.SetHarmButton = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.gbProbeA = New System.Windows.Forms.GroupBox()
        Me.lbModelA = New System.Windows.Forms.Label()
        Me.pA1Snap = New System.Windows.Forms.PictureBox()
        Me.snapshotProbeA = New System.Windows.Forms.Button()
        Me.lbFirmwA = New System.Windows.Forms.Label()
        Me.gbProbeB = New System.Windows.Forms.GroupBox()
        Me.lbModelB = New System.Windows.Forms.Label()
        Me.pA2Snap = New System.Windows.Forms.PictureBox()
        Me.snapshotProbeB = New System.Windows.Forms.Button()
        Me.lbFirmwB = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.gbSendEmail = New System.Windows.Forms.GroupBox()
        Me.pTestEmail = New System.Windows.Forms.PictureBox()
        Me.testEmail = New System.Windows.Forms.Button()
        Me.gbAudit = New System.Windows.Forms.GroupBox()
        Me.pAudit = New System.Windows.Forms.PictureBox()
        Me.systemAudit = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ResetAnEnergyGroup.SuspendLayout()
        CType(Me.pRAEnergy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ResetEnergyGroup.SuspendLayout()
        CType(Me.pREnergy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ResetPeakGroup.SuspendLayout()
        CType(Me.pRPeak, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SnapshotGroup.SuspendLayout()
        CType(Me.pSnap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HarmonicGroup.SuspendLayout()
        Me.gbProbeA.SuspendLayout()
        CType(Me.pA1Snap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbProbeB.SuspendLayout()
        CType(Me.pA2Snap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSendEmail.SuspendLayout()
        CType(Me.pTestEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAudit.SuspendLayout()
        CType(Me.pAudit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ResetAnEnergyGroup
        '
        Me.ResetAnEnergyGroup.Controls.Add(Me.pRAEnergy)
        Me.ResetAnEnergyGroup.Controls.Add(Me.ResetAnEnergyButton)
        Me.ResetAnEnergyGroup.Enabled = False
        Me.ResetAnEnergyGroup.Location = New System.Drawing.Point(5, 354)
        Me.ResetAnEnergyGroup.Name = "ResetAnEnergyGroup"
        Me.ResetAnEnergyGroup.Size = New System.Drawing.Size(271, 46)
        Me.ResetAnEnergyGroup.TabIndex = 12
        Me.ResetAnEnergyGroup.TabStop = False
        Me.ResetAnEnergyGroup.Text = "Reset Analog Energy Accumulators"
        '
        'pRAEnergy
        '
        Me.pRAEnergy.Location = New System.Drawing.Point(238, 18)
        Me.pRAEnergy.Name = "pRAEnergy"
        Me.pRAEnergy.Size = New System.Drawing.Size(20, 20)
        Me.pRAEnergy.TabIndex = 6
        Me.pRAEnergy.TabStop = False
        '
        'ResetAnEnergyButton
        '
        Me.ResetAnEnergyButton.Location = New System.Drawing.Point(38, 17)
        Me.ResetAnEnergyButton.Name = "ResetAnEnergyButton"
        Me.ResetAnEnergyButton.Size = New System.Drawing.Size(194, 23)
        Me.ResetAnEnergyButton.TabIndex = 1
        Me.ResetAnEnergyButton.Text = "Reset Analog Energy Accumulators"
        Me.ResetAnEnergyButton.UseVisualStyleBackColor = True
        '
        'ResetEnergyGroup
        '
        Me.ResetEnergyGroup.Controls.Add(Me.pREnergy)
        Me.ResetEnergyGroup.Controls.Add(Me.ResetEnergyButton)
        Me.ResetEnergyGroup.Enabled = False
        Me.ResetEnergyGroup.Location = New System.Drawing.Point(5, 307)
        Me.ResetEnergyGroup.Name = "ResetEnergyGroup"
        Me.ResetEnergyGroup.Size = New System.Drawing.Size(271, 46)
        Me.ResetEnergyGroup.TabIndex = 11
        Me.ResetEnergyGroup.TabStop = False
        Me.ResetEnergyGroup.Text = "Reset Energy Accumulators"
        '
        'pREnergy
        '
        Me.pREnergy.Location = New System.Drawing.Point(238, 18)
        Me.pREnergy.Name = "pREnergy"
        Me.pREnergy.Size = New System.Drawing.Size(20, 20)
        Me.pREnergy.TabIndex = 5
        Me.pREnergy.TabStop = False
        '
        'ResetEnergyButton
        '
        Me.ResetEnergyButton.Location = New System.Drawing.Point(38, 17)
        Me.ResetEnergyButton.Name = "ResetEnergyButton"
        Me.ResetEnergyButton.Size = New System.Drawing.Size(194, 23)
        Me.ResetEnergyButton.TabIndex = 1
        Me.ResetEnergyButton.Text = "Reset Energy Accumulators"
        Me.ResetEnergyButton.UseVisualStyleBackColor = True
        '
        'ResetPeakGroup
        '
        Me.ResetPeakGroup.Controls.Add(Me.pRPeak)
        Me.ResetPeakGroup.Controls.Add(Me.ResetPeakButton)
        Me.ResetPeakGroup.Enabled = False
        Me.ResetPeakGroup.Location = New System.Drawing.Point(5, 259)
        Me.ResetPeakGroup.Name = "ResetPeakGroup"
        Me.ResetPeakGroup.Size = New System.Drawing.Size(271, 46)
        Me.ResetPeakGroup.TabIndex = 10
        Me.ResetPeakGroup.TabStop = False
        Me.ResetPeakGroup.Text = "Reset Peak Values"
        '
        'pRPeak
        '
        Me.pRPeak.Location = New System.Drawing.Point(238, 18)
        Me.pRPeak.Name = "pRPeak"
        Me.pRPeak.Size = New System.Drawing.Size(20, 20)
        Me.pRPeak.TabIndex = 4
        Me.pRPeak.TabStop = False
        '
        'ResetPeakButton
        '
        Me.ResetPeakButton.Location = New System.Drawing.Point(38, 17)
        Me.ResetPeakButton.Name = "ResetPeakButton"
        Me.ResetPeakButton.Size = New System.Drawing.Size(194, 23)
        Me.ResetPeakButton.TabIndex = 1
        Me.ResetPeakButton.Text = "Reset Peak Values"
        Me.ResetPeakButton.UseVisualStyleBackColor = True
        '
        'SnapshotGroup
        '
        Me.SnapshotGroup.Controls.Add(Me.pSnap)
        Me.SnapshotGroup.Controls.Add(Me.SnapshotButton)
        Me.SnapshotGroup.Enabled = False
        Me.SnapshotGroup.Location = New System.Drawing.Point(5, 10)
        Me.SnapshotGroup.Name = "SnapshotGroup"
        Me.SnapshotGroup.Size = New System.Drawing.Size(271, 46)
        Me.SnapshotGroup.TabIndex = 9
        Me.SnapshotGroup.TabStop = False
        Me.SnapshotGroup.Text = "Snapshot"
        '
        'pSnap
        '
        Me.pSnap.Location = New System.Drawing.Point(238, 18)
        Me.pSnap.Name = "pSnap"
        Me.pSnap.Size = New System.Drawing.Size(20, 20)
        Me.pSnap.TabIndex = 3
        Me.pSnap.TabStop = False
        '
        'SnapshotButton
        '
        Me.SnapshotButton.Location = New System.Drawing.Point(38, 17)
        Me.SnapshotButton.Name = "SnapshotButton"
        Me.SnapshotButton.Size = New System.Drawing.Size(194, 23)
        Me.SnapshotButton.TabIndex = 1
        Me.SnapshotButton.Text = "Trigger Snapshot"
        Me.SnapshotButton.UseVisualStyleBackColor = True
        '
        'HarmonicGroup
        '
        Me.HarmonicGroup.Controls.Add(Me.HarmOfInterest)
        Me.HarmonicGroup.Controls.Add(Me.SetHarmText)
        Me.HarmonicGroup.Controls.Add(Me.SetHarmButton)
        Me.HarmonicGroup.Enabled = False
        Me.HarmonicGroup.Location = New System.Drawing.Point(5, 401)
        Me.HarmonicGroup.Name = "HarmonicGroup"
        Me.HarmonicGroup.Size = New System.Drawing.Size(271, 46)
        Me.HarmonicGroup.TabIndex = 8
        Me.HarmonicGroup.TabStop = False
        Me.HarmonicGroup.Text = "Harmonic of Interest"
        '
        'HarmOfInterest
        '
        Me.HarmOfInterest.AutoSize = True
        Me.HarmOfInterest.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HarmOfInterest.Location = New System.Drawing.Point(15, 16)
        Me.HarmOfInterest.Name = "HarmOfInterest"
        Me.HarmOfInterest.Size = New System.Drawing.Size(25, 24)
        Me.HarmOfInterest.TabIndex = 9
        Me.HarmOfInterest.Text = "   "
        Me.HarmOfInterest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SetHarmText
        '
        Me.SetHarmText.Location = New System.Drawing.Point(55, 19)
        Me.SetHarmText.Name = "SetHarmText"
        Me.SetHarmText.Size = New System.Drawing.Size(70, 20)
        Me.SetHarmText.TabIndex = 0
        '
        'SetHarmButton
        '
        Me.SetHarmButton.Location = New System.Drawing.Point(135, 16)
        Me.SetHarmButton.Name = "SetHarmButton"
        Me.SetHarmButton.Size = New System.Drawing.Size(130, 23)
        Me.SetHarmButton.TabIndex = 1
        Me.SetHarmButton.Text = "Set Harmonic of Interest"
        Me.SetHarmButton.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(104, 508)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 13
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'gbProbeA
        '
        Me.gbProbeA.Controls.Add(Me.lbModelA)
        Me.gbProbeA.Controls.Add(Me.pA1Snap)
        Me.gbProbeA.Controls.Add(Me.snapshotProbeA)
        Me.gbProbeA.Controls.Add(Me.lbFirmwA)
        Me.gbProbeA.Location = New System.Drawing.Point(5, 62)
        Me.gbProbeA.Name = "gbProbeA"
        Me.gbProbeA.Size = New System.Drawing.Size(271, 67)
        Me.gbProbeA.TabIndex = 14
        Me.gbProbeA.TabStop = False
        Me.gbProbeA.Text = "Probe A"
        '
        'lbModelA
        '
        Me.lbModelA.AutoSize = True
        Me.lbModelA.Location = New System.Drawing.Point(142, 20)
        Me.lbModelA.Name = "lbModelA"
        Me.lbModelA.Size = New System.Drawing.Size(39, 13)
        Me.lbModelA.TabIndex = 3
        Me.lbModelA.Text = "Model:"
        '
        'pA1Snap
        '
        Me.pA1Snap.Location = New System.Drawing.Point(238, 39)
        Me.pA1Snap.Name = "pA1Snap"
        Me.pA1Snap.Size = New System.Drawing.Size(20, 20)
        Me.pA1Snap.TabIndex = 2
        Me.pA1Snap.TabStop = False
        '
        'snapshotProbeA
        '
        Me.snapshotProbeA.Location = New System.Drawing.Point(38, 38)
        Me.snapshotProbeA.Name = "snapshotProbeA"
        Me.snapshotProbeA.Size = New System.Drawing.Size(194, 23)
        Me.snapshotProbeA.TabIndex = 2
        Me.snapshotProbeA.Text = "Trigger Accelerometer Snapshot"
        Me.snapshotProbeA.UseVisualStyleBackColor = True
        '
        'lbFirmwA
        '
        Me.lbFirmwA.AutoSize = True
        Me.lbFirmwA.Location = New System.Drawing.Point(7, 20)
        Me.lbFirmwA.Name = "lbFirmwA"
        Me.lbFirmwA.Size = New System.Drawing.Size(90, 13)
        Me.lbFirmwA.TabIndex = 0
        Me.lbFirmwA.Text = "Firmware Version:"
        '
        'gbProbeB
        '
        Me.gbProbeB.Controls.Add(Me.lbModelB)
        Me.gbProbeB.Controls.Add(Me.pA2Snap)
        Me.gbProbeB.Controls.Add(Me.snapshotProbeB)
        Me.gbProbeB.Controls.Add(Me.lbFirmwB)
        Me.gbProbeB.Location = New System.Drawing.Point(6, 135)
        Me.gbProbeB.Name = "gbProbeB"
        Me.gbProbeB.Size = New System.Drawing.Size(271, 67)
        Me.gbProbeB.TabIndex = 15
        Me.gbProbeB.TabStop = False
        Me.gbProbeB.Text = "Probe B"
        '
        'lbModelB
        '
        Me.lbModelB.AutoSize = True
        Me.lbModelB.Location = New System.Drawing.Point(141, 20)
        Me.lbModelB.Name = "lbModelB"
        Me.lbModelB.Size = New System.Drawing.Size(39, 13)
        Me.lbModelB.TabIndex = 4
        Me.lbModelB.Text = "Model:"
        '
        'pA2Snap
        '
        Me.pA2Snap.Location = New System.Drawing.Point(237, 39)
        Me.pA2Snap.Name = "pA2Snap"
        Me.pA2Snap.Size = New System.Drawing.Size(20, 20)
        Me.pA2Snap.TabIndex = 3
        Me.pA2Snap.TabStop = False
        '
        'snapshotProbeB
        '
        Me.snapshotProbeB.Location = New System.Drawing.Point(38, 38)
        Me.snapshotProbeB.Name = "snapshotProbeB"
        Me.snapshotProbeB.Size = New System.Drawing.Size(194, 23)
        Me.snapshotProbeB.TabIndex = 2
        Me.snapshotProbeB.Text = "Trigger Accelerometer Snapshot"
        Me.snapshotProbeB.UseVisualStyleBackColor = True
        '
        'lbFirmwB
        '
        Me.lbFirmwB.AutoSize = True
        Me.lbFirmwB.Location = New System.Drawing.Point(7, 20)
        Me.lbFirmwB.Name = "lbFirmwB"
        Me.lbFirmwB.Size = New System.Drawing.Size(90, 13)
        Me.lbFirmwB.TabIndex = 0
        Me.lbFirmwB.Text = "Firmware Version:"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Good.png")
        Me.ImageList1.Images.SetKeyName(1, "Wrong.png")
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'gbSendEmail
        '
        Me.gbSendEmail.Controls.Add(Me.pTestEmail)
        Me.gbSendEmail.Controls.Add(Me.testEmail)
        Me.gbSendEmail.Location = New System.Drawing.Point(6, 207)
        Me.gbSendEmail.Name = "gbSendEmail"
        Me.gbSendEmail.Size = New System.Drawing.Size(271, 46)
        Me.gbSendEmail.TabIndex = 22
        Me.gbSendEmail.TabStop = False
        Me.gbSendEmail.Text = "Test email"
        '
        'pTestEmail
        '
        Me.pTestEmail.Location = New System.Drawing.Point(238, 18)
        Me.pTestEmail.Name = "pTestEmail"
        Me.pTestEmail.Size = New System.Drawing.Size(20, 20)
        Me.pTestEmail.TabIndex = 4
        Me.pTestEmail.TabStop = False
        '
        'testEmail
        '
        Me.testEmail.Location = New System.Drawing.Point(38, 17)
        Me.testEmail.Name = "testEmail"
        Me.testEmail.Size = New System.Drawing.Size(194, 23)
        Me.testEmail.TabIndex = 1
        Me.testEmail.Text = "Trigger test email"
        Me.testEmail.UseVisualStyleBackColor = True
        '
        'gbAudit
        '
        Me.gbAudit.Controls.Add(Me.pAudit)
        Me.gbAudit.Controls.Add(Me.systemAudit)
        Me.gbAudit.Location = New System.Drawing.Point(6, 453)
        Me.gbAudit.Name = "gbAudit"
        Me.gbAudit.Size = New System.Drawing.Size(271, 46)
        Me.gbAudit.TabIndex = 23
        Me.gbAudit.TabStop = False
        Me.gbAudit.Text = "System audit"
        Me.gbAudit.Visible = False
        '
        'pAudit
        '
        Me.pAudit.Location = New System.Drawing.Point(238, 18)
        Me.pAudit.Name = "pAudit"
        Me.pAudit.Size = New System.Drawing.Size(20, 20)
        Me.pAudit.TabIndex = 4
        Me.pAudit.TabStop = False
        '
        'systemAudit
        '
        Me.systemAudit.Location = New System.Drawing.Point(38, 17)
        Me.systemAudit.Name = "systemAudit"
        Me.systemAudit.Size = New System.Drawing.Size(194, 23)
        Me.systemAudit.TabIndex = 1
        Me.systemAudit.Text = "Trigger system audit"
        Me.systemAudit.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.gbAudit)
        Me.GroupBox1.Controls.Add(Me.btnClose)
        Me.GroupBox1.Controls.Add(Me.SnapshotGroup)
        Me.GroupBox1.Controls.Add(Me.ResetAnEnergyGroup)
        Me.GroupBox1.Controls.Add(Me.gbSendEmail)
        Me.GroupBox1.Controls.Add(Me.ResetEnergyGroup)
        Me.GroupBox1.Controls.Add(Me.gbProbeA)
        Me.GroupBox1.Controls.Add(Me.ResetPeakGroup)
        Me.GroupBox1.Controls.Add(Me.HarmonicGroup)
        Me.GroupBox1.Controls.Add(Me.gbProbeB)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 2)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(290, 539)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        '
        'PQubeCommands
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(296, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PQubeCommands"
        Me.ShowIcon = False
        Me.Text = "Device Commands"
        Me.ResetAnEnergyGroup.ResumeLayout(False)
        CType(Me.pRAEnergy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResetEnergyGroup.ResumeLayout(False)
        CType(Me.pREnergy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResetPeakGroup.ResumeLayout(False)
        CType(Me.pRPeak, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SnapshotGroup.ResumeLayout(False)
        CType(Me.pSnap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HarmonicGroup.ResumeLayout(False)
        Me.HarmonicGroup.PerformLayout()
        Me.gbProbeA.ResumeLayout(False)
        Me.gbProbeA.PerformLayout()
        CType(Me.pA1Snap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbProbeB.ResumeLayout(False)
        Me.gbProbeB.PerformLayout()
        CType(Me.pA2Snap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSendEmail.ResumeLayout(False)
        CType(Me.pTestEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAudit.ResumeLayout(False)
        CType(Me.pAudit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ResetAnEnergyGroup As GroupBox
    Friend WithEvents ResetAnEnergyButton As Button
    Friend WithEvents ResetEnergyGroup As GroupBox
    Friend WithEvents ResetEnergyButton As Button
    Friend WithEvents ResetPeakGroup As GroupBox
    Friend WithEvents ResetPeakButton As Button
    Friend WithEvents SnapshotGroup As GroupBox
    Friend WithEvents SnapshotButton As Button
    Friend WithEvents HarmOfInterest As Label
    Friend WithEvents SetHarmText As TextBox
    Friend WithEvents SetHarmButton As Button
    Friend WithEvents btnClose As Button
    Friend WithEvents gbProbeA As GroupBox
    Friend WithEvents snapshotProbeA As Button
    Friend WithEvents lbFirmwA As Label
    Friend WithEvents gbProbeB As GroupBox
    Friend WithEvents snapshotProbeB As Button
    Friend WithEvents lbFirmwB As Label
    Friend WithEvents pRAEnergy As PictureBox
    Friend WithEvents pREnergy As PictureBox
    Friend WithEvents pRPeak As PictureBox
    Friend WithEvents pSnap As PictureBox
    Friend WithEvents pA1Snap As PictureBox
    Friend WithEvents pA2Snap As PictureBox
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents Timer1 As Timer
    Friend WithEvents lbModelA As Label
    Friend WithEvents lbModelB As Label
    Friend WithEvents gbSendEmail As GroupBox
    Friend WithEvents pTestEmail As PictureBox
    Friend WithEvents testEmail As Button
    Friend WithEvents gbAudit As GroupBox
    Friend WithEvents pAudit As PictureBox
    Friend WithEvents systemAudit As Button
    Public WithEvents HarmonicGroup As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
End Class
