Partial Class Circuit14
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    Private energyValues(6) As System.Windows.Forms.Label
    Private energyDecs(6) As System.Windows.Forms.Label
    Private energyUnits(6) As System.Windows.Forms.Label
    Private voltageValues(2) As System.Windows.Forms.Label
    Private voltageUnits(2) As System.Windows.Forms.Label
    Private currentValues(2) As System.Windows.Forms.Label
    Private currentUnits(2) As System.Windows.Forms.Label
    Private peakValues(8) As System.Windows.Forms.Label
    Private peakUnits(8) As System.Windows.Forms.Label
    Private powerTypes(3) As System.Windows.Forms.Label
    Private powerTypes2(2) As System.Windows.Forms.Label
    Private powerValues(3) As System.Windows.Forms.Label
    Private powerGraphs(3) As System.Windows.Forms.PictureBox
    Private voltageNames(2) As System.Windows.Forms.Label
    Private currentNames(2) As System.Windows.Forms.Label

    Private tableValues(3) As System.Windows.Forms.TableLayoutPanel

    Private BetweenCallsPixels(3) As Integer
    Private UnscaledMeterValueHistory(3, 1500) As Single
    Private storedPoints(3) As Integer
    Private MeterMin(3) As Decimal
    Private MeterMax(3) As Decimal
    Private formLoad As Boolean = False

    Protected CircuitNumber As Integer = 13
End Class
