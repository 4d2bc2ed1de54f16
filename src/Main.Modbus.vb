Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private NominalBug As Boolean
    Private FullWidth As Integer
    ''' <summary>
    ''' Milliseconds from the end of one poll to the start of the next. UpdateDisplays reloads it
    ''' from the Control window on every poll, so a new setting applies from the next scheduling.
    ''' </summary>
    Private PollInterval As Integer = MS_PER_SEC
    ''' <summary>
    ''' Every Modbus transaction holds this lock from sending the request to reading the reply, so
    ''' poll reads and writes from the UI thread never interleave frames on the one stream.
    ''' Disconnect also takes it, so the socket is not closed in the middle of an exchange.
    ''' </summary>
    Private ReadOnly ModbusLock As New Object
    Private Const STRIP_POINTS As Integer = 57

    Public Sub New()
        InitializeComponent()

        LogForm = Log
        ControlForm = Control
        CurrentUnit = "A"
        ci = System.Globalization.CultureInfo.CurrentCulture
        ' The list separator, decimal point and thousand separator of the user's culture are
        ' used for the recorder's CSV file.
        csv = CChar(ci.TextInfo.ListSeparator.Substring(0, 1))
        decpoint = CChar(ci.NumberFormat.NumberDecimalSeparator.Substring(0, 1))
        ' PadRight(1) gives an empty group separator one character, so Substring(0, 1) cannot
        ' throw. In that case a space is used.
        thoupoint = CChar(ci.NumberFormat.NumberGroupSeparator.PadRight(1).Substring(0, 1))
        DataRecordFile = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "DataRecorder.csv")

        DataRecorderList = New ArrayList
        ' Two bytes for each of 10000 registers. A register's index here is its offset from
        ' RegisterStart, and ReadBlock stores register r at byte 2 * r.
        ModbusRegisterArray = New Byte(2 * 10000 - 1) {}
        ' New Byte(258) holds 259 bytes, enough for the 250 data bytes of the largest read of 125
        ' registers.
        ModbusResponseBuffer = New Byte(2 * 125 + 8) {}
        ' One register count per entry of registerOffset. ModbusPoll reads the banks in this
        ' order.
        NumberOfRegistersPerBank = New Integer(3) {}
        ' Where each bank sits in the device's register map, relative to RegisterStart.
        registerOffset = New Integer() {300, 1100, 1960, 3252}
        CircuitPhaseConfig = New Integer(13) {}
        CircuitVoltagePhase = New Integer(13) {}
        CircuitConfigPair = New List(Of Tuple(Of Integer, Integer))
        circuitsButtons = New CheckBox() {btnC1, btnC2, btnC3, btnC4, btnC5, btnC6, btnC7, btnC8, btnC9, btnC10, btnC11, btnC12, btnC13, btnC14}
        ' One slot per circuit button. UpdateDisplays refreshes a circuit only while its slot
        ' holds a form that has not been disposed.
        circuitsForms = New Form(13) {}
        ' 17 characters with the space at index 8, so the exponent from Meter_Scaling indexes it
        ' directly. For example, 9 gives "k".
        UnitPrefix = "yzafpnμm kMGTPEZY".ToCharArray()
        ColorTable = New Color() {Color.Blue, Color.Red, Color.Green, Color.Orange, Color.Purple, Color.Black}
        MasterMeterList = New MeterListRegister() {}
        ModbusNameRegisterTable = BuildRegisterTable()
        ' New Integer(n) allocates n + 1 entries, one more than the table has.
        MeterIndexToRegister = New Integer(ModbusNameRegisterTable.Length) {}
        RecordingStatus = New Label With {.Location = New Point(7, 465), .Size = New Size(270, 15), .ForeColor = Color.Red, .Visible = False}
        Controls.Add(RecordingStatus)
    End Sub

    ' After the form has scaled itself: the meters go beside the ExpandButton, and the window opens
    ' compact, its right edge at the ExpandButton.
    Private Sub Main_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        CreateMeterGroups()
        ' This must run before the next line shrinks the window, or the full width would be lost.
        FullWidth = ClientSize.Width
        ClientSize = New Size(ExpandButton.Right, ClientSize.Height)
    End Sub

    Public Function GetTranslation(ByVal text As String) As String
        ' No language file ships, so every text stays as written.
        Return text
    End Function

    ''' <summary>
    ''' Scales a value to an engineering prefix. exponent indexes the 17-entry prefix tables, where 8
    ''' is no prefix; the two limits are scaled by the same factor.
    ''' </summary>
    Public Function Meter_Scaling(ByVal value As Decimal, ByRef exponent As Integer, ByRef lowLimit As Decimal, ByRef highLimit As Decimal) As Decimal
        ' Example: 12345 gives Log10 = 4.09, divided by 3 that is 1.36, floored to 1. The factor
        ' is 1000, the result is 12.345, and exponent is PREFIX_NONE + 1. Likewise 0.0042 floors
        ' to -1 and gives 4.2.
        Dim steps As Integer = 0
        ' Zero is skipped because its Log10 is negative infinity. Negative values scale by their
        ' magnitude.
        If value <> 0 Then steps = CInt(Math.Floor(Math.Log10(Math.Abs(CDbl(value))) / 3))
        ' The clamp keeps exponent within the 17 prefix entries, whatever the size of value.
        steps = Math.Max(-8, Math.Min(8, steps))
        exponent = steps + PowerPrefix.PREFIX_NONE
        Dim factor As Decimal = CDec(Math.Pow(1000, steps))
        lowLimit = lowLimit / factor
        highLimit = highLimit / factor
        Return value / factor
    End Function

#Region "Connection"
    Private Sub ConnectButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ConnectButton.Click
        Dim modbusErr As Integer = 0
        ' Disabled first so that a second click during DoEvents cannot start a second connect.
        ConnectButton.Enabled = False
        ConnectionProgress.Visible = True
        Try
            TCPClient = New System.Net.Sockets.TcpClient()
            ' A port text that is not numeric throws in CInt and ends up in the Catch below.
            ConnectResult = TCPClient.BeginConnect(IPAddress.Text, CInt(ModbusPort.Text), Nothing, Nothing)
            Dim deadline As DateTime = DateTime.Now.AddSeconds(5)
            ' Waits in 100 ms slices, animating the bar and pumping messages. After five seconds
            ' the TimeoutException lands in the Catch, which resets the buttons.
            While Not ConnectResult.AsyncWaitHandle.WaitOne(100)
                If DateTime.Now > deadline Then Throw New TimeoutException(GetTranslation("The device did not answer"))
                ConnectionProgress.Value = (ConnectionProgress.Value + 10) Mod 100
                Application.DoEvents()
            End While
            ' EndConnect rethrows any error from the connection attempt.
            TCPClient.EndConnect(ConnectResult)
            ModbusStream = TCPClient.GetStream()
            ModbusStream.ReadTimeout = 4 * MS_PER_SEC
            ' InitMeters runs on the open stream before the poll timer exists, so the first poll
            ' comes after device setup.
            InitMeters(modbusErr)
            ' Other read errors leave InitMeters' fallback device in place.
            If modbusErr = ModbusError.ModbusInitError OrElse modbusErr = ModbusError.ModbusInitAbort Then Throw New IOException(GetTranslation("Unable to get PQube Version"))
        Catch ex As Exception
            ConnectionProgress.Visible = False
            LogForm.AppendToLog(GetTranslation("Connection failed") & ": " & ex.Message)
            ' The Catch closes the half-open client, so the next attempt starts from a fresh
            ' TcpClient.
            If TCPClient IsNot Nothing Then TCPClient.Close()
            ConnectButton.Enabled = True
            MessageBox.Show(GetTranslation("Unable to connect to") & " " & IPAddress.Text & ":" & ModbusPort.Text & vbCrLf & ex.Message)
            Exit Sub
        End Try
        ConnectionProgress.Visible = False
        LogForm.AppendToLog(GetTranslation("Connected to") & " " & IPAddress.Text & ":" & ModbusPort.Text)
        For Each btn As Button In {btnScope, btnHF2_9k, btnHF8_150k, btnVHarm, btnIHarm, btnRecorder, btnPQCommands}
            btn.Enabled = True
        Next
        DisconnectButton.Enabled = True
        ModbusTimerThread = New StateModbusClass
        ' The due time is 0 and the period is Infinite, so the timer fires once at once. Each
        ' ModbusPoll reschedules itself with Change, so polls never overlap.
        ModbusTimerThread.TimerReference = New System.Threading.Timer(AddressOf ModbusPoll, ModbusTimerThread, 0, System.Threading.Timeout.Infinite)
    End Sub

    Private Sub DisconnectButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DisconnectButton.Click
        If ModbusTimerThread IsNot Nothing Then
            ' The flag is set before Dispose. A poll already running checks it after its reads and
            ' stops before touching the UI.
            ModbusTimerThread.TimerCanceled = True
            ModbusTimerThread.TimerReference.Dispose()
        End If
        SyncLock ModbusLock
            TCPClient.Close()
        End SyncLock
        StopMeters()
        ' Unlike Connect, this also disables btnDualPower and btnVFD.
        For Each btn As ButtonBase In {btnScope, btnHF2_9k, btnHF8_150k, btnVHarm, btnIHarm, btnRecorder, btnPQCommands, btnDualPower, btnVFD, DisconnectButton}
            btn.Enabled = False
        Next
        For Each btn As CheckBox In circuitsButtons
            btn.Enabled = False
        Next
        ConnectButton.Enabled = True
        LogForm.AppendToLog(GetTranslation("Disconnected"))
    End Sub
#End Region

    Private Sub ViewControlButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ViewControlButton.Click
        ControlForm.Show()
    End Sub

    ''' <summary>Toggles between the compact window, ending at the ExpandButton, and the designed width.</summary>
    Private Sub ExpandButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExpandButton.Click
        ' The button's text doubles as the toggle state: ">" means compact.
        If ExpandButton.Text = ">" Then
            ClientSize = New Size(FullWidth, ClientSize.Height)
            ExpandButton.Text = "<"
        Else
            ClientSize = New Size(ExpandButton.Right, ClientSize.Height)
            ExpandButton.Text = ">"
        End If
    End Sub

    Private Sub btnPQCommands_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPQCommands.Click
        StartCommandsWindow()
        PQubeCommands.Show()
    End Sub

    ''' <summary>The table entry of a recorded meter's name, for the connected device type.</summary>
    Friend Function RecorderIndex(ByVal name As String) As Integer
        ' Matching on the device type as well keeps apart table entries that share a name across
        ' device types.
        Return Array.FindIndex(ModbusNameRegisterTable, Function(a) a.Name = name AndAlso a.PQubeType = iPQubeType)
    End Function

    ''' <summary>Writes one recorder line: the time, then each listed meter's present value.</summary>
    Private Sub RecordTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles RecordTimer.Tick
        Dim line As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
        For Each name As String In DataRecorderList
            Dim value As Single = MeterValue(ModbusNameRegisterTable(RecorderIndex(name)))
            ' Formatting with the invariant culture always gives a dot, which changeDecimalPoint
            ' then swaps for the user's separator. With ";" and ",", 230.5 adds ";230,5".
            line &= csv & changeDecimalPoint(value.ToString(System.Globalization.CultureInfo.InvariantCulture), decpoint)
        Next
        DRWriter.WriteLine(line)
    End Sub

#Region "Modbus"
    ''' <summary>
    ''' Reads Count holding registers (function 3) from Register into Buffer, two bytes a register.
    ''' Returns False and sets ErrorCode when the request fails.
    ''' </summary>
    Private Function ModbusRequest(ByVal RequestType As Integer, ByVal Register As Integer, ByVal Count As Integer, ByRef Buffer() As Byte,
                                   ByVal WaitForLockout As Boolean, ByVal TimeSync As Boolean, ByRef TransactionID As Integer, ByRef ErrorCode As Integer, ByVal TimeoutSeconds As Integer) As Boolean
        ' Function 3, then the start register and the count, each big-endian. For example,
        ' register 1500 gives bytes 5 and 220, and a count of 125 gives 0 and 125.
        Dim pdu() As Byte = {3, CByte(Register >> 8 And &HFF), CByte(Register And &HFF), CByte(Count >> 8), CByte(Count And &HFF)}
        ' Requests are logged unless TimeSync is set.
        Dim response() As Byte = ModbusTransaction(pdu, TransactionID, ErrorCode, TimeoutSeconds, Not TimeSync)
        If response Is Nothing Then Return False
        ' Byte 0 of the response is the function code and byte 1 the byte count. The data starts
        ' at byte 2, and the count is capped at the buffer's length.
        Array.Copy(response, 2, Buffer, 0, Math.Min(response(1), Buffer.Length))
        Return True
    End Function

    ''' <summary>
    ''' Writes one holding register (function 6). response is 0 on success, else the error or Modbus
    ''' exception code; buttonEnabled is given back when the write has ended.
    ''' </summary>
    Public Sub ModbusWriteRegister(ByVal register As Integer, ByRef buttonEnabled As Boolean, ByVal value As Integer, ByRef response As Integer)
        Dim pdu() As Byte = {6, CByte(register >> 8 And &HFF), CByte(register And &HFF), CByte(value >> 8 And &HFF), CByte(value And &HFF)}
        response = 0
        ' Errors come back only through response, which stays 0 on success. buttonEnabled is set
        ' on every outcome.
        ModbusTransaction(pdu, ModbusTransactionIdentifier, response, 4, True)
        buttonEnabled = True
    End Sub

    ''' <summary>Sends one request PDU and returns the response PDU, or Nothing with ErrorCode set.</summary>
    Private Function ModbusTransaction(ByVal pdu() As Byte, ByRef TransactionID As Integer, ByRef ErrorCode As Integer, ByVal TimeoutSeconds As Integer, ByVal logRequest As Boolean) As Byte()
        SyncLock ModbusLock
            ' Raised for the whole exchange and cleared in Finally on every path.
            ModbusNetworkLockout = True
            Try
                ' Wraps at 65536 so the ID fits the 16-bit header field: 65535 is followed by 0.
                TransactionID = (TransactionID + 1) Mod 65536
                ' 7 header bytes plus the PDU. Bytes 2 and 3, the protocol ID, stay 0.
                Dim frame(6 + pdu.Length) As Byte
                frame(0) = CByte(TransactionID >> 8) : frame(1) = CByte(TransactionID And &HFF)
                ' The length field counts the unit ID plus the PDU, so a 5-byte read request gives
                ' 6.
                frame(4) = CByte((pdu.Length + 1) >> 8) : frame(5) = CByte((pdu.Length + 1) And &HFF)
                frame(6) = CByte(SlaveDevice.Value)
                pdu.CopyTo(frame, 7)
                If LogModbusRequests AndAlso logRequest Then LogForm.AppendToLog("Modbus request: " & BitConverter.ToString(frame))
                ModbusStream.ReadTimeout = TimeoutSeconds * MS_PER_SEC
                ModbusStream.Write(frame, 0, frame.Length)
                Dim header(6) As Byte
                ReadFully(header)
                ' The header's length includes the unit ID, which is already in header(6). The
                ' body is therefore length - 1 bytes, the PDU alone. A 125-register reply has
                ' length 253 and a body of 252 bytes.
                Dim body(header(4) * 256 + header(5) - 2) As Byte
                ReadFully(body)
                ' A set high bit in the function code marks an exception reply, with the exception
                ' code in body(1). Code 2 is mapped apart from all others.
                If (body(0) And &H80) <> 0 Then
                    ErrorCode = If(body(1) = 2, ModbusError.ModbusOutOfRangeException, MODBUSEXCEPTION)
                    Return Nothing
                End If
                Return body
            Catch ex As IOException
                ErrorCode = TIMEOUT
                Return Nothing
            Catch ex As Exception
                ErrorCode = READERR
                Return Nothing
            Finally
                ModbusNetworkLockout = False
            End Try
        End SyncLock
    End Function

    ''' <summary>
    ''' A single Read may return only part of a TCP message, so this loops until the buffer is full.
    ''' A read of 0 bytes means the peer closed the connection.
    ''' </summary>
    Private Sub ReadFully(ByVal buffer() As Byte)
        Dim got As Integer = 0
        While got < buffer.Length
            Dim n As Integer = ModbusStream.Read(buffer, got, buffer.Length - got)
            If n = 0 Then Throw New IOException("Connection closed")
            got += n
        End While
    End Sub

    ''' <summary>Register index's 16-bit value.</summary>
    Private Function ModbusGetShort(ByVal bytes() As Byte, ByVal index As Integer) As Integer
        ' Big-endian: bytes 1 and 44 give 300.
        Return bytes(2 * index) * 256 + bytes(2 * index + 1)
    End Function

    ''' <summary>The float in registers index and index + 1, high word first.</summary>
    Private Function ModbusGetFloat(ByVal bytes() As Byte, ByVal index As Integer) As Single
        ' The four bytes are reversed into little-endian order for BitConverter. For example,
        ' registers holding 43 66 00 00 give 230.0.
        Return BitConverter.ToSingle(New Byte() {bytes(2 * index + 3), bytes(2 * index + 2), bytes(2 * index + 1), bytes(2 * index)}, 0)
    End Function

    ''' <summary>The ASCII text in the rest of the buffer from register index, without padding.</summary>
    Private Function ModbusGetString(ByVal bytes() As Byte, ByVal index As Integer) As String
        Return System.Text.Encoding.ASCII.GetString(bytes, 2 * index, bytes.Length - 2 * index).TrimEnd(Chr(0), " "c)
    End Function

    ''' <summary>
    ''' The poll: reads each bank into ModbusRegisterArray in requests of at most 125 registers,
    ''' then hands on to the windows and meters on the UI thread and waits the Control interval.
    ''' </summary>
    Private Sub ModbusPoll(ByVal state As Object)
        Dim poll As StateModbusClass = DirectCast(state, StateModbusClass)
        ' Returning here skips Change, so polling stops for good.
        If poll.TimerCanceled Then Exit Sub
        Dim start As Integer = CInt(RegisterStart.Value)
        For b As Integer = 0 To UBound(NumberOfRegistersPerBank)
            ' Each bank is read from device address RegisterStart + offset but stored at the
            ' offset alone. This lets the loaders use fixed register numbers.
            ReadBlock(poll, start + registerOffset(b), registerOffset(b), NumberOfRegistersPerBank(b))
        Next
        If IsOpen(GetType(HF_8_150kHz)) Then
            Dim register As Integer = ModbusNameRegisterTable(Array.FindIndex(ModbusNameRegisterTable, Function(a) a.Name = "L1 Conducted Emissions 8K")).Register
            ' Only while that window is open: 576 registers, read as four requests of 125 and one
            ' of 76.
            ReadBlock(poll, start + register, register, 576)
        End If
        ' Checked again after the slow reads, so a disconnect during them does not reach the UI.
        If poll.TimerCanceled Then Exit Sub
        Try
            ' Invoke blocks until UpdateDisplays has finished. Since the next poll is scheduled
            ' only afterwards, the displays never read ModbusRegisterArray while it is being
            ' refilled.
            Invoke(New MethodInvoker(AddressOf UpdateDisplays))
            poll.TimerReference.Change(PollInterval, System.Threading.Timeout.Infinite)
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    Private Sub ReadBlock(ByVal poll As StateModbusClass, ByVal address As Integer, ByVal register As Integer, ByVal count As Integer)
        Dim modbusErr As Integer
        ' Splits count into requests of at most 125 registers. For example, 300 reads 125, 125 and
        ' 50 at k = 0, 125 and 250. A count of 0 sends no request.
        For k As Integer = 0 To count - 1 Step 125
            Dim n As Integer = Math.Min(125, count - k)
            If ModbusRequest(READ_HOLDING_REGISTER, address + k, n, ModbusResponseBuffer, True, False, poll.TransactionID, modbusErr, 4) Then
                Array.Copy(ModbusResponseBuffer, 0, ModbusRegisterArray, 2 * (register + k), 2 * n)
            Else
                poll.ReadErrCounter += 1
                ' After the first failure the rest of the block is not requested. Those bytes keep
                ' the values of the last successful poll.
                Exit For
            End If
        Next
    End Sub

    Private Function IsOpen(ByVal formType As Type) As Boolean
        ' Compares exact types, so a subclass of formType does not count as open.
        Return Application.OpenForms.Cast(Of Form)().Any(Function(f) f.GetType() Is formType)
    End Function

    ''' <summary>After each poll: refreshes the open windows' data, then draws the meters.</summary>
    Private Sub UpdateDisplays()
        ' The text is seconds, so "2" becomes 2000 ms.
        PollInterval = CInt(CDbl(ControlForm.TimerTickInterval.Text) * MS_PER_SEC)
        If IsOpen(GetType(Scope)) Then
            LoadScopePoints(334, 308, 322, "V", Voltage)
            LoadScopePoints(1528, 1500, 1516, CurrentUnit, Current)
        End If
        If IsOpen(GetType(HF_2_9kHz)) Then LoadHFPoints("L1 Conducted Emissions 2000Hz", 2, CDec(0.2), PHASES_3, hf2_9k)
        If IsOpen(GetType(HF_8_150kHz)) Then LoadHFPoints("L1 Conducted Emissions 8K", 8, CDec(2), PHASES_4, hf8_150k)
        If IsOpen(GetType(Voltage_Harmonics)) Then LoadHarmonics("L1 Voltage Harmonic H1", voltHarm)
        If IsOpen(GetType(Current_Harmonics)) Then LoadHarmonics("L1 Current Harmonic H1", currHarm)
        If IsOpen(GetType(DualPower)) Then LoadDualPower(Dual_Power)
        If IsOpen(GetType(VFD)) Then LoadVFD(myVFDMeters)
        For i As Integer = 0 To UBound(circuitsForms)
            If circuitsForms(i) IsNot Nothing AndAlso Not circuitsForms(i).IsDisposed Then LoadCircuits(CircuitConfigPair, i)
        Next
        ' The meters are drawn last, after every open window has taken its data from the same
        ' poll.
        For n As Integer = 0 To NumberOfMeters - 1
            DrawMeter(n)
        Next
    End Sub
#End Region

End Class
