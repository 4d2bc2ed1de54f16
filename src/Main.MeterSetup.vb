' Prepares the form's live meters once a PQube device answers over Modbus. InitMeters reads the
' identity and nominal registers, works out version, type and model, sizes each register bank, and
' sets up the shared ModbusNameRegisterTable. It does this through changeMeterNames and the
' power-reduction toggles, and then through PopulateMeters, which filters the table into the
' selectable meter list and calls changeMeterUnits on each accepted entry. Results pass between
' methods through form fields such as PQubeVersion, PQubeRevision, VFDMode,
' NumberOfRegistersPerBank and MeterIndexToRegister. Table edits must happen before PopulateMeters
' runs, because it reads them. StopMeters clears the per-meter controls again.
Imports System.IO
Imports System.Threading
Imports System.Math

Imports System.Net.Sockets

Imports System.Web.Script.Serialization

Partial Public Class Main
    Inherits Form

    ''' <summary>
    ''' modbusErr comes back as ModbusInitError if the version reads as 0.0, and is left as is if
    ''' the first read aborts. For 3.6+ firmware it is forced to 0 after the model reads. Otherwise
    ''' it holds whatever the last ModbusRequest left there.
    ''' </summary>
    Private Sub InitMeters(ByRef modbusErr As Integer)

        Dim ValueListWidth(UBound(ModbusNameRegisterTable) - LBound(ModbusNameRegisterTable)) As String
        Dim ValueListOrg() As String

        Dim x As Integer
        Dim t As Integer = 0
        ' One 57-byte buffer is reused by every request here. The largest read is 28 registers at
        ' 1029, which is 56 bytes, and each read overwrites what the previous one left.
        Dim RegisterBytes() As Byte = New Byte(56) {}

        Dim VHUnits As Integer = 0
        Dim NewIsPQube As Integer = 0

        ' Indexed by the model code read from register 1057. Entries 0 to 8 are appended to "PQube
        ' 3" for the label, while the Edge entry is shown on its own.
        Dim modelTypeString() As String = {"", "e", "v", " 4-20mA", "vr", "r", "lv", "x", "lvx", "PQ Edge"}

        'wipe out the register array....we will repopulate it based on the version discovered on this meter
        'modbusRegister structure is not stored as part of a meter class for the sake of serialization of the class to and from the app.ini file
        Array.Clear(ModbusRegisterArray, 0, ModbusRegisterArray.Length)
        CircuitConfigPair.Clear()
        NumberOfCircuits = 0

        ' 255 matches neither circuit config tested later (0 or 3), and a voltage phase of 0
        ' disables a circuit. If the circuit read fails, no circuit is enabled.
        For x = 0 To UBound(CircuitPhaseConfig)
            CircuitPhaseConfig(x) = 255
            CircuitVoltagePhase(x) = 0
        Next x

        LogForm.AppendToLog("ModbusStream: " & ModbusStream.ToString)

        ' Blocks the calling thread in 100 ms sleeps until the lockout flag drops, so this request
        ' does not interleave with another Modbus transaction.
        While ModbusNetworkLockout
            Thread.Sleep(100)
        End While

        ' In the 25-register reply, shorts 0 to 3 are major, minor, revision and build, floats
        ' start at 4, 6, 8, 12 and 20, and shorts sit at 22 and 24.
        If ModbusRequest(READ_HOLDING_REGISTER, 1000, 25, RegisterBytes, True, False, ModbusTransactionIdentifier, modbusErr, 4) Then

            ' Firmware 1.3 with a build below 2022 is flagged. The flag later keeps the harmonic
            ' controls disabled even though the version is above 1.3.
            If ModbusGetShort(RegisterBytes, 0) = 1 And ModbusGetShort(RegisterBytes, 1) = 3 And ModbusGetShort(RegisterBytes, 3) < 2022 Then
                NominalBug = True
            Else
                NominalBug = False
            End If

            'we have at least some modbus comms at this point
            PQubeMajorVersion = ModbusGetShort(RegisterBytes, 0)
            PQubeMinorVersion = ModbusGetShort(RegisterBytes, 1)
            PQubeRevision = ModbusGetShort(RegisterBytes, 2)
            PQubeBuildNumber = ModbusGetShort(RegisterBytes, 3)

            ' A minor of 3 with a major above 9 and a build below 5000 is treated as classic 1.3.
            ' For example, 10.3.2 build 100 becomes 1.3.0.
            If PQubeMinorVersion = 3 And PQubeMajorVersion > 9 And PQubeBuildNumber < 5000 Then
                PQubeMajorVersion = 1
                PQubeRevision = 0
            End If

            'Main version
            PQubeVersion = CSng(PQubeMajorVersion + (PQubeMinorVersion / 10))
            'Version & Revision
            lbPQubeVersion.Text = GetTranslation("Device Version") & ": " & PQubeMajorVersion.ToString & "." & PQubeMinorVersion.ToString & "." & PQubeRevision.ToString

            lbPQubeType.ForeColor = Color.Black
            ' PQubeVersion is major plus minor/10, so 3 and 6 give 3.6. It is 0.0 only when both
            ' read as zero, which is the only case treated as an unknown device.
            If PQubeVersion = 0.0 Then
                'no idea which version of PQube this is
                modbusErr = ModbusError.ModbusInitError
                LogForm.AppendToLog(GetTranslation("Unable to get PQube Version"))
                Exit Sub
            ElseIf PQubeVersion >= 3.0 Then
                'used for choosing firmware
                If PQubeMinorVersion >= 3 Then
                    iPQubeType = PQubeTypes.PQube3
                    NewIsPQube = 1
                Else
                    iPQubeType = PQubeTypes.PQube1
                End If
                ' Any 3.x device gets the "PQube 3" label. iPQubeType still splits them by minor
                ' (3 or higher is PQube3), and it later decides firmware choice, list refills and
                ' which groups are enabled.
                lbPQubeType.Text = GetTranslation("Device type") & ": " & GetTranslation("PQube 3")
            Else
                'used for choosing firmware
                iPQubeType = PQubeTypes.PQube1
                lbPQubeType.Text = GetTranslation("Device type") & ": " & GetTranslation("PQube Classic")
            End If

            NominalLN = ModbusGetFloat(RegisterBytes, 4)
            NominalLL = ModbusGetFloat(RegisterBytes, 6)
            ' A zero divisor keeps the float at 20 unscaled. Otherwise it is divided, so 100 at
            ' offset 20 and 5 at offset 12 give NominalCur 20.
            If ModbusGetFloat(RegisterBytes, 12) = 0 Then
                NominalCur = ModbusGetFloat(RegisterBytes, 20)
            Else
                NominalCur = ModbusGetFloat(RegisterBytes, 20) / ModbusGetFloat(RegisterBytes, 12)
            End If
            NominalFreq = ModbusGetFloat(RegisterBytes, 8)

            NMinutes = ModbusGetShort(RegisterBytes, 24)
            myPowerConfig = ModbusGetShort(RegisterBytes, 22)
        Else
            ' On an abort the form is left as it was. On any other failure the device is assumed
            ' to be classic 1.3 with no nominals, and those zeros become 0.1 just below.
            If modbusErr = ModbusError.ModbusInitAbort Then
                Exit Sub
            Else
                PQubeMajorVersion = 1
                PQubeMinorVersion = 3
                PQubeRevision = 0
                PQubeBuildNumber = 0
                PQubeVersion = 1.3F
                iPQubeType = PQubeTypes.PQube1
                lbPQubeVersion.Text = GetTranslation("Device Version") & ": -.-.-"
                NominalLN = 0.0F
                NominalLL = 0.0F
                NominalCur = 0.0F
                NominalFreq = 0.0F
                NMinutes = 0
                myPowerConfig = 0
            End If

        End If

        'Check to see if something went wrong with receiving nominals and set a minimum value so the program doesn't have a Div by 0 error
        If NominalLN = 0.0F Then
            NominalLN = 0.1F
        End If
        If NominalLL = 0.0F Then
            NominalLL = 0.1F
        End If
        If NominalCur = 0.0F Then
            NominalCur = 0.1F
        End If
        If NominalFreq = 0.0F Then
            NominalFreq = 0.1F
        End If

        If PQubeVersion >= 3.0 Then
            'Get the device's Voltage/Current base Units
            If ModbusRequest(READ_HOLDING_REGISTER, 1028, 1, RegisterBytes, True, False, ModbusTransactionIdentifier, modbusErr, 4) Then
                ' VHUnits stays 0 (volts) when the device is older than 3.0 or the read fails.
                ' changeMeterUnits treats any nonzero value as percent.
                VHUnits = ModbusGetShort(RegisterBytes, 0)
            End If
        End If

        'Add the check to figure out what type of PQube is being connected here
        iPQubeModel = PQUBE3_BASE
        If PQubeMajorVersion >= 3 Then
            If PQubeMinorVersion >= 6 Then
                ' The model code is read only from 3.6 on. Older 3.x devices keep PQUBE3_BASE and
                ' the NewIsPQube value picked from the type above.
                If ModbusRequest(READ_HOLDING_REGISTER, 1057, 1, RegisterBytes, True, False, ModbusTransactionIdentifier, modbusErr, 4) Then
                    iPQubeModel = ModbusGetShort(RegisterBytes, 0)
                    If iPQubeModel > UBound(modelTypeString) Then
                        iPQubeModel = PQUBE3_BASE
                    End If
                    ' NewIsPQube is the model tier PopulateMeters filters on: 1 for base and
                    ' 4-20mA, 2 for the 3e, 3 for Edge, and 0 for the remaining models.
                    If iPQubeModel = PQUBE3_BASE OrElse iPQubeModel = PQUBE3_420OUT Then
                        NewIsPQube = 1
                    ElseIf iPQubeModel = PQUBE3_E Then
                        NewIsPQube = 2
                    ElseIf iPQubeModel = PQUBE_EDGE Then
                        NewIsPQube = 3
                    Else
                        NewIsPQube = 0
                    End If
                End If
                If iPQubeModel <> PQUBE_EDGE Then
                    ' iPQubeModel indexes modelTypeString; a code above 9 was read as 0.
                    lbPQubeType.Text = GetTranslation("Device type") & ": PQube 3" & modelTypeString(iPQubeModel)
                Else
                    lbPQubeVersion.Text = GetTranslation("Device Version") & ": " & PQubeMajorVersion.ToString & "." & PQubeMinorVersion.ToString & "." & PQubeRevision.ToString
                    ' Edge devices show only the Edge name as the type, with no "PQube 3" prefix.
                    lbPQubeType.Text = modelTypeString(iPQubeModel)
                End If
                If modbusErr = ModbusError.ModbusOutOfRangeException Then
                    modbusErr = ModbusError.ModbusUserConfig
                End If
                ' VFDMode, curHUnit and tempUnit are set only when their read succeeds, so on
                ' older firmware or a failed read they keep their earlier values.
                If PQubeMajorVersion >= 3 Then
                    If (PQubeMinorVersion >= 8) Then
                        'check for a VFD-mode PQube
                        If ModbusRequest(READ_HOLDING_REGISTER, 1058, 1, RegisterBytes, True, False, ModbusTransactionIdentifier, modbusErr, 4) Then
                            VFDMode = ModbusGetShort(RegisterBytes, 0)
                        End If
                        'get the IEEE 519-17 harmonic units
                        If ModbusRequest(READ_HOLDING_REGISTER, 1059, 1, RegisterBytes, True, False, ModbusTransactionIdentifier, modbusErr, 4) Then
                            curHUnit = ModbusGetShort(RegisterBytes, 0)
                        End If
                    End If
                End If
                If PQubeMajorVersion >= 3 Then
                    If (PQubeMinorVersion >= 9) Then
                        'get temp unit type
                        If ModbusRequest(READ_HOLDING_REGISTER, 1060, 1, RegisterBytes, True, False, ModbusTransactionIdentifier, modbusErr, 4) Then
                            tempUnit = ModbusGetShort(RegisterBytes, 0)
                        End If
                    End If
                End If
                ' Clearing the error here means failed optional reads in this block do not count
                ' against the connection.
                modbusErr = 0
            End If
        End If

        ' BanksRead takes the PQubeTypes value itself, not a count.
        BanksRead = iPQubeType


        'Match the number of registers in each register bank for each PQube version
        NumberOfRegistersPerBank(1) = 0
        NumberOfRegistersPerBank(2) = 0
        NumberOfRegistersPerBank(3) = 0
        If (PQubeMajorVersion >= 3) AndAlso (PQubeMinorVersion >= 3) Then
            ' 108 * 2 + 26 = 242, the same bank 0 size used for classic firmware above 1.4.
            NumberOfRegistersPerBank(0) = 108 * 2 + 26
            NumberOfRegistersPerBank(1) = 860
            If (PQubeMinorVersion = 3) Then
                'eGo
                NumberOfRegistersPerBank(2) = (364 * 2) + (35 * 6) 'First 18 Waveform
                ' 364 * 2 + 35 * 6 = 938 for bank 2. Bank 3 depends on revision: 4 or less gives
                ' 916, 5 gives 972 and 6 gives 978. A later revision keeps the 0 set above.
                If (PQubeRevision <= 4) Then
                    'eGo (firmware <= 1.09)
                    NumberOfRegistersPerBank(3) = 916 'Second 18 Waveform + Harmonic
                ElseIf (PQubeRevision = 5) Then
                    'eGo (firmware 1.09_Final)
                    NumberOfRegistersPerBank(3) = 972 'Second 18 Waveform + Harmonic
                ElseIf (PQubeRevision = 6) Then
                    NumberOfRegistersPerBank(3) = 978 'Second 18 Waveform + Harmonic
                End If

            ElseIf (PQubeMinorVersion = 4) Then

                'eGo-green or eGo-silver
                NumberOfRegistersPerBank(2) = (364 * 2) + (35 * 6) 'First 18 Waveform
                NumberOfRegistersPerBank(3) = 978 'Second 18 Waveform + Harmonic

            ElseIf (PQubeMinorVersion = 5) Then

                'PQube3 classic
                NumberOfRegistersPerBank(2) = 1274
                If PQubeRevision = 99 Then
                    NumberOfRegistersPerBank(3) = 1034
                    changeMeterNames(PQubeRevision, VFDMode)
                ElseIf (PQubeRevision = 7) Then
                    NumberOfRegistersPerBank(3) = 1002
                    changeMeterNames(PQubeRevision, VFDMode)
                Else
                    NumberOfRegistersPerBank(3) = 978
                End If
            ElseIf PQubeMinorVersion >= 6 Then
                ' The loops below flip ShowMeter on every table entry from the one for register
                ' 3540 through the one for 3548 inclusive. This relies on the table listing 3540
                ' before 3548.
                Dim powerReductionStartRegister = Array.FindIndex(ModbusNameRegisterTable, Function(f As ModbusNameRegister) f.Register = 3540)
                Dim powerReductionEndRegister = Array.FindIndex(ModbusNameRegisterTable, Function(f As ModbusNameRegister) f.Register = 3548)
                'PQube3e
                If iPQubeModel = PQUBE3_E Then
                    NumberOfRegistersPerBank(2) = 1292
                    For i = powerReductionStartRegister To powerReductionEndRegister
                        ModbusNameRegisterTable(i).ShowMeter = True
                    Next
                Else
                    'PQube3e-bot
                    NumberOfRegistersPerBank(2) = 1274
                    For i = powerReductionStartRegister To powerReductionEndRegister
                        ModbusNameRegisterTable(i).ShowMeter = False
                    Next
                End If
                ' This has to run before PopulateMeters, because it edits ShowMeter, names and
                ' ModelType in the shared table that PopulateMeters filters on.
                changeMeterNames(PQubeRevision, VFDMode)
                If (PQubeRevision = 99) Then
                    If VFDMode <> 0 Then
                        ' VFD mode adds 132 registers to bank 3 (1118 against 986, 1110 against
                        ' 978), and revision 99 adds 8 more in both cases.
                        NumberOfRegistersPerBank(3) = 1118
                        btnVFD.Enabled = True
                    Else
                        NumberOfRegistersPerBank(3) = 986
                        btnVFD.Enabled = False
                    End If
                Else
                    If VFDMode <> 0 Then
                        NumberOfRegistersPerBank(3) = 1110
                        btnVFD.Enabled = True
                    Else
                        NumberOfRegistersPerBank(3) = 978
                        btnVFD.Enabled = False
                    End If
                End If
            End If
        Else
            ' Single versions compared to these literals: 1.3 gives 182, 1.4 gives 190, and 1.5 or
            ' above gives 242.
            If (PQubeVersion > 1.4) Then
                NumberOfRegistersPerBank(0) = 242
            ElseIf (PQubeVersion > 1.3) Then
                NumberOfRegistersPerBank(0) = 190
            Else
                NumberOfRegistersPerBank(0) = 182
            End If
        End If

        ' Must follow every table edit above, including the 3540-3548 toggles and
        ' changeMeterNames, since it reads ShowMeter and ModelType from each entry.
        ValueListOrg = PopulateMeters(VHUnits, curHUnit, NewIsPQube)

        Dim n As Integer
        For n = 0 To NumberOfMeters - 1

            ' Only PQube1-type devices get their dropdowns refilled from the new list here. Each
            ' list then starts on index 0, which is "Disabled".
            If iPQubeType = PQubeTypes.PQube1 Then
                MeterList(n).Items.Clear()
                MeterList(n).Items.AddRange(ValueListOrg)
                MeterList(n).SelectedIndex = 0
            End If

            BlankOutStripChart(n)

            MeterUpdating(n) = False
            NewMeterSelected(n) = False

            MeterGroup(n).Enabled = True

            MeterListIndex(n) = 0
            ColorPicker(n).SelectedIndex = 0

            If iPQubeType = PQubeTypes.PQube1 Then 'Old Style PQube
                VoltageGroup(n).Enabled = False
                CurrentGroup(n).Enabled = False
                PowerGroup(n).Enabled = False
                MiscGroup(n).Enabled = False
            Else
                VoltageGroup(n).Enabled = True
                ' Voltage-only models (V and VR) keep current and power selection disabled.
                If iPQubeModel = PQUBE3_V OrElse iPQubeModel = PQUBE3_VR Then
                    CurrentGroup(n).Enabled = False
                    PowerGroup(n).Enabled = False
                Else
                    CurrentGroup(n).Enabled = True
                    PowerGroup(n).Enabled = True
                End If
                MiscGroup(n).Enabled = True

            End If
        Next n

        ' These command groups are only ever enabled here, never disabled, so they stay on from an
        ' earlier connection.
        If PQubeVersion > 1.3 And NominalBug = False Then
            PQubeCommands.HarmonicGroup.Enabled = True
            PQubeCommands.SetHarmButton.Enabled = True
        End If

        If (PQubeVersion > 1.4) Then
            PQubeCommands.SnapshotGroup.Enabled = True
            PQubeCommands.SnapshotButton.Enabled = True

            PQubeCommands.ResetPeakGroup.Enabled = True
            PQubeCommands.ResetPeakButton.Enabled = True

            PQubeCommands.ResetEnergyGroup.Enabled = True
            PQubeCommands.ResetEnergyButton.Enabled = True

            PQubeCommands.ResetAnEnergyGroup.Enabled = True
            PQubeCommands.ResetAnEnergyButton.Enabled = True
        End If

        'Enable the Circuit Button if its already a user choice to be visible
        If PQubeMajorVersion >= 3 Then
            If PQubeMinorVersion >= 5 Then
                If (iPQubeModel = PQUBE3_BASE OrElse iPQubeModel = PQUBE3_E) Then
                    ' The base model exposes 8 circuit buttons and the 3e exposes 14. Buttons are
                    ' later enabled in order, one per accepted circuit.
                    Dim NumberOfCircuitButtons = 8
                    If iPQubeModel = PQUBE3_E Then
                        NumberOfCircuitButtons = 14
                    End If
                    For i = 0 To NumberOfCircuitButtons - 1
                        circuitsButtons(i).Visible = True
                    Next

                    ' 28 registers from 1029: phase configs are read from index 0, and
                    ' voltage-phase values start at index 14.
                    If ModbusRequest(READ_HOLDING_REGISTER, 1029, 28, RegisterBytes, True, False, ModbusTransactionIdentifier, modbusErr, 4) Then
                        'Fill the arrays with the modbus response
                        For i = 0 To UBound(CircuitPhaseConfig)
                            CircuitPhaseConfig(i) = ModbusGetShort(RegisterBytes, i)
                        Next
                        For i = 0 To UBound(CircuitVoltagePhase)
                            CircuitVoltagePhase(i) = ModbusGetShort(RegisterBytes, 14 + i)
                        Next
                    End If
                    For i = 0 To UBound(CircuitPhaseConfig)
                        If CircuitVoltagePhase(i) <> 0 Then
                            ' A circuit needs a nonzero voltage phase. Config 3 is accepted only
                            ' at positions 0, 5, 8 and 11, while config 0 is accepted anywhere.
                            ' For example, config(0)=3 and config(1)=0, both with voltage 1, give
                            ' pairs (0,3) and (1,0) on buttons 0 and 1.
                            If (((i = 0) Or (i = 5) Or (i = 8) Or (i = 11)) And (CircuitPhaseConfig(i) = 3)) Then
                                circuitsButtons(NumberOfCircuits).Enabled = True
                                circuitsButtons(NumberOfCircuits).BackgroundImage = My.Resources.button_up
                                NumberOfCircuits += 1
                                CircuitConfigPair.Add(New Tuple(Of Integer, Integer)(i, 3))
                            ElseIf CircuitPhaseConfig(i) = 0 Then
                                circuitsButtons(NumberOfCircuits).Enabled = True
                                circuitsButtons(NumberOfCircuits).BackgroundImage = My.Resources.button_up
                                NumberOfCircuits += 1
                                CircuitConfigPair.Add(New Tuple(Of Integer, Integer)(i, 0))
                            End If
                        End If
                    Next
                End If
            End If
        End If

        'Enable the Dual Power Button if this is a PQube 3e
        If iPQubeModel = PQUBE3_E Then
            btnDualPower.Enabled = True
        Else
            btnDualPower.Enabled = False
        End If

        'create a scope object for every scope on main form
        initializeScope(Voltage)
        initializeScope(Current)

        'set the nominal voltage and current
        selectNominals(myPowerConfig)

        'Create a new class to hold the data for high frequency PQube's
        initializeHF(hf2_9k, 108, PHASES_3)
        initializeHF(hf8_150k, 288, PHASES_4)

        'create a harmonics object for every scope on the harmonics form
        initializeHarmonics(voltHarm, 150)
        initializeHarmonics(currHarm, 150)
        'create a circuits object for every circuit enabled
        initializeCircuits(CircuitConfigPair)
        'create a placeholder for a dual power PQube's data
        initializeDualPower(Dual_Power)
        initializeVFD(myVFDMeters)

    End Sub

    ''' <summary>
    ''' Builds the meter name list for the dropdowns: index 0 is "Disabled" and then each accepted
    ''' table entry follows. It fills MeterIndexToRegister and MasterMeterList to match, and
    ''' changeMeterUnits edits accepted entries in the table in place, since they are passed ByRef.
    ''' </summary>
    Private Function PopulateMeters(ByVal VHUnit As Integer, ByVal AHUnit As Integer, ByVal modelType As Integer) As String()
        Dim tempMeterList(UBound(ModbusNameRegisterTable) - LBound(ModbusNameRegisterTable)) As MeterListRegister
        Dim iShowMeter As Boolean
        Dim count As Integer

        For i = LBound(ModbusNameRegisterTable) To UBound(ModbusNameRegisterTable)
            iShowMeter = False
            ' An entry is allowed when its minimum version is below the device version, or equal
            ' with a revision at or below the device's. For example, a 3.6 entry with revision 2
            ' passes on 3.6.2 but not on 3.6.1.
            If (PQubeVersion = ModbusNameRegisterTable(i).MinimumVersion) AndAlso (PQubeRevision >= ModbusNameRegisterTable(i).PQubeRevision) Then
                'If the current version matches the minimum version of the field, then check it's revision number next
                iShowMeter = True
            ElseIf PQubeVersion > ModbusNameRegisterTable(i).MinimumVersion Then
                'if the current version is greater than the minumum version of the field, then enable it
                iShowMeter = True
            End If
            ' AndAlso binds tighter than OrElse, so for an Edge device (modelType 3) every entry
            ' with isPQEdge is shown regardless of ShowMeter or version. For other devices,
            ' modelType 2 accepts entries with ModelType 0 to 2, and modelType 0 accepts only
            ' ModelType 0.
            If ModbusNameRegisterTable(i).ShowMeter AndAlso iShowMeter AndAlso (iPQubeType = ModbusNameRegisterTable(i).PQubeType AndAlso modelType < 3 AndAlso (modelType >= ModbusNameRegisterTable(i).ModelType)) OrElse (modelType = 3 AndAlso ModbusNameRegisterTable(i).isPQEdge) Then
                'If it is legitimate to show the meter, then add it to the list and update the modbus array
                changeMeterUnits(ModbusNameRegisterTable(i), VHUnit, AHUnit)
                tempMeterList(count).Name = ModbusNameRegisterTable(i).Name
                tempMeterList(count).MeterNumber = ModbusNameRegisterTable(i).MeterlistNumber
                ' List position count+1 maps back to table index i, because position 0 is taken by
                ' "Disabled".
                MeterIndexToRegister(count + 1) = i
                count += 1
            End If
        Next

        MeterIndexToRegister(0) = -1 'This is because the meter list has an index of 1 is disabled but the register table is -1 and the meter will say it is being updated when nothing else is happening
        Dim forGraph(count) As String 'We are adding a space for the "Disabled" meter selection
        ' With no accepted entries this gives an empty MasterMeterList and a one-item list holding
        ' only "Disabled".
        ReDim MasterMeterList(count - 1)
        forGraph(0) = GetTranslation("Disabled")
        For i = 1 To count
            forGraph(i) = tempMeterList(i - 1).Name
            MasterMeterList(i - 1).Name = tempMeterList(i - 1).Name
            MasterMeterList(i - 1).MeterNumber = tempMeterList(i - 1).MeterNumber
        Next
        Return forGraph
    End Function

    ''' <summary>
    ''' Sets the bank sizes from a version number alone, without querying the device. Every 3.x
    ''' branch uses 242 for bank 0 and 860 for bank 1.
    ''' </summary>
    Private Sub set_Registers_by_Version(ByVal PQubeVersion As Single, ByVal PQubeRevision As Integer, ByVal PQubeModel As Integer)

        'Match the number of registers in each register bank for each PQube version
        NumberOfRegistersPerBank(1) = 0
        NumberOfRegistersPerBank(2) = 0
        NumberOfRegistersPerBank(3) = 0
        ' Exact Single comparison, so only a version built as 3 + 3/10 (or the literal 3.3F)
        ' matches here.
        If (PQubeVersion = 3.3F) Then
            NumberOfRegistersPerBank(0) = 242
            NumberOfRegistersPerBank(1) = 860
            NumberOfRegistersPerBank(2) = 938
            If (PQubeRevision = 5) Then
                NumberOfRegistersPerBank(3) = 972
            ElseIf (PQubeRevision = 6) Then
                NumberOfRegistersPerBank(3) = 978
            Else
                NumberOfRegistersPerBank(3) = 916
            End If
        ElseIf (PQubeVersion = 3.4F) Then
            'eGo-green or eGo-silver
            NumberOfRegistersPerBank(0) = 242
            NumberOfRegistersPerBank(1) = 860
            NumberOfRegistersPerBank(2) = 938 'First 18 Waveform
            NumberOfRegistersPerBank(3) = 978 'Second 18 Waveform + Harmonic
        ElseIf (PQubeVersion >= 3.5) Then
            NumberOfRegistersPerBank(0) = 242
            NumberOfRegistersPerBank(1) = 860
            NumberOfRegistersPerBank(2) = 1274
            ' 527 * 2 = 1054, 501 * 2 = 1002 and 489 * 2 = 978. These calls use the shared VFDMode
            ' field, not a parameter.
            If (PQubeRevision = 99) Then
                'Probably wrong, but no way to test
                NumberOfRegistersPerBank(3) = 527 * 2
                changeMeterNames(PQubeRevision, VFDMode) 'so that we can use the correct modbus structure
            ElseIf (PQubeRevision = 7) Then
                'Also probably wrong, but also no way to test
                NumberOfRegistersPerBank(3) = 501 * 2
                changeMeterNames(PQubeRevision, VFDMode) 'so that we can use the correct modbus structure
            Else
                NumberOfRegistersPerBank(3) = 489 * 2
            End If
        ElseIf (PQubeVersion > 1.4) Then
            NumberOfRegistersPerBank(0) = 242
        ElseIf (PQubeVersion > 1.3) Then
            NumberOfRegistersPerBank(0) = 190
        Else
            NumberOfRegistersPerBank(0) = 182
        End If

    End Sub

    ''' <summary>
    ''' Edits entries of the shared ModbusNameRegisterTable in place, and the edits last until
    ''' changed again. Each VFD mode sets the same ranges to opposite values, so a later call with
    ''' another mode undoes an earlier one.
    ''' </summary>
    Private Sub changeMeterNames(ByVal revisionNumber As Integer, ByVal VFDMode As Integer)
        Dim p As Integer
        Dim OnMeterNames(6) As String
        Dim OnMeterUnits(6) As String
        Dim modeStartRegister = Array.FindIndex(ModbusNameRegisterTable, Function(f As ModbusNameRegister) f.Register = 3476)

        ' Revision 7 renames the six entries starting at register 3476 to power and resistance
        ' meters and shows them. If 3476 is not in the table, nothing changes.
        If (revisionNumber = 7) Then
            OnMeterNames = {"P Side 1 Out", "P Side 2 In", "P Side 2 Out", "R1 Out", "R2 Out", "P Side 1 In"}
            OnMeterUnits = {"W", "W", "W", "Ohm", "Ohm", "W"}
            If modeStartRegister <> -1 Then
                ' OnMeterNames now holds 6 items, so this covers modeStartRegister through
                ' modeStartRegister + 5.
                For p = modeStartRegister To UBound(OnMeterNames) + modeStartRegister
                    ModbusNameRegisterTable(p).Name = OnMeterNames(p - modeStartRegister)
                    ModbusNameRegisterTable(p).Units = OnMeterUnits(p - modeStartRegister)
                    ModbusNameRegisterTable(p).ShowMeter = True
                Next
            End If
        Else
            Dim i As Integer
            Dim meterIndices = {3486, 3514, 3552, 3570, 3588}
            Dim meterIndices2 = {3502, 3530, 3568, 3586, 3604} 'this is the address of the last meter for each mode (100% power)
            Dim forwardStartRegister, forwardEndRegister As Integer
            ' Each pair of meterIndices and meterIndices2 bounds one inclusive range of table
            ' entries, five ranges in all, shown in this mode and hidden in mode 0.
            If VFDMode = 1 Then
                For p = 0 To UBound(meterIndices)
                    forwardStartRegister = Array.FindIndex(ModbusNameRegisterTable, Function(f As ModbusNameRegister) f.Register = meterIndices(p))
                    forwardEndRegister = Array.FindIndex(ModbusNameRegisterTable, Function(f As ModbusNameRegister) f.Register = meterIndices2(p))
                    For i = forwardStartRegister To forwardEndRegister
                        ModbusNameRegisterTable(i).ShowMeter = True
                    Next
                Next
                ' ModelType 1 lets base, 3e and other tier 1+ devices show the 2138-2148 entries
                ' in VFD mode. Mode 0 below sets 2 so only the 3e shows them.
                forwardStartRegister = Array.FindIndex(ModbusNameRegisterTable, Function(f As ModbusNameRegister) f.Register = 2138) 'VT270
                forwardEndRegister = Array.FindIndex(ModbusNameRegisterTable, Function(f As ModbusNameRegister) f.Register = 2148) 'VT275
                For i = forwardStartRegister To forwardEndRegister
                    ModbusNameRegisterTable(i).ModelType = 1
                Next
            ElseIf VFDMode = 0 Then
                For p = 0 To UBound(meterIndices)
                    forwardStartRegister = Array.FindIndex(ModbusNameRegisterTable, Function(f As ModbusNameRegister) f.Register = meterIndices(p))
                    forwardEndRegister = Array.FindIndex(ModbusNameRegisterTable, Function(f As ModbusNameRegister) f.Register = meterIndices2(p))
                    For i = forwardStartRegister To forwardEndRegister
                        ModbusNameRegisterTable(i).ShowMeter = False
                    Next
                Next
                forwardStartRegister = Array.FindIndex(ModbusNameRegisterTable, Function(f As ModbusNameRegister) f.Register = 2138)
                forwardEndRegister = Array.FindIndex(ModbusNameRegisterTable, Function(f As ModbusNameRegister) f.Register = 2148)
                For i = forwardStartRegister To forwardEndRegister
                    ModbusNameRegisterTable(i).ModelType = 2
                Next
            Else
                ' Any other VFDMode renames the six entries from 3476 to DC averages in volts and
                ' hides all but the last.
                OnMeterNames = {"Current_DC1_Average", "Current_DC2_Average", "Current_DC3_Average", "Current_DC4_Average", "Current_DC5_Average", "Current_DC6_Average"}
                If modeStartRegister <> -1 Then
                    For p = modeStartRegister To UBound(OnMeterNames) + modeStartRegister
                        ModbusNameRegisterTable(p).Name = OnMeterNames(p - modeStartRegister)
                        ModbusNameRegisterTable(p).Units = "V"
                        ModbusNameRegisterTable(p).ShowMeter = False
                    Next
                    ' After the loop p is one past the range, so p - 1 is the sixth entry. For
                    ' example, start 40 renames 40 to 45 and shows only 45.
                    ModbusNameRegisterTable(p - 1).ShowMeter = True
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Places the dialog's top-left corner, not its centre, at the centre of the main form, then
    ''' shows it modally.
    ''' </summary>
    Private Sub showWarningMsg(ByVal message As String)
        DialogBox.Location = New Point(Me.Location.X + Me.Size.Width / 2, Me.Location.Y + Me.Size.Height / 2)
        DialogBox.Label1.Text = message
        DialogBox.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs for each entry PopulateMeters accepts. Because the entry is passed ByRef from the
    ''' table, the unit and name changes remain in ModbusNameRegisterTable. Each choice also sets
    ''' its opposite, so a later call with a different unit flips it back.
    ''' </summary>
    Private Sub changeMeterUnits(ByRef ModbusReg As ModbusNameRegister, ByVal VHUnit As Integer, ByVal AHUnit As Integer)
        Dim voltageRangeValues = New Dictionary(Of Integer, Integer) From {{534, 630}, {634, 730}, _
                                                                           {734, 830}, {832, 1130}}

        Dim voltHarmonicValues = New Dictionary(Of Integer, Integer) From {{2326, 2330}}

        Dim currHarmonicValues = New Dictionary(Of Integer, Integer) From {{1132, 1136}}

        Dim tempValues = {3822, 3828, 3838, 3844}

        'This part changes the units for the voltage range registers when adding a meter
        For i = 0 To voltageRangeValues.Count - 1
            ' Each key/value pair is an inclusive register range, for example 534 to 630. The
            ' first matching range wins because of Exit For.
            If ModbusReg.Register >= voltageRangeValues.Keys(i) AndAlso ModbusReg.Register <= voltageRangeValues.Values(i) Then
                If VHUnit <> 0 Then 'VHUnits = 1 is for % 0 is for V
                    ModbusReg.Units = "%"
                    ModbusReg.PresentMin = 0
                    ModbusReg.PresentMax = 100
                    ModbusReg.MultiplierType = 0 'Fraction
                Else
                    ModbusReg.Units = "V"
                    ModbusReg.PresentMin = 0
                    ModbusReg.PresentMax = 0.05
                    ModbusReg.MultiplierType = 2 'SciNotation
                End If
                Exit For
            End If
        Next

        'This part changes the units for both AH versions when adding a meter
        For i = 0 To voltHarmonicValues.Count - 1
            If ModbusReg.Register >= voltHarmonicValues.Keys(i) AndAlso ModbusReg.Register <= voltHarmonicValues.Values(i) Then
                ' In 2326 to 2330, a nonzero AHUnit swaps "TDD" for "THDi" in the name, and 0
                ' swaps it back. Names containing neither are unchanged.
                If AHUnit <> 0 Then 'AHUnits = 1 is for THDi 0 is for TDD
                    ModbusReg.Name = ModbusReg.Name.Replace("TDD", "THDi")
                Else
                    ModbusReg.Name = ModbusReg.Name.Replace("THDi", "TDD")
                End If
            End If
        Next

        'This part changes the units for the Temperature Types when adding a meter
        For i = 0 To UBound(tempValues)
            If tempValues(i) = ModbusReg.Register Then
                ' Reads the tempUnit field set during InitMeters, not a parameter. Only the four
                ' listed registers are relabelled.
                If tempUnit <> 0 Then 'tempUnits = 1 is for °F 0 is for °C
                    ModbusReg.Units = "°F"
                Else
                    ModbusReg.Units = "°C"
                End If
                Exit For
            End If
        Next

    End Sub
    ''' <summary>
    ''' Resets every meter slot's controls, images, lists and scaling, then empties
    ''' DataRecorderList. InitMeters re-enables the groups and clears the charts again on the next
    ''' connection.
    ''' </summary>
    Private Sub StopMeters()
        Dim i As Integer

        For i = 0 To NumberOfMeters - 1
            MeterGroup(i).Enabled = False
            BlankOutStripChart(i)
            MeterList(i).Items.Clear()

            ChannelLabel(i).Text = ""
            MeterBox(i).Image = Nothing
            StripChart(i).Image = Nothing
            LowerScaling(i).Clear()
            UpperScaling(i).Clear()
        Next i

        DataRecorderList.Clear()

    End Sub

End Class
