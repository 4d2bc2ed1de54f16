' Reads measurement values out of a shared Modbus byte buffer into the structures behind the
' dual-power, VFD and per-circuit windows, then opens those windows from the main form's buttons.
' Each loader converts fixed register positions with ModbusGetFloat followed by
' getFloatFromModbusRegister. A click handler sets the child window's timer interval from the
' control form, fills the data and shows the window. The same partial class also checks for an
' update, builds column charts from binned counts and disposes the form's components.
Imports System.IO

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every loader in this file reads from this shared buffer, so a window shows whatever the
    ''' buffer held at the moment its button was clicked.
    ''' </summary>
    Public Shared ModbusRegisterArray As Byte()

#Region "Dual Power 2.0"

    ' This Subroutine read all the registers from Modbus and update all the variables of DualPower Form
    Private Sub LoadDualPower(ByRef myParam As Powers)
        ' Positions step by 2 per value, so i = 0..8 reads 4032, 4034 … 4048 into myPowers(0..8).
        For i As Integer = 0 To 8 Step 1
            myParam.myPowers(i) = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, 4032 + 2 * i))
        Next
        For i As Integer = 0 To 2 Step 1
            ' Indexes 0..2 come from the 308 block for voltages and the 1510 block for currents;
            ' the second loop fills indexes 3..5, so both arrays need at least six slots.
            myParam.myVoltages(i) = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, 308 + 2 * i))
            myParam.myCurrents(i) = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, 1510 + 2 * i))
        Next

        For i As Integer = 3 To 5 Step 1
            ' Subtracting 3 restarts the offset at the block base, so i = 3 reads 1500 and i = 5
            ' reads 1504.
            myParam.myVoltages(i) = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, 1500 + 2 * (i - 3)))
            myParam.myCurrents(i) = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, 2438 + 2 * (i - 3)))
        Next
    End Sub

    Private Sub dualPower_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDualPower.Click
        ' The button stays disabled after this, so the window cannot be opened a second time from
        ' here.
        btnDualPower.Enabled = False
        DualPower.DualPowerTimer.Interval = CInt(Convert.ToDouble(ControlForm.TimerTickInterval.Text) * MS_PER_SEC)
        LoadDualPower(Dual_Power)
        DualPower.Show()
    End Sub
#End Region
#Region "VFD Meters"
    ' This Subroutine initialize the variables for showing the VFM Form.
    Private Sub initializeVFD(ByRef myParam As VFDMeters)
        ' ReDim to 17 gives 18 slots (0..17) and clears any earlier values; LoadVFD writes indexes
        ' up to 17, so this has to run before it.
        ReDim myParam.Average(17)
        ReDim myParam.Amplitude(17)
        ReDim myParam.Ripple(17)
    End Sub

    Private Sub LoadVFD(ByRef myParam As VFDMeters)
        For i As Integer = 0 To 8 Step 1
            myParam.Average(i) = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, 3986 + 2 * i))
            ' Indexes 0..8 come from the first block and 9..17 from the second, so i = 8 writes
            ' Average(17) from 4070 + 16 = 4086.
            myParam.Average(i + 9) = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, 4070 + 2 * i))
            myParam.Amplitude(i) = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, 4014 + 2 * i))
            myParam.Amplitude(i + 9) = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, 4088 + 2 * i))
            ' Only the upper half of Ripple is filled in this loop; the two loops below fill
            ' indexes 0..8.
            myParam.Ripple(i + 9) = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, 4052 + 2 * i))
        Next

        ' Ripple value
        For i As Integer = 0 To 2 Step 1
            ' These are the same positions LoadDualPower reads for myCurrents(0..2).
            myParam.Ripple(i) = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, 1510 + 2 * i))
        Next
        For i As Integer = 0 To 5 Step 1
            ' Offsets 2438..2448 fill Ripple(3..8), which completes the lower half of the array.
            myParam.Ripple(i + 3) = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, 2438 + 2 * i))
        Next
    End Sub

    Private Sub VFD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVFD.Click
        btnVFD.Enabled = False
        ' The interval is computed the same way as for the dual-power window, with the same
        ' failure on non-numeric or non-positive text.
        VFD.VFDTimer.Interval = CInt(Convert.ToDouble(ControlForm.TimerTickInterval.Text) * MS_PER_SEC)
        LoadVFD(myVFDMeters)
        VFD.Show()
    End Sub
#End Region

#Region "Check Update"
    Public Sub CheckUpdate()
        Try
            ' If() falls back to the built-in address only when the UpdateAddress setting is
            ' missing (Nothing); an empty setting is passed to Create as it stands.
            Dim myHttpWebRequest As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create(If(System.Configuration.ConfigurationManager.AppSettings("UpdateAddress"), "https://downloads.example/tool-version.txt"))
            ' The 5000 ms timeout bounds how long the request can hold up the UI thread.
            myHttpWebRequest.Timeout = 5000
            Dim myHttpWebResponse As System.Net.HttpWebResponse = myHttpWebRequest.GetResponse()
            Dim myStreamReader As New StreamReader(myHttpWebResponse.GetResponseStream())
            ' The whole response body is taken as the latest version string.
            Dim latestVer = myStreamReader.ReadToEnd()
            myHttpWebResponse.Close()
            Dim currentVersion = Application.ProductVersion
            UpdateBox.isUptoDate = True
            ' The comparison is an exact string match, so any extra text in the body, such as a
            ' trailing line break, marks the program as out of date.
            If (latestVer <> currentVersion) Then
                UpdateBox.isUptoDate = False
            End If
            ' The box is placed 30 pixels right of and below the main form's top-left corner.
            UpdateBox.Location = New Point(Me.Location.X + 30, Me.Location.Y + 30)
            UpdateBox.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        Me.CheckUpdate()
    End Sub
#End Region

#Region "Custom register"
    Private Sub btnCustomReg_Click(sender As Object, e As EventArgs) Handles btnCustomReg.Click
        CustomReg.Show()
    End Sub
#End Region

#Region "Create Series Tools"
    Private Function changeDecimalPoint(ByVal value As String, ByVal decimalSep As Char) As String
        Dim conValue As String = value
        ' Comparing with vbNullString treats both Nothing and an empty string as empty, so either
        ' is returned unchanged.
        If value <> vbNullString Then
            Select Case decimalSep
                Case "."c
                    ' Both separators are turned into the requested one, e.g. "1,5" with '.' gives
                    ' "1.5"; any other separator character leaves the value as it was.
                    conValue = value.Replace(",", ".")
                Case ","c
                    conValue = value.Replace(".", ",")
            End Select
        End If
        Return conValue
    End Function

    Public Sub CreateSeriesChart(ByRef myChart As DataVisualization.Charting.Chart,
                                 ByVal SeriesName As String,
                                 ByVal Bins() As Decimal, ByVal Counts() As Decimal, ByVal eLegend As Boolean, _
                                 ByVal drawMaxValues As Boolean, ByVal CharCurve As ArrayList, ByVal IsValueShownAsLabel As Boolean, ByVal phases As Boolean(), ByVal strPhase As String(), ByVal seriesColor() As Color)
        With myChart
            Try
                Dim Series As System.Windows.Forms.DataVisualization.Charting.Series
                ' Clearing first means each call rebuilds the chart from nothing rather than
                ' adding to earlier series.
                .Series.Clear()

                ' Creating maximum series line
                If drawMaxValues Then
                    Dim MaxSeriesName As String = "Maximum Values"
                    .Series.Add(MaxSeriesName)
                    Series = .Series(MaxSeriesName)

                    Series.Color = Color.FromArgb(112, 117, 133)
                    ' The maximum curve is bound to the same Bins as the X values, so CharCurve
                    ' needs one entry per bin.
                    Series.ChartType = DataVisualization.Charting.SeriesChartType.BoxPlot
                    Series.IsValueShownAsLabel = IsValueShownAsLabel

                    'Binding Data
                    Series.Points.DataBindXY(Bins, CharCurve)
                    Series = Nothing
                End If

                ' phases, strPhase and seriesColor are indexed together, so all three need the
                ' same length.
                For count As Integer = 0 To UBound(phases) Step 1
                    If phases(count) Then
                        ' The name joins the phase label with the series name; Series.Add throws
                        ' on a duplicate name, and the Catch below logs that.
                        .Series.Add(strPhase(count) + "-E " + SeriesName)
                        Series = .Series(strPhase(count) + "-E " + SeriesName)
                        ' Setting Series' Properties
                        Series.XValueMember = "Frequency"
                        Series.YValueMembers = "Voltage"
                        Series.Font = New System.Drawing.Font("Microsoft Sans Serif", 8, FontStyle.Bold)
                        Series.YValueType = DataVisualization.Charting.ChartValueType.Double

                        Series.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Column
                        Series.IsValueShownAsLabel = False
                        Series.Color = seriesColor(count)
                        Series.IsVisibleInLegend = eLegend

                        For i As Integer = 0 To UBound(Bins) Step 1
                            ' Counts is one flat array holding Bins.Length values per phase, phase
                            ' after phase; with 10 bins, phase 2 reads Counts(20) to Counts(29).
                            Series.Points.AddXY(Bins(i), Counts(i + count * Bins.Length))
                        Next
                        Series = Nothing
                    End If
                Next
            Catch ex As Exception
                ' Failures are logged rather than raised, so the chart keeps whatever series were
                ' added before the error.
                Log.AppendToLog(ex.ToString)
            End Try
        End With
    End Sub
#End Region

#Region "Circuit"
    Private Sub initializeCircuits(ByVal circuitPair As List(Of Tuple(Of Integer, Integer)))
        Dim Subs As Integer

        ' With an empty list myEnergyCircuit is not resized and keeps its earlier length.
        If circuitPair.Count > 0 Then ReDim myEnergyCircuit(circuitPair.Count - 1)
        For i As Integer = 0 To circuitPair.Count - 1
            Subs = circuitPair(i).Item2
            ' A pair whose second item is 0 still gets one slot in each per-circuit array; 3 gives
            ' three slots.
            If Subs = 0 Then Subs = 1
            ReDim myEnergyCircuit(i).Currents(Subs - 1)
            ReDim myEnergyCircuit(i).Voltages(Subs - 1)
            ReDim myEnergyCircuit(i).Current_Names(Subs - 1)
            ReDim myEnergyCircuit(i).Voltage_Names(Subs - 1)
            ' Nine peak slots match the nine addresses LoadCircuits reads into Peaks.
            ReDim myEnergyCircuit(i).Peaks(8)
        Next
    End Sub

    Private Sub LoadCircuits(CircuitConfig As List(Of Tuple(Of Integer, Integer)), circuitNumber As Integer)
        ' Rows select the quantity (Net Wh, Net VAh, Net VARh, Gen Wh, Con Wh, Gen VARh, Con VARh,
        ' in the order they are read below); columns 0..13 are single channels and 14..17 are the
        ' grouped circuits.
        Dim ch(,) As Integer = New Integer(,) {
            {2378, 2380, 2382, 2538, 2540, 2542, 2544, 2546, 2548, 2550, 2552, 2554, 2556, 2558, 2376, 2672, 2674, 2676},
            {2386, 2388, 2390, 2582, 2584, 2586, 2588, 2590, 2592, 2594, 2596, 2598, 2600, 2602, 2384, 2678, 2680, 2682},
            {2370, 2372, 2374, 2560, 2562, 2564, 2566, 2568, 2570, 2572, 2574, 2576, 2578, 2580, 2368, 2684, 2686, 2688},
            {2432, 2434, 2436, 2626, 2628, 2630, 2632, 2634, 2636, 2638, 2640, 2642, 2644, 2646, 2430, 2696, 2698, 2700},
            {2424, 2426, 2428, 2604, 2606, 2608, 2610, 2612, 2614, 2616, 2618, 2620, 2622, 2624, 2422, 2690, 2692, 2694},
            {2746, 2748, 2750, 2752, 2754, 2756, 2758, 2760, 2762, 2764, 2766, 2768, 2770, 2772, 2710, 2712, 2714, 2716},
            {2718, 2720, 2722, 2724, 2726, 2728, 2730, 2732, 2734, 2736, 2738, 2740, 2742, 2744, 2702, 2704, 2706, 2708}
        }

        Dim Vdft() As Integer = {308, 310, 312}
        Dim Idft() As Integer = {1500, 1502, 1504, 1506, 1508, 1510, 1512, 1514, 2438, 2440, 2442, 2444, 2446, 2448}

        Dim Powers(,) As Integer = New Integer(,) {
            {2338, 2340, 2342, 2450, 2452, 2454, 2456, 2458, 2460, 2462, 2464, 2466, 2468, 2470, 2336, 2648, 2650, 2652},
            {2354, 2356, 2358, 2472, 2474, 2476, 2478, 2480, 2482, 2484, 2486, 2488, 2490, 2492, 2352, 2654, 2656, 2658},
            {2346, 2348, 2350, 2494, 2496, 2498, 2500, 2502, 2504, 2506, 2508, 2510, 2512, 2514, 2344, 2660, 2662, 2664},
            {2362, 2364, 2366, 2516, 2518, 2520, 2522, 2524, 2526, 2528, 2530, 2532, 2534, 2536, 2360, 2666, 2668, 2670}
        }
        Dim Peaks() As Integer = {2404, 2406, 2408, 2398, 2400, 2402, 2392, 2394, 2396}

        ' A grouped circuit must start at one of these channels; its position in this list picks
        ' column 14 + position, so a start of 8 gives position 2 and column 16.
        Dim submeters() As Integer = {0, 5, 8, 11}
        Dim cnt As Integer, cntS As Integer

        ' Item2 = 0 reads one channel, with Item1 as its column in ch and Powers and its index in
        ' Idft.
        If CircuitConfig(circuitNumber).Item2 = 0 Then
            cnt = CircuitConfig(circuitNumber).Item1
            myEnergyCircuit(circuitNumber).NetWh = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, ch(0, cnt)))
            myEnergyCircuit(circuitNumber).NetVAh = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, ch(1, cnt)))
            myEnergyCircuit(circuitNumber).NetVARh = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, ch(2, cnt)))
            myEnergyCircuit(circuitNumber).GenWh = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, ch(3, cnt)))
            myEnergyCircuit(circuitNumber).ConWh = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, ch(4, cnt)))
            myEnergyCircuit(circuitNumber).GenVARh = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, ch(5, cnt)))
            myEnergyCircuit(circuitNumber).ConVARh = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, ch(6, cnt)))

            ' Currents
            myEnergyCircuit(circuitNumber).Currents(0) = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, Idft(cnt)))
            myEnergyCircuit(circuitNumber).Current_Names(0) = "I" & (cnt + 1)

            ' Voltages
            If CircuitVoltagePhase(cnt) > 0 Then
                myEnergyCircuit(circuitNumber).Voltages(0) = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, Vdft(CircuitVoltagePhase(cnt) - 1)))
                myEnergyCircuit(circuitNumber).Voltage_Names(0) = "L" & CircuitVoltagePhase(cnt) & "-N"
            Else
                myEnergyCircuit(circuitNumber).Voltage_Names(0) = "---"
            End If
            myEnergyCircuit(circuitNumber).W = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, Powers(0, cnt)))
            myEnergyCircuit(circuitNumber).VA = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, Powers(1, cnt)))
            myEnergyCircuit(circuitNumber).VAR = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, Powers(2, cnt)))
            myEnergyCircuit(circuitNumber).PF = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, Powers(3, cnt)))
        ElseIf CircuitConfig(circuitNumber).Item2 = 3 Then
            cntS = Array.IndexOf(submeters, (CircuitConfig(circuitNumber).Item1))
            myEnergyCircuit(circuitNumber).NetWh = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, ch(0, cntS + 14)))
            myEnergyCircuit(circuitNumber).NetVAh = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, ch(1, cntS + 14)))
            myEnergyCircuit(circuitNumber).NetVARh = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, ch(2, cntS + 14)))
            myEnergyCircuit(circuitNumber).GenWh = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, ch(3, cntS + 14)))
            myEnergyCircuit(circuitNumber).ConWh = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, ch(4, cntS + 14)))
            myEnergyCircuit(circuitNumber).GenVARh = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, ch(5, cntS + 14)))
            myEnergyCircuit(circuitNumber).ConVARh = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, ch(6, cntS + 14)))
            myEnergyCircuit(circuitNumber).W = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, Powers(0, cntS + 14)))
            myEnergyCircuit(circuitNumber).VA = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, Powers(1, cntS + 14)))
            myEnergyCircuit(circuitNumber).VAR = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, Powers(2, cntS + 14)))
            myEnergyCircuit(circuitNumber).PF = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, Powers(3, cntS + 14)))

            ' Load Currents and Voltages
            cnt = CircuitConfig(circuitNumber).Item1
            For i As Integer = 0 To 2
                myEnergyCircuit(circuitNumber).Currents(i) = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, Idft(cnt + i)))
                myEnergyCircuit(circuitNumber).Voltages(i) = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, Vdft(i)))
                myEnergyCircuit(circuitNumber).Current_Names(i) = "I" & (cnt + i + 1)
                myEnergyCircuit(circuitNumber).Voltage_Names(i) = "L" & CircuitVoltagePhase(cnt + i) & "-N"
            Next

        End If

        ' Peaks are read for every circuit, whatever its mode.
        For i As Integer = 0 To UBound(Peaks)
            myEnergyCircuit(circuitNumber).Peaks(i) = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, Peaks(i)))
        Next

    End Sub

    Private Sub btnCircuit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnC1.Click, btnC2.Click, btnC3.Click, btnC5.Click, btnC4.Click, btnC9.Click, btnC8.Click, btnC7.Click, btnC6.Click, btnC14.Click, btnC13.Click, btnC12.Click, btnC11.Click, btnC10.Click
        ' The position of the clicked control in circuitsButtons selects both the circuit data and
        ' the window, so that array and circuitForms must list circuits in the same order.
        Dim index As Integer = Array.IndexOf(circuitsButtons, sender)
        Dim circuitcheckBox As CheckBox = DirectCast(sender, CheckBox)
        Dim circuitForms As Form() = New Form() {Circuit1, Circuit2, Circuit3, Circuit4, Circuit5, Circuit6, Circuit7, Circuit8, Circuit9, Circuit10, Circuit11, Circuit12, Circuit13, Circuit14}

        ' sender is used late-bound here; Checked is read after the click has already toggled it.
        If sender.checked Then
            sender.BackgroundImage = My.Resources.button_dn
            LoadCircuits(CircuitConfigPair, index)
            ' fixScale and noise get defaults only when still zero, so values set elsewhere are
            ' kept.
            If fixScale = 0 Then fixScale = 500
            If noise = 0 Then noise = 5.0 / 10.0
            ' The chosen window is stored in circuitsForms so that unchecking the same control can
            ' dispose it later.
            circuitsForms(index) = circuitForms(index)
            circuitsForms(index).Text = circuitcheckBox.Text
            circuitsForms(index).Show()
        Else : sender.BackgroundImage = My.Resources.button_up
            ' Disposing closes the window; a later check refers to Circuit1…Circuit14 again when
            ' circuitForms is rebuilt at the start of the next click.
            circuitsForms(index).Dispose()
        End If

    End Sub
#End Region

    Private Sub btnPFCorrection_Click(sender As Object, e As EventArgs) Handles btnPFCorrection.Click

    End Sub

    Private Sub startPFCorrection()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally ensures the base form is disposed even if disposing the component list
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
