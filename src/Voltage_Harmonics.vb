Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>Voltage harmonics: 3 phases x 50 harmonics and their unit.</summary>
Public Class Voltage_Harmonics
    Inherits Form

    Friend WithEvents HarmonicTimer As Timer
    ''' <summary>
    ''' The refresh interval in whole seconds, from 1 to 60.
    ''' </summary>
    Friend WithEvents TimerTickInterval As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents lbUnit As Label
    Friend WithEvents Chart1 As Chart
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.HarmonicTimer = New Timer(Me.components)
        Me.Label1 = New Label With {.Location = New Point(12, 15), .Size = New Size(110, 15), .Text = "Interval (seconds)"}
        Me.TimerTickInterval = New NumericUpDown With {.Location = New Point(125, 12), .Size = New Size(60, 20), .Minimum = 1, .Maximum = 60, .Value = 1}
        Me.lbUnit = New Label With {.Location = New Point(200, 15), .Size = New Size(380, 15)}
        Me.Chart1 = New Chart With {.Location = New Point(12, 40), .Size = New Size(570, 320)}
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.TimerTickInterval, Me.lbUnit, Me.Chart1})
        Me.ClientSize = New Size(594, 372)
        Me.Name = Me.GetType().Name
        Me.Text = "Voltage Harmonics"
    End Sub

    ''' <summary>
    ''' The data source and the opener button are the only things that differ per window.
    ''' Current_Harmonics overrides both and shares everything else.
    ''' </summary>
    Protected Overridable ReadOnly Property Harmonics As HarmPoints
        Get
            Return Main.voltHarm
        End Get
    End Property

    Protected Overridable ReadOnly Property WindowButton As Button
        Get
            Return Main.btnVHarm
        End Get
    End Property

    Private Sub Harmonics_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The chart is drawn once before the timer starts, so it is not empty until the first
        ' tick.
        ShowHarmonics()
        HarmonicTimer.Start()
    End Sub

    Private Sub HarmonicTimer_Tick(sender As Object, e As EventArgs) Handles HarmonicTimer.Tick
        ShowHarmonics()
    End Sub

    Private Sub ShowHarmonics()
        ' The data is read afresh on each refresh, so new data in Main shows at the next tick.
        Dim data As HarmPoints = Harmonics
        Main.CreateSeriesChart(Chart1, "", data.Bins, data.Counts, True, False, Nothing, False, {True, True, True}, {"L1", "L2", "L3"},
                               {Color.Red, Color.Blue, Color.Green})
        lbUnit.Text = "Units: " & data.unit
    End Sub

    Private Sub TimerTickInterval_ValueChanged(sender As Object, e As EventArgs) Handles TimerTickInterval.ValueChanged
        ' Converts seconds to milliseconds, so a value of 5 sets 5000 ms.
        HarmonicTimer.Interval = CInt(TimerTickInterval.Value * MS_PER_SEC)
    End Sub

    Private Sub Harmonics_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' Goes through WindowButton so that each subclass re-enables its own button in Main.
        WindowButton.Enabled = True
    End Sub
End Class

''' <summary>Current harmonics: 3 phases x 50 harmonics and their unit.</summary>
Public Class Current_Harmonics
    Inherits Voltage_Harmonics

    Public Sub New()
        ' The base constructor has already run InitializeComponent, and its title is replaced
        ' here. The form's Name comes from GetType, so it is Current_Harmonics.
        Text = "Current Harmonics"
    End Sub

    Protected Overrides ReadOnly Property Harmonics As HarmPoints
        Get
            Return Main.currHarm
        End Get
    End Property

    Protected Overrides ReadOnly Property WindowButton As Button
        Get
            Return Main.btnIHarm
        End Get
    End Property
End Class
