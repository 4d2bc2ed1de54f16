''' <summary>
''' Shows live dual-power readings in labels. On load it gathers six voltage and six current labels
''' into arrays, fills every power and meter label from the data held on Main.Dual_Power, and starts
''' DualPowerTimer, whose tick repeats that refresh. Each value passes through Main.Meter_Scaling,
''' and numExponent then picks an SI prefix from a 17-entry table.
''' </summary>
Public Class DualPower
    Dim voltages(5) As Label
    Dim currents(5) As Label
    Private Sub DualPower_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        Main.btnDualPower.Enabled = True
    End Sub

    Private Sub DualPower_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load


        ' Label order must match the data order, three inputs then three outputs, because
        ' updateDualMeters writes meters(i) into label i.
        voltages = New Label() {V1in, V2in, V3in, V1out, V2out, V3out}
        currents = New Label() {I1in, I2in, I3in, I1out, I2out, I3out}
        ' Filling the labels here shows readings right away instead of waiting for the first timer
        ' tick.
        updateDualPower()
        updateDualMeters(Main.Dual_Power.myVoltages, voltages, "V")
        updateDualMeters(Main.Dual_Power.myCurrents, currents, "A")
        DualPowerTimer.Enabled = True
    End Sub

    Private Sub updateDualPower()
        Dim prefix() As String = {"y", "z", "a", "f", "p", "n", "μ", "m", "", "k", "M", "G", "T", "P", "E", "Z", "Y"}

        ' Set up powersIn and powersOut
        ' Order must match myPowers: output W, VA, VAR, tPF at 0 to 3, input at 4 to 7, efficiency
        ' at 8.
        Dim displayPowers() As Label = {PowerOut, VAOut, VAROut, tPFOut, PowerIn, VAIn, VARIn, tPFIn, Efficiency}
        Dim units() As String = {"W", "VA", "VAR", "", "W", "VA", "VAR", "", "%"}

        Dim myPowers(8) As Decimal
        Dim numExponent As Integer
        Dim temp As Decimal
        For i = 0 To 8
            temp = Main.Dual_Power.myPowers(i)
            ' numExponent indexes prefix, where 8 is the empty prefix; for example 9 with a value
            ' of 1.5 gives "1.50kW".
            myPowers(i) = Main.Meter_Scaling(Main.Dual_Power.myPowers(i), numExponent, temp, temp)

            ' Efficiency at index 8 gets no prefix, only "%".
            If i = 8 Then
                displayPowers(i).Text = Format(myPowers(i), "0.00") & units(i)
            Else
                displayPowers(i).Text = Format(myPowers(i), "0.00") & prefix(numExponent) & units(i)
            End If
        Next
    End Sub

    Private Sub updateDualMeters(ByVal meters() As Decimal, ByVal displayMeters() As Label, ByVal unit As String)
        Dim prefix() As String = {"y", "z", "a", "f", "p", "n", "μ", "m", "", "k", "M", "G", "T", "P", "E", "Z", "Y"}

        Dim myMeters(5) As Decimal
        Dim numExponent As Integer
        Dim temp As Decimal
        ' myMeters holds six entries, so a meters array longer than six would run past it.
        For i = 0 To UBound(meters)
            temp = meters(i)
            myMeters(i) = Main.Meter_Scaling(meters(i), numExponent, temp, temp)
            displayMeters(i).Text = Format(myMeters(i), "0.00") & prefix(numExponent) & unit
        Next
    End Sub

    Private Sub DualPowerTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DualPowerTimer.Tick
        updateDualPower()
        updateDualMeters(Main.Dual_Power.myVoltages, voltages, "V")
        updateDualMeters(Main.Dual_Power.myCurrents, currents, "A")
    End Sub

End Class
