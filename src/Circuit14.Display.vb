Partial Public Class Circuit14
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' No Handles clause, so it runs only once attached to a CellPaint event with AddHandler.
    ''' </summary>
    Private Sub tpEnergy_CellPaint(sender As Object, e As TableLayoutCellPaintEventArgs)
        ' Column 0 of the first three rows is shaded as in the other tables; energy tables also
        ' get column 1 of those rows in red.
        Circuit1.paintColumn(sender, e, Brushes.WhiteSmoke, 0, 3)
        Circuit1.paintColumn(sender, e, Brushes.Red, 1, 3)
    End Sub

    ''' <summary>
    ''' lbZoom.Text is a property passed ByRef, so Visual Basic copies the "± span" string that
    ''' changeZoom builds back into the label after the call.
    ''' </summary>
    Private Sub tbZoom_ValueChanged(sender As Object, e As EventArgs) Handles tbZoom.ValueChanged
        ' CircuitNumber picks which of Main's energy circuits each slider change rezooms.
        Circuit1.changeZoom(Main.myEnergyCircuit(CircuitNumber), tbZoom.Value, Main.noise, lbZoom.Text, MeterMin, MeterMax)
    End Sub

End Class

Partial Public Class Circuit14
    ''' <summary>
    ''' SI prefixes from 10^-24 to 10^24 in steps of 10^3, with the empty prefix at index 8. Every
    ''' exponent that Scaled returns is used as an index here, so it must lie from 0 to 16.
    ''' </summary>
    Private ReadOnly prefix() As String = {"y", "z", "a", "f", "p", "n", "μ", "m", "", "k", "M", "G", "T", "P", "E", "Z", "Y"}

    Private Sub Circuit14_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each label array is filled in the same order as the value arrays built in ShowCircuit,
        ' which index them in parallel. Reordering one without the other puts values under the
        ' wrong labels.
        energyValues = {lbNetWh, lbNetVAh, lbNetVARh, lbGenWh, lbConWh, lbGenVARh, lbConVARh}
        energyDecs = {lbNetWh2, lbNetVAh2, lbNetVARh2, lbGenWh2, lbConWh2, lbGenVARh2, lbConVARh2}
        energyUnits = {lbNetWh3, lbNetVAh3, lbNetVARh3, lbGenWh3, lbConWh3, lbGenVARh3, lbConVARh3}
        voltageNames = {labV1, labV2, labV3}
        voltageValues = {lbV1, lbV2, lbV3}
        voltageUnits = {lbV1U, lbV2U, lbV3U}
        currentNames = {labI1, labI2, labI3}
        currentValues = {lbI1, lbI2, lbI3}
        currentUnits = {lbI1U, lbI2U, lbI3U}
        peakValues = {peakA1cyc, peakA1min, peakA15min, peakW1cyc, peakW1min, peakW15min, peakVA1cyc, peakVA1min, peakVA15min}
        peakUnits = {peakA1cycU, peakA1minU, peakA15minU, peakW1cycU, peakW1minU, peakW15minU, peakVA1cycU, peakVA1minU, peakVA15minU}
        powerTypes = {lbW, lbVA, lbVAR, lbPF}
        powerTypes2 = {lbW2, lbVA2, lbVAR2}
        powerValues = {lbW1, lbVA1, lbVAR1, lbPF1}
        powerGraphs = {pW, pVA, pVAR, pPF}
        tableValues = {tbW, tbVA, tbVAR, tbPF}
        ' The three energy tables share one handler attached at run time, because
        ' tpEnergy_CellPaint has no Handles clause.
        For Each table As TableLayoutPanel In {tpEnergy, tpEnergy2, tpEnergy3}
            AddHandler table.CellPaint, AddressOf tpEnergy_CellPaint
        Next
        lbName.Text = Text
        ' Graph i puts 4 pixels between its points. AddToGraph divides the graph width by this
        ' value, so it must be above zero.
        For i As Integer = 0 To 3
            BetweenCallsPixels(i) = 4
        Next
        ' The ranges are set before the first ShowCircuit, because AddToGraph scales every point
        ' by MeterMax - MeterMin.
        Circuit1.changeZoom(Main.myEnergyCircuit(CircuitNumber), tbZoom.Value, Main.noise, lbZoom.Text, MeterMin, MeterMax)
        ' The Control window's refresh interval in seconds is read once, here at load. Later
        ' changes to it do not retime this window.
        PowerTimer.Interval = CInt(CDbl(Main.ControlForm.TimerTickInterval.Text) * MS_PER_SEC)
        ' The window is drawn once now, so it is not blank until the first tick.
        ShowCircuit()
        PowerTimer.Start()
    End Sub

    Private Sub PowerTimer_Tick(sender As Object, e As EventArgs) Handles PowerTimer.Tick
        ShowCircuit()
    End Sub

    ''' <summary>Shows the circuit's energies, powers, voltages, currents and peaks, and adds the powers to their graphs.</summary>
    Private Sub ShowCircuit()
        Dim circuit As EnergyCircuit = Main.myEnergyCircuit(CircuitNumber)
        ' The order matches energyValues, energyDecs and energyUnits, and the units below follow
        ' the same order.
        Dim energies() As Decimal = {circuit.NetWh, circuit.NetVAh, circuit.NetVARh, circuit.GenWh, circuit.ConWh, circuit.GenVARh, circuit.ConVARh}
        Dim units() As String = {"Wh", "VAh", "VARh", "Wh", "Wh", "VARh", "VARh"}
        ' One exponent is reused. Each Scaled call overwrites it, and it is read right after that
        ' call for the matching prefix.
        Dim exponent As Integer
        For i As Integer = 0 To 6
            Dim value As Decimal = Scaled(energies(i), exponent)
            ' The whole part and the fraction go to separate labels. For 12.346, this shows "12".
            ' The fraction below takes 0.346, formats it as "0.35" and drops the leading "0" to
            ' show ".35".
            energyValues(i).Text = Decimal.Truncate(value).ToString()
            energyDecs(i).Text = Math.Abs(value - Decimal.Truncate(value)).ToString("0.00").Substring(1)
            energyUnits(i).Text = prefix(exponent) & units(i)
        Next

        ' PF at index 3 is not scaled and gets no prefix. It is shown with three decimals after
        ' the loop over the first three.
        Dim powers() As Decimal = {circuit.W, circuit.VA, circuit.VAR, circuit.PF}
        For i As Integer = 0 To 2
            powerValues(i).Text = Scaled(powers(i), exponent).ToString("0.00")
            powerTypes2(i).Text = prefix(exponent) & {"W", "VA", "VAR"}(i)
        Next
        powerValues(3).Text = circuit.PF.ToString("0.000")
        ' The graphs get the unscaled values, because MeterMin and MeterMax from changeZoom are in
        ' unscaled units.
        For i As Integer = 0 To 3
            AddToGraph(i, powers(i))
        Next

        For i As Integer = 0 To 2
            ' A row is visible only if the circuit has a voltage at that index. With one voltage,
            ' UBound is 0 and only row 0 shows. Currents and both name arrays are indexed by the
            ' same i.
            Dim present As Boolean = i <= UBound(circuit.Voltages)
            voltageNames(i).Visible = present : voltageValues(i).Visible = present : voltageUnits(i).Visible = present
            currentNames(i).Visible = present : currentValues(i).Visible = present : currentUnits(i).Visible = present
            If present Then
                voltageNames(i).Text = circuit.Voltage_Names(i)
                voltageValues(i).Text = Scaled(circuit.Voltages(i), exponent).ToString("0.00")
                voltageUnits(i).Text = prefix(exponent) & "V"
                currentNames(i).Text = circuit.Current_Names(i)
                currentValues(i).Text = Scaled(circuit.Currents(i), exponent).ToString("0.00")
                currentUnits(i).Text = prefix(exponent) & "A"
            End If
        Next

        For i As Integer = 0 To 8
            peakValues(i).Text = Scaled(circuit.Peaks(i), exponent).ToString("0.00")
            ' i \ 3 picks the unit for each group of three peaks: 0–2 are A, 3–5 are W and 6–8 are
            ' VA. This matches the order of peakValues.
            peakUnits(i).Text = prefix(exponent) & {"A", "W", "VA"}(i \ 3)
        Next
    End Sub

    ''' <summary>
    ''' The scaled value and the prefix index both come from Main.Meter_Scaling. The local copy temp
    ''' fills its last two arguments.
    ''' </summary>
    Private Function Scaled(value As Decimal, ByRef exponent As Integer) As Decimal
        Dim temp As Decimal = value
        Return Main.Meter_Scaling(value, exponent, temp, temp)
    End Function

    ''' <summary>Adds a value to graph i and redraws it between MeterMin and MeterMax.</summary>
    Private Sub AddToGraph(i As Integer, value As Decimal)
        ' The point count grows by one per call, up to as many points as fit across the graph. A
        ' 200-pixel graph at 4 pixels per point keeps at most 50.
        Dim count As Integer = Math.Min(storedPoints(i) + 1, powerGraphs(i).Width \ BetweenCallsPixels(i))
        ' Shifting runs from the end down to 1, so each value moves one slot older before it is
        ' overwritten. The newest value is always at slot 0.
        For k As Integer = count - 1 To 1 Step -1
            UnscaledMeterValueHistory(i, k) = UnscaledMeterValueHistory(i, k - 1)
        Next
        UnscaledMeterValueHistory(i, 0) = CSng(value)
        storedPoints(i) = count
        Dim bmp As New Bitmap(powerGraphs(i).Width, powerGraphs(i).Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            Dim span As Single = CSng(MeterMax(i) - MeterMin(i))
            Dim points(count - 1) As PointF
            For k As Integer = 0 To count - 1
                ' MeterMax maps to the top row and MeterMin to the bottom row. With a range of 90
                ' to 110 and a height of 101, the value 100 gives (110 − 100) / 20 × 100 = 50.
                Dim y As Single = CSng((MeterMax(i) - CDec(UnscaledMeterValueHistory(i, k)))) / span * (bmp.Height - 1)
                ' The newest point sits at the right edge, and older ones step left. Values
                ' outside the range are clamped onto the top or bottom border.
                points(k) = New PointF(bmp.Width - 1 - k * BetweenCallsPixels(i), Math.Max(0, Math.Min(bmp.Height - 1, y)))
            Next
            ' DrawLines needs at least two points, so the first call draws only the range labels.
            If count > 1 Then g.DrawLines(Pens.Blue, points)
            g.DrawString(MeterMax(i).ToString("0.##"), Font, Brushes.Gray, 2, 2)
            g.DrawString(MeterMin(i).ToString("0.##"), Font, Brushes.Gray, 2, bmp.Height - Font.Height - 2)
        End Using
        ' A new bitmap is drawn on every call and replaces the picture box image.
        powerGraphs(i).Image = bmp
    End Sub

    ''' <summary>
    ''' These five tables get only the shaded first column. The energy tables are handled by
    ''' tpEnergy_CellPaint.
    ''' </summary>
    Private Sub tables_CellPaint(sender As Object, e As TableLayoutCellPaintEventArgs) Handles tpCurrent.CellPaint, tpPeakA.CellPaint, tpPeakVA.CellPaint, tpPeakW.CellPaint, tpVoltage.CellPaint
        Circuit1.paintColumn(sender, e, Brushes.WhiteSmoke, 0, 3)
    End Sub

    ''' <summary>A window closed by its own close box leaves its button unchecked, so the next click opens it again.</summary>
    Private Sub Circuit14_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' The button is found by name from the zero-based circuit index: CircuitNumber 0 gives
        ' "btnC1". DirectCast requires that control to exist on Main and to be a CheckBox.
        Dim button As CheckBox = DirectCast(Main.Controls("btnC" & (CircuitNumber + 1)), CheckBox)
        button.Checked = False
        button.BackgroundImage = My.Resources.button_up
    End Sub

    ''' <summary>Fills the cells of one table column, in its first count rows, with brush.</summary>
    Public Sub paintColumn(sender As Object, e As TableLayoutCellPaintEventArgs, brush As Brush, column As Integer, count As Integer)
        ' Cells outside the given column, or at row count or below, are left to the default
        ' painting.
        If e.Column = column AndAlso e.Row < count Then e.Graphics.FillRectangle(brush, e.CellBounds)
    End Sub

    ''' <summary>
    ''' Sets the W, VA and VAR graph ranges around the circuit's present values: Main.fixScale divided
    ''' by the zoom, never narrower than noise. The PF graph keeps -1 to 1.
    ''' </summary>
    Public Sub changeZoom(circuit As EnergyCircuit, zoom As Integer, noise As Decimal, ByRef text As String, MeterMin() As Decimal, MeterMax() As Decimal)
        Dim values() As Decimal = {circuit.W, circuit.VA, circuit.VAR}
        ' If Main.fixScale is 100 and zoom is 4, the span is 25. If noise is 30, the span becomes
        ' 30 and the label reads "± 30".
        Dim span As Decimal = Math.Max(CDec(Main.fixScale) / zoom, noise)
        For i As Integer = 0 To 2
            ' The caller's arrays are filled in place, so each window's own MeterMin and MeterMax
            ' receive the range.
            MeterMin(i) = values(i) - span
            MeterMax(i) = values(i) + span
        Next
        MeterMin(3) = -1
        MeterMax(3) = 1
        text = "± " & span.ToString("0.##")
    End Sub
End Class
