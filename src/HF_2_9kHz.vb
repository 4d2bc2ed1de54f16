Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>High-frequency emissions, 2–9 kHz: 3 phases x 36 bins and the maximum.</summary>
Public Class HF_2_9kHz
    Inherits Form

    Friend WithEvents HFTimer As Timer
    Friend WithEvents TimerTickInterval As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents lbMax As Label
    Friend WithEvents Chart1 As Chart
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.HFTimer = New Timer(Me.components)
        Me.Label1 = New Label With {.Location = New Point(12, 15), .Size = New Size(110, 15), .Text = "Interval (seconds)"}
        Me.TimerTickInterval = New NumericUpDown With {.Location = New Point(125, 12), .Size = New Size(60, 20), .Minimum = 1, .Maximum = 60, .Value = 1}
        Me.lbMax = New Label With {.Location = New Point(200, 15), .Size = New Size(380, 15)}
        Me.Chart1 = New Chart With {.Location = New Point(12, 40), .Size = New Size(570, 320)}
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.TimerTickInterval, Me.lbMax, Me.Chart1})
        Me.ClientSize = New Size(594, 372)
        Me.Name = Me.GetType().Name
        Me.Text = "HF Emissions 2-9 kHz"
    End Sub

    ''' <summary>
    ''' HF_8_150kHz overrides this and WindowButton, so the same loading, timing and disposal code
    ''' serves both ranges.
    ''' </summary>
    Protected Overridable ReadOnly Property Emissions As HFEmissions
        Get
            Return Main.hf2_9k
        End Get
    End Property

    Protected Overridable ReadOnly Property WindowButton As Button
        Get
            Return Main.btnHF2_9k
        End Get
    End Property

    Private Sub HF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ShowEmissions()
        HFTimer.Start()
    End Sub

    Private Sub HFTimer_Tick(sender As Object, e As EventArgs) Handles HFTimer.Tick
        ShowEmissions()
    End Sub

    Private Sub ShowEmissions()
        Dim data As HFEmissions = Emissions
        ' The phase count is the number of counts per bin: 108 / 36 gives 3 and 288 / 72 gives 4.
        Dim phases As Integer = data.Counts.Length \ data.Bins.Length
        ' phases sets how many series flags are True. The four names and four colours cover phases
        ' L1 to N.
        Main.CreateSeriesChart(Chart1, "", data.Bins, data.Counts, True, False, Nothing, False,
                               Enumerable.Repeat(True, phases).ToArray(), {"L1", "L2", "L3", "N"},
                               {Color.Red, Color.Blue, Color.Green, Color.Gray})
        lbMax.Text = "Max: " & data.maxVals
    End Sub

    Private Sub TimerTickInterval_ValueChanged(sender As Object, e As EventArgs) Handles TimerTickInterval.ValueChanged
        ' The seconds are converted to milliseconds for the timer.
        HFTimer.Interval = CInt(TimerTickInterval.Value * MS_PER_SEC)
    End Sub

    Private Sub HF_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' Re-enables Main's button for this window, so it can be opened again.
        WindowButton.Enabled = True
    End Sub
End Class

''' <summary>High-frequency emissions, 8–150 kHz: 4 phases x 72 bins and the maximum.</summary>
Public Class HF_8_150kHz
    Inherits HF_2_9kHz

    Public Sub New()
        ' The base constructor runs InitializeComponent first, so this title replaces the 2–9 kHz
        ' title it sets.
        Text = "HF Emissions 8-150 kHz"
    End Sub

    Protected Overrides ReadOnly Property Emissions As HFEmissions
        Get
            Return Main.hf8_150k
        End Get
    End Property

    Protected Overrides ReadOnly Property WindowButton As Button
        Get
            Return Main.btnHF8_150k
        End Get
    End Property
End Class
