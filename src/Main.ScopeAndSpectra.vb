' Reads a device's Modbus register image and loads it into shared structures for a commands
' window, a data recorder, a waveform scope, two high-frequency emission views and voltage and
' current harmonic views. Each click handler disables its button, sets a form timer interval,
' prepares a shared structure and loads it from ModbusRegisterArray before showing the form. Every
' register float goes through ModbusGetFloat and then getFloatFromModbusRegister, which turns NaN
' into 0 and rounds to four decimals. The scope and harmonic loaders then choose a plot ceiling
' with roundUpToScaleStep or a unit prefix with setUnits. The scope and HF handlers reset their
' structure first, because the loaders write into arrays sized by that reset.
Imports System.IO
Imports System.Math
Imports System.Net

Imports System.Net.Mail
Imports System.Security.Cryptography


Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "General Variables"
#End Region

#Region "Scope Variables"
#End Region

#Region "HF Harmonic Variables"
#End Region

#Region "Harmonic Variables"
#End Region

#Region "Modbus Register"
    ''' <summary>
    ''' Table of named registers, searched by Name. LoadHarmonics also reads the units of the entry
    ''' right after a start name, so the order of the entries matters.
    ''' </summary>
    Public Shared ModbusNameRegisterTable() As ModbusNameRegister
#End Region

    ''' <summary>
    ''' Clears the previous snapshot and reset result images and shows or hides groups by device
    ''' type and model. It then stacks the visible groups top to bottom, each placed at the previous
    ''' group's Y plus its Height plus FIVE_PIXELS, so each Location must be set after the one it
    ''' depends on.
    ''' </summary>
    Private Sub StartCommandsWindow()
        ' Four bytes hold the two 16-bit registers that each probe request asks for.
        Dim probeBytes(3) As Byte

        ReqHarmonic = True

        With PQubeCommands
            PQubeCommands.pSnap.Image = Nothing
            PQubeCommands.pA1Snap.Image = Nothing
            PQubeCommands.pA2Snap.Image = Nothing
            PQubeCommands.pRPeak.Image = Nothing
            PQubeCommands.pREnergy.Image = Nothing
            PQubeCommands.pRAEnergy.Image = Nothing

            If (iPQubeType = PQubeTypes.PQube1) Then
                .gbProbeA.Visible = False
                .gbProbeB.Visible = False
                .gbSendEmail.Visible = False
                .gbAudit.Visible = False
                .HarmonicGroup.Visible = True
                ' PQube1 chain: snapshot, reset peak, reset energy, reset second energy group,
                ' harmonics, close button.
                .ResetPeakGroup.Location = New Point(.SnapshotGroup.Location.X, .SnapshotGroup.Location.Y + .SnapshotGroup.Height + FIVE_PIXELS)
                .ResetEnergyGroup.Location = New Point(.ResetPeakGroup.Location.X, .ResetPeakGroup.Location.Y + .ResetPeakGroup.Height + FIVE_PIXELS)
                .ResetAnEnergyGroup.Location = New Point(.ResetEnergyGroup.Location.X, .ResetEnergyGroup.Location.Y + .ResetEnergyGroup.Height + FIVE_PIXELS)
                .HarmonicGroup.Location = New Point(.ResetAnEnergyGroup.Location.X, .ResetAnEnergyGroup.Location.Y + .ResetAnEnergyGroup.Height + FIVE_PIXELS)
                ' The close button sits at a fixed X of 110, six pixels below the last visible
                ' group.
                .btnClose.Location = New Point(110, .HarmonicGroup.Location.Y + .HarmonicGroup.Height + 6)
            Else
                .gbProbeA.Visible = True
                .gbSendEmail.Visible = True
                .gbAudit.Visible = False
                .HarmonicGroup.Visible = False
                'Check for 3P2W or 3P3W ENV2-THP

                If (iPQubeModel <> PQubeModels.PQube3_3P2W_M) Then
                    Dim probeBFirmware As Decimal
                    .gbProbeB.Visible = True
                    ' probeBytes is reused for every read; a failed request leaves the label text
                    ' unchanged.
                    If ModbusRequest(READ_HOLDING_REGISTER, 910, 2, probeBytes, True, False, ModbusTransactionIdentifier, 0, 4) Then
                        ' A NaN firmware reading shows as version 0, and other readings show up to
                        ' four decimals.
                        probeBFirmware = Me.getFloatFromModbusRegister(ModbusGetFloat(probeBytes, 0))
                        PQubeCommands.lbFirmwB.Text = "Firmware Version: " & probeBFirmware
                    End If
                    If ModbusRequest(READ_HOLDING_REGISTER, 914, 2, probeBytes, True, False, ModbusTransactionIdentifier, 0, 4) Then
                        PQubeCommands.lbModelB.Text = "Model: ENV2-THP" & ModbusGetString(probeBytes, 0)
                    End If
                    ' The stack starts below probe B here, so the email group must be placed
                    ' before the reset groups that follow it.
                    .gbSendEmail.Location = New Point(.gbProbeB.Location.X, .gbProbeB.Location.Y + .gbProbeB.Height + FIVE_PIXELS)
                    .ResetPeakGroup.Location = New Point(.gbSendEmail.Location.X, .gbSendEmail.Location.Y + .gbSendEmail.Height + FIVE_PIXELS)
                    .ResetEnergyGroup.Location = New Point(.ResetPeakGroup.Location.X, .ResetPeakGroup.Location.Y + .ResetPeakGroup.Height + FIVE_PIXELS)
                    .ResetAnEnergyGroup.Location = New Point(.ResetEnergyGroup.Location.X, .ResetEnergyGroup.Location.Y + .ResetEnergyGroup.Height + FIVE_PIXELS)
                    .btnClose.Location = New Point(110, .ResetAnEnergyGroup.Location.Y + .ResetAnEnergyGroup.Height + 6)

                Else
                    .gbProbeB.Visible = False
                    .ResetAnEnergyGroup.Visible = False
                    .gbSendEmail.Location = New Point(.gbProbeA.Location.X, .gbProbeA.Location.Y + .gbProbeA.Height + FIVE_PIXELS)
                    .ResetPeakGroup.Location = New Point(.gbSendEmail.Location.X, .gbSendEmail.Location.Y + .gbSendEmail.Height + FIVE_PIXELS)
                    .ResetEnergyGroup.Location = New Point(.ResetPeakGroup.Location.X, .ResetPeakGroup.Location.Y + .ResetPeakGroup.Height + FIVE_PIXELS)
                    .btnClose.Location = New Point(110, .ResetEnergyGroup.Location.Y + .ResetEnergyGroup.Height + 6)
                End If

                Dim probeAFirmware As Decimal
                ' Probe A firmware (908) and model (912) are read for every non-PQube1 device,
                ' after the layout is set.
                If ModbusRequest(READ_HOLDING_REGISTER, 908, 2, probeBytes, True, False, ModbusTransactionIdentifier, 0, 4) Then
                    probeAFirmware = Me.getFloatFromModbusRegister(ModbusGetFloat(probeBytes, 0))
                    PQubeCommands.lbFirmwA.Text = "Firmware Version: " & probeAFirmware
                End If
                If ModbusRequest(READ_HOLDING_REGISTER, 912, 2, probeBytes, True, False, ModbusTransactionIdentifier, 0, 4) Then
                    PQubeCommands.lbModelA.Text = "Model: ENV2-THP" & ModbusGetString(probeBytes, 0)
                End If
            End If
            ' The window height follows the bottom of the close button plus 50 pixels, so it fits
            ' whichever branch was taken.
            .Height = .btnClose.Location.Y + .btnClose.Height + 50
        End With
    End Sub

    ''' <summary>
    ''' Caps DataRecorderList at 100 names. MeterCount is the room left, and up to seven meter
    ''' selections (indices 0 to 6) are appended to both the list box and DataRecorderList. Example:
    ''' with 98 names listed, at most two are added before the loop exits.
    ''' </summary>
    Private Sub btnRecorder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecorder.Click
        Dim MeterRegister As Integer
        Dim DataIndex As Integer
        Dim MeterCount As Integer = 100 - DataRecorderList.Count
        With DataRecorder
            .FilePath.Text = System.IO.Path.GetFileName(DataRecordFile)
            .ListOfMeters.Items.Clear()
            .ListOfMeters.Items.AddRange(DataRecorderList.ToArray)
            For i = 0 To 6
                If MeterCount > 0 Then
                    ' A result of -1 means the meter slot has no table entry, so that slot is
                    ' skipped without using up any room.
                    MeterRegister = MeterIndexToRegister(MeterListIndex(i))
                    If (MeterRegister <> -1) Then
                        ' The list box was just filled from DataRecorderList, so this name check
                        ' keeps both lists free of duplicates.
                        DataIndex = .ListOfMeters.Items.IndexOf(ModbusNameRegisterTable(MeterRegister).Name)
                        If (DataIndex = -1) Then
                            .ListOfMeters.Items.Add(ModbusNameRegisterTable(MeterRegister).Name)
                            DataRecorderList.Add(ModbusNameRegisterTable(MeterRegister).Name)
                            MeterCount -= 1
                        End If
                    End If
                Else
                    Exit For
                End If
            Next
            .Text = btnRecorder.Text & " " & IPAddress.Text
            isRecorderOpen = True

            ' Start is enabled only when there is something to record and Stop is not enabled,
            ' meaning no recording is running.
            If ((DataRecorderList.Count > 0) And Not .StopRecordButton.Enabled) Then
                .StartRecordButton.Enabled = True
            End If
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Resets a scope structure. MagPoints holds 96 entries, which bounds phases times
    ''' CURV_POINTS_PER_CYCLE in LoadScopePoints. PeakValue starts at 1, so the plot scale never
    ''' falls below 1, and Nominal starts at 1 until selectNominals sets it.
    ''' </summary>
    Private Sub initializeScope(ByRef ScopeParam As ScopeParam)
        With ScopeParam
            ReDim .MagPoints(95)
            System.Array.Clear(.MagPoints, 0, .MagPoints.Length)
            ReDim .RMS(2)
            System.Array.Clear(.RMS, 0, .RMS.Length)
            .Units = ""
            .PeakValue = 1
            .Prefix = 0
            .Nominal = 1
            ReDim .Labels(2)
            System.Array.Clear(.Labels, 0, .Labels.Length)
            ReDim .VectorMag(2)
            System.Array.Clear(.VectorMag, 0, .VectorMag.Length)
            ReDim .VectorAng(2)
            System.Array.Clear(.VectorAng, 0, .VectorAng.Length)
        End With
    End Sub

    ''' <summary>
    ''' Fills one scope structure from the register image. Register arguments are word offsets, and
    ''' each float spans two registers, so consecutive phases sit 2 apart. For 1P3W and 3P4W,
    ''' voltage RMS is read 6 registers later (three floats on), while current is not shifted.
    ''' </summary>
    Private Sub LoadScopePoints(ByVal ScopeRegister As Integer, ByVal RMSRegister As Integer, ByVal VectorRegister As Integer, ByVal unitType As String, ByRef myParam As ScopeParam)

        Dim phases As Integer = 0
        Dim incrementRegister As Integer = 0

        ' The phase count drives both loops below. N_A and any unlisted configuration leave phases
        ' at 0, so no points or vectors are read.
        Select Case myPowerConfig
            Case PQube2Configuration.PQube1P2W, PQube3Configuration.PQube3_1P2W
                phases = 1
                myParam.RMS(PHASE_A) = Me.getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, RMSRegister))
            Case PQube2Configuration.PQube1P3W, PQube3Configuration.PQube3_1P3W
                phases = 1
                If unitType = "V" Then incrementRegister = 6
                myParam.RMS(PHASE_A) = Me.getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, RMSRegister + incrementRegister))
            Case PQube2Configuration.PQube3P2W, PQube3Configuration.PQube3_3P2W
                phases = 2
                myParam.RMS(PHASE_A) = Me.getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, RMSRegister))
                myParam.RMS(PHASE_B) = Me.getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, RMSRegister + 2))
            Case PQube2Configuration.PQube3P3W, PQube3Configuration.PQube3_3P3W, PQube2Configuration.PQube1P1P3W
                phases = 3
                myParam.RMS(PHASE_A) = Me.getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, RMSRegister))
                myParam.RMS(PHASE_B) = Me.getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, RMSRegister + 2))
                myParam.RMS(PHASE_C) = Me.getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, RMSRegister + 4))
            Case PQube2Configuration.PQube3P4W, PQube3Configuration.PQube3_3P4W
                phases = 3
                If unitType = "V" Then incrementRegister = 6
                myParam.RMS(PHASE_A) = Me.getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, RMSRegister + incrementRegister))
                myParam.RMS(PHASE_B) = Me.getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, RMSRegister + incrementRegister + 2))
                myParam.RMS(PHASE_C) = Me.getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, RMSRegister + incrementRegister + 4))
            Case PhaseLabelConfig.N_A
                phases = 0
            Case Else
        End Select

        ' Samples for all phases are consecutive floats from ScopeRegister. For example, three
        ' phases read 3 * CURV_POINTS_PER_CYCLE floats.
        Dim total As Integer = (phases * CURV_POINTS_PER_CYCLE) - 1
        For i = 0 To total
            myParam.MagPoints(i) = Me.getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, ScopeRegister + 2 * i))
            ' PeakValue only grows from its starting value of 1, and negative samples never raise
            ' it.
            If (myParam.MagPoints(i) > myParam.PeakValue) Then
                myParam.PeakValue = myParam.MagPoints(i)
            End If
        Next


        total = (phases - 1)
        For i = 0 To total
            ' Vector magnitudes sit at VectorRegister + 0, 2 and 4, and their angles sit 6
            ' registers further on, right after the three magnitudes.
            myParam.VectorMag(i) = Me.getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, VectorRegister + i * 2))
            myParam.VectorAng(i) = Me.getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, VectorRegister + i * 2 + 6))
        Next

        ' Example: a peak of 37.2 becomes a plot ceiling of 50.
        myParam.PeakValue = roundUpToScaleStep(myParam.PeakValue)
        ' Units and prefix come from the nominal value, not from the measured peak.
        Call setUnits(myParam.Prefix, myParam.Units, unitType, myParam.Nominal)

    End Sub

    ''' <summary>
    ''' Passes the nominal value with a band of 95% to 110% of it to Meter_Scaling, which returns a
    ''' prefix index by reference. For example, nominal 480 gives a band of 456 to 528. The units
    ''' string is the prefix text for that index followed by unitType.
    ''' </summary>
    Private Sub setUnits(ByRef prefix As String, ByRef units As String, ByVal unitType As String, ByVal nominalValue As Decimal)
        Dim myValue As Single
        Dim myPrefix As Integer
        Dim myLVal As Single
        Dim myHVal As Single

        myValue = CSng(nominalValue)
        myPrefix = CInt(prefix)
        myLVal = CSng(nominalValue * 0.95)
        myHVal = CSng(nominalValue * 1.1)
        Meter_Scaling(myValue, myPrefix, myLVal, myHVal)
        prefix = myPrefix
        units = UnitPrefix(CInt(prefix)) & unitType
    End Sub

    ''' <summary>
    ''' NaN becomes 0. Any other value is rounded to four decimals with Math.Round's default
    ''' banker's rounding, so 1.23456 becomes 1.2346.
    ''' </summary>
    Private Function getFloatFromModbusRegister(ByVal result As Single) As Decimal

        If Single.IsNaN(result) Then
            getFloatFromModbusRegister = 0
        Else
            getFloatFromModbusRegister = CDec(Math.Round(CDbl(result), 4))
        End If

    End Function

    ''' <summary>
    ''' Returns the smallest value in the 1, 2, 5, 10, 20, 50 series that is at least peakVal.
    ''' Example: 37.2 is checked against 1, 2, 5, 10, 20 and then 50, which is returned. A peak of 0
    ''' or below returns 1, and a peak above 50,000,000 falls through to 1.
    ''' </summary>
    Private Function roundUpToScaleStep(ByVal peakVal As Decimal) As Decimal

        Dim multiplier As Integer = 1
        Dim fvalue As Integer() = {1, 2, 5}
        ' The last multiplier checked is 10,000,000, so the largest candidate is 50,000,000, which
        ' still fits in an Integer.
        Do While (multiplier <= 10000000)
            For i = 0 To UBound(fvalue)
                If multiplier * fvalue(i) >= peakVal Then
                    roundUpToScaleStep = multiplier * fvalue(i)
                    Return roundUpToScaleStep
                End If
            Next
            multiplier *= 10
        Loop
        roundUpToScaleStep = 1
        Return roundUpToScaleStep

    End Function

    ''' <summary>
    ''' The order matters here. Both structures are reset, selectNominals then fills Labels and
    ''' Nominal into the freshly sized arrays, and the loads last, because setUnits reads Nominal.
    ''' Voltage uses waveform 334, RMS 308 and vectors 323; current uses 1528, 1500 and 1516.
    ''' </summary>
    Private Sub OpenScope_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScope.Click

        btnScope.Enabled = False
        With Scope
            ' The control form's text is in seconds and must parse as a number. It is multiplied
            ' by MS_PER_SEC to get the timer interval.
            .ScopeTimer.Interval = CInt(CDbl(ControlForm.TimerTickInterval.Text) * MS_PER_SEC)

            initializeScope(Voltage)
            initializeScope(Current)
            selectNominals(myPowerConfig)

            LoadScopePoints(334, 308, 322, "V", Voltage)

            LoadScopePoints(1528, 1500, 1516, CurrentUnit, Current)

            .Text = GetTranslation("Scope")
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Only the listed configurations set the voltage nominal and labels. Any other configuration
    ''' keeps the Nominal of 1 and the cleared labels from initializeScope. The current nominal and
    ''' labels are set in every case.
    ''' </summary>
    Private Sub selectNominals(ByVal powerConfig As Integer)
        If (powerConfig = PQube2Configuration.PQube1P2W Or powerConfig = PQube2Configuration.PQube3P2W Or powerConfig = PQube2Configuration.PQube3P3W) Then
            Voltage.Nominal = CDec(Main.NominalLN)
            Voltage.Labels(PHASE_A) = "L1-N"
            Voltage.Labels(PHASE_B) = "L2-N"
            Voltage.Labels(PHASE_C) = "L3-N"
        ElseIf (powerConfig = PQube2Configuration.PQube1P3W Or powerConfig = PQube2Configuration.PQube3P4W Or powerConfig = PQube2Configuration.PQube1P1P3W) Then
            Voltage.Nominal = CDec(Main.NominalLL)
            Voltage.Labels(PHASE_A) = "L1-L2"
            Voltage.Labels(PHASE_B) = "L2-L3"
            Voltage.Labels(PHASE_C) = "L3-L1"
        End If

        Current.Nominal = CDec(Main.NominalCur)
        Current.Labels(PHASE_A) = "L1"
        Current.Labels(PHASE_B) = "L2"
        Current.Labels(PHASE_C) = "L3"

    End Sub

    'HF Emmision Functions
    Private Sub initializeHF(ByRef HFRange As HFEmissions, ByVal count As Integer, ByVal phases As Integer)
        With HFRange
            ' Counts holds every phase's readings, and Bins holds one phase's frequencies.
            ' Example: 108 counts over 3 phases give 36 bins, and 288 over 4 give 72.
            ReDim .Counts(count - 1)
            ReDim .Bins((count / phases) - 1)
            .maxVals = ""
        End With
    End Sub

    Private Sub LoadHFPoints(ByVal startRegName As String, ByVal startFreq As Integer, ByVal increments As Decimal, ByVal phases As Integer, ByRef myParam As HFEmissions)

        ' The start name must be in the table. The readings are then the consecutive floats that
        ' follow its register.
        Dim tempIndex As Integer = Array.FindIndex(ModbusNameRegisterTable, Function(a) a.Name = startRegName)
        Dim tempReg As Integer = ModbusNameRegisterTable(tempIndex).Register
        Dim tempCount As Integer = UBound(myParam.Counts)
        Dim mVal As Decimal
        Dim mFreq As Decimal
        Dim phaseName As String() = {"L1-E", "L2-E", "L3-E", "N-E"}
        Dim maxIndex As Integer

        For i = 0 To tempCount

            ' Bins are filled only from the first phase's block, since all phases share the same
            ' frequencies. Example for 2 to 9 kHz: bin i is 2 + 0.2 * i, from 2.0 up to 9.0.
            If i < ((tempCount + 1) / phases) Then
                myParam.Bins(i) = startFreq + (i * increments)
            End If
            myParam.Counts(i) = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, tempReg + (i * 2)))
        Next


        ' Only this exact start name uses the three-phase 2 to 9 kHz layout. Any other name is
        ' read with the four-phase 8 to 150 kHz layout.
        If startRegName = "L1 Conducted Emissions 2000Hz" Then

            Me.Calculate_2_9(myParam, mFreq, mVal, maxIndex)

        Else
            Me.Calculate_8_150(myParam, mFreq, mVal, maxIndex)
        End If


        ' Index 3 (N-E) is reachable only from the 4-phase range. A zero magnitude or frequency
        ' prints as "--.--" through formatTwoDecimals.
        myParam.maxVals = formatTwoDecimals(mVal) & "V @ " & formatTwoDecimals(mFreq) & "kHz " & "(" & phaseName(maxIndex) & ")"

    End Sub

    ''' <summary>
    ''' Formats with the F2 pattern, so 3.456 becomes 3.46. Negative values are formatted as well;
    ''' only exactly 0 gets the placeholder.
    ''' </summary>
    Private Function formatTwoDecimals(ByVal value As Double)

        Dim str As String = "--.--"

        If Not (value = 0) Then str = Format(value, "F2")

        Return str
    End Function

    ''' <summary>
    ''' Finds the largest count across all three phases. The strict greater-than means a tie keeps
    ''' the earliest index, which is the lowest phase and then the lowest frequency.
    ''' </summary>
    Private Sub Calculate_2_9(ByVal myParam As HFEmissions, ByRef freq As Decimal, ByRef mag As Decimal, ByRef phase As Integer)

        Dim max As Decimal = 0
        Dim maxIndex As Integer

        ' The bound 107 must equal the count given to initializeHF minus one. If no count is above
        ' 0, maxIndex stays 0 and the result reads L1-E at 2 kHz with magnitude 0.
        For i = 0 To 107
            If myParam.Counts(i) > max Then
                max = myParam.Counts(i)
                maxIndex = i
            End If
        Next

        ' Counts hold 3 phases of 36 bins each. Example: maxIndex 40 gives phase 1 (L2-E) and bin 4,
        ' so 2 + 4 * 0.2 = 2.8 kHz.
        phase = CInt(Math.Floor(maxIndex / 36))
        freq = 2 + ((maxIndex Mod 36) * CDec(0.2))
        mag = max

    End Sub

    ''' <summary>
    ''' Same search over 288 counts, which is 4 phases of 72. The last bin of a phase is 8 + 71 * 2
    ''' = 150 kHz, and ties keep the earliest index.
    ''' </summary>
    Private Sub Calculate_8_150(ByVal myParam As HFEmissions, ByRef freq As Integer, ByRef mag As Decimal, ByRef phase As Integer)

        Dim max As Decimal = 0
        Dim maxIndex As Integer

        For i = 0 To 287
            If myParam.Counts(i) > max Then
                max = myParam.Counts(i)
                maxIndex = i
            End If
        Next


        ' Counts hold 4 phases of 72 bins at 2 kHz steps. Example: maxIndex 150 gives phase 2 (L3-E)
        ' and bin 6, so 8 + 6 * 2 = 20 kHz.
        phase = CInt(Math.Floor(maxIndex / 72))
        freq = 8 + ((maxIndex Mod 72) * 2)
        mag = max
    End Sub

    Private Sub btnHF2_9k_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHF2_9k.Click
        btnHF2_9k.Enabled = False

        With HF_2_9kHz
            ' The interval is computed from the control's value before its text is replaced from
            ' DataRecorder below.
            .HFTimer.Interval = CInt(CDbl(.TimerTickInterval.Value) * MS_PER_SEC)
            ' 108 is 3 phases of 36 bins, which matches the 107 bound in Calculate_2_9.
            initializeHF(hf2_9k, 108, PHASES_3)
            LoadHFPoints("L1 Conducted Emissions 2000Hz", 2, CDec(0.2), PHASES_3, hf2_9k)
            .TimerTickInterval.Text = DataRecorder.TimerTickInterval.Text
            .Show()
        End With
    End Sub


    Private Sub btnHF8_150k_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHF8_150k.Click

        ' Allowed for firmware 3.9 revision 7 or later, 3.10 or later, or any major above 3.
        If (PQubeMajorVersion = 3 And PQubeMinorVersion = 9 And PQubeRevision >= 7) Or (PQubeMajorVersion >= 3 And PQubeMinorVersion > 9) Or PQubeMajorVersion > 3 Then
            btnHF8_150k.Enabled = False
            With HF_8_150kHz

                ' The tick is forced to one second before the interval is read from the control.
                .TimerTickInterval.Text = "1"
                .HFTimer.Interval = CInt(.TimerTickInterval.Value * MS_PER_SEC)
                initializeHF(hf8_150k, 288, PHASES_4)
                LoadHFPoints("L1 Conducted Emissions 8K", 8, CDec(2), PHASES_4, hf8_150k)
                .Show()
            End With

        Else
            MessageBox.Show("PQube3 firmware update required.")
        End If
        ' The counter is reset whether or not the window opened.
        hf_8_150kCounterTimer = 0
    End Sub

    ''' <summary>
    ''' Any change to the button's visibility restarts the 8 to 150 kHz counter.
    ''' </summary>
    Private Sub btnHF8_150k_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHF8_150k.VisibleChanged
        hf_8_150kCounterTimer = 0
    End Sub

#Region "Harmonic Functions"

    ''' <summary>
    ''' Bins gets one harmonic order for each third of count, and Counts gets every reading.
    ''' maxValue starts at 1, so the scale never falls below 1.
    ''' </summary>
    Private Sub initializeHarmonics(ByRef myParam As HarmPoints, ByVal count As Integer)
        With myParam
            ReDim .Bins((count / 3) - 1)
            ReDim .Counts(count - 1)
            .prefix = PowerPrefix.PREFIX_NONE
            .maxValue = 1
        End With

    End Sub

    ''' <summary>
    ''' LoadHarmonics sizes nothing and reads as many floats as Counts already holds. Units come
    ''' from the table entry after the start name, with "-V" and "-A" read as "V" and "A". maxValue
    ''' is tracked across all three phases and, unless the unit is "%", is used as the nominal for
    ''' setUnits.
    ''' </summary>
    Private Sub LoadHarmonics(ByVal startReg As String, ByRef myParam As HarmPoints)

        Dim count As Integer = UBound(myParam.Counts) + 1
        Dim tempIndex As Integer = Array.FindIndex(ModbusNameRegisterTable, Function(a) a.Name = startReg)
        Dim tempReg As Integer = ModbusNameRegisterTable(tempIndex).Register
        myParam.unit = ModbusNameRegisterTable(tempIndex + 1).Units

        Select Case ModbusNameRegisterTable(tempIndex + 1).Units
            Case "V", "-V"
                myParam.unit = "V"
            Case "A", "-A"
                myParam.unit = "A"
            Case Else
        End Select

        Dim i As Integer
        For i = 0 To count - 1

            ' For a count of 3n, Bins holds the harmonic orders 1 to n, shared by the three
            ' phases.
            If i < (count / 3) Then
                myParam.Bins(i) = i + 1
            End If

            myParam.Counts(i) = getFloatFromModbusRegister(ModbusGetFloat(ModbusRegisterArray, tempReg + (2 * i)))

            If myParam.Counts(i) > myParam.maxValue Then  'Check for maxValue
                myParam.maxValue = myParam.Counts(i)
            End If
        Next

        If Not (myParam.unit = "%") Then
            ' unit is passed both as the base unit and as the output, and it is reloaded from the
            ' table on each call, so repeated loads do not stack prefixes.
            Call setUnits(myParam.prefix, myParam.unit, myParam.unit, myParam.maxValue)
        End If
    End Sub

    ''' <summary>
    ''' voltHarm.Counts must already have its size, because LoadHarmonics reads that many registers.
    ''' </summary>
    Private Sub btnVHarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVHarm.Click

        btnVHarm.Enabled = False
        With Voltage_Harmonics
            .HarmonicTimer.Interval = CInt(.TimerTickInterval.Value * MS_PER_SEC)
            LoadHarmonics("L1 Voltage Harmonic H1", voltHarm)
            .Show()
        End With

    End Sub

    ''' <summary>
    ''' currHarm.Counts must already have its size, because LoadHarmonics reads that many registers.
    ''' </summary>
    Private Sub btnIHarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIHarm.Click

        btnIHarm.Enabled = False
        With Current_Harmonics
            .HarmonicTimer.Interval = CInt(.TimerTickInterval.Value * MS_PER_SEC)
            LoadHarmonics("L1 Current Harmonic H1", currHarm)
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Sizes 9 powers, 6 voltages and 6 currents. ReDim without Preserve discards any earlier
    ''' values.
    ''' </summary>
    Private Sub initializeDualPower(ByRef myParam As Powers)
        ReDim myParam.myPowers(8)
        ReDim myParam.myVoltages(5)
        ReDim myParam.myCurrents(5)
    End Sub

#End Region


End Class
