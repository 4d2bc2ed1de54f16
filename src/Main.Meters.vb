Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>Creates the six meter groups beside the connection panel.</summary>
    Private Sub CreateMeterGroups()
        ' Each per-meter control array is indexed by meter number 0 to NumberOfMeters - 1, and the
        ' handlers below use Array.IndexOf on these arrays to find which meter raised an event.
        MeterGroup = New GroupBox(NumberOfMeters - 1) {}
        VoltageGroup = New RadioButton(NumberOfMeters - 1) {}
        CurrentGroup = New RadioButton(NumberOfMeters - 1) {}
        PowerGroup = New RadioButton(NumberOfMeters - 1) {}
        MiscGroup = New RadioButton(NumberOfMeters - 1) {}
        MeterList = New ComboBox(NumberOfMeters - 1) {}
        ColorPicker = New ComboBox(NumberOfMeters - 1) {}
        LowerScaling = New TextBox(NumberOfMeters - 1) {}
        UpperScaling = New TextBox(NumberOfMeters - 1) {}
        ScalingDash = New Label(NumberOfMeters - 1) {}
        MeterBox = New PictureBox(NumberOfMeters - 1) {}
        ChannelLabel = New Label(NumberOfMeters - 1) {}
        StripChart = New PictureBox(NumberOfMeters - 1) {}
        ChannelColor = New Color(NumberOfMeters - 1) {}
        ' One slot more than the meters: the recorder reads MeterListIndex(0 To 6).
        MeterListIndex = New Integer(NumberOfMeters) {}
        MeterUpdating = New Boolean(NumberOfMeters - 1) {}
        NewMeterSelected = New Boolean(NumberOfMeters - 1) {}
        BetweenCallsPixels = New Integer(NumberOfMeters - 1) {}
        ' Each meter keeps STRIP_POINTS past readings for its strip chart, oldest at index 0;
        ' BlankOutStripChart sets them to NaN and DrawMeter shifts them left.
        UnscaledMeterValueHistory = New Single(NumberOfMeters - 1, STRIP_POINTS - 1) {}

        For n As Integer = 0 To NumberOfMeters - 1
            ' The first three groups stack to the left of ExpandButton and the rest to its right,
            ' each row 254 pixels below the last (a 250-pixel group plus a 4-pixel gap); for
            ' example, n = 4 goes in the right column at y = 42 + 254 = 296.
            MeterGroup(n) = New GroupBox With {.Text = GetTranslation("Meter") & " " & (n + 1), .Enabled = False,
                .Location = New Point(If(n < 3, ExpandButton.Left - 295, ExpandButton.Right + 5), 42 + (n Mod 3) * 254), .Size = New Size(290, 250)}
            VoltageGroup(n) = New RadioButton With {.Text = GetTranslation("Voltage"), .Location = New Point(5, 16), .Size = New Size(66, 20)}
            CurrentGroup(n) = New RadioButton With {.Text = GetTranslation("Current"), .Location = New Point(72, 16), .Size = New Size(66, 20)}
            PowerGroup(n) = New RadioButton With {.Text = GetTranslation("Power"), .Location = New Point(139, 16), .Size = New Size(66, 20)}
            MiscGroup(n) = New RadioButton With {.Text = GetTranslation("Analog"), .Location = New Point(206, 16), .Size = New Size(80, 20)}
            MeterList(n) = New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(5, 40), .Size = New Size(200, 21)}
            ColorPicker(n) = New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(210, 40), .Size = New Size(75, 21)}
            ' The colour list mirrors ColorTable by position, so a picker's SelectedIndex is also
            ' an index into ColorTable.
            ColorPicker(n).Items.AddRange(ColorTable.Select(Function(c) CObj(c.Name)).ToArray())
            MeterBox(n) = New PictureBox With {.Location = New Point(5, 68), .Size = New Size(280, 40)}
            LowerScaling(n) = New TextBox With {.Location = New Point(5, 112), .Size = New Size(60, 20)}
            ScalingDash(n) = New Label With {.Text = "-", .Location = New Point(68, 115), .Size = New Size(10, 15)}
            UpperScaling(n) = New TextBox With {.Location = New Point(80, 112), .Size = New Size(60, 20)}
            ChannelLabel(n) = New Label With {.Location = New Point(145, 112), .Size = New Size(140, 20), .TextAlign = ContentAlignment.MiddleRight,
                .Font = New Font(Font, FontStyle.Bold)}
            StripChart(n) = New PictureBox With {.Location = New Point(5, 140), .Size = New Size(280, 100)}
            MeterGroup(n).Controls.AddRange(New Windows.Forms.Control() {VoltageGroup(n), CurrentGroup(n), PowerGroup(n), MiscGroup(n), MeterList(n), ColorPicker(n),
                MeterBox(n), LowerScaling(n), ScalingDash(n), UpperScaling(n), ChannelLabel(n), StripChart(n)})
            Controls.Add(MeterGroup(n))
            ' The SelectedIndexChanged handler is attached only further down, so this default
            ' choice fires nothing and ChannelColor is set directly on the next line; ColorTable
            ' needs at least NumberOfMeters entries.
            ColorPicker(n).SelectedIndex = n
            ChannelColor(n) = ColorTable(n)
            BetweenCallsPixels(n) = FIVE_PIXELS
            ' All four group buttons of a meter share one handler, which works out the meter and
            ' the group from the sender.
            For Each rb As RadioButton In {VoltageGroup(n), CurrentGroup(n), PowerGroup(n), MiscGroup(n)}
                AddHandler rb.CheckedChanged, AddressOf MeterGroup_CheckedChanged
            Next
            AddHandler MeterGroup(n).EnabledChanged, AddressOf MeterGroup_EnabledChanged
            AddHandler MeterList(n).SelectedIndexChanged, AddressOf MeterList_SelectedIndexChanged
            AddHandler ColorPicker(n).SelectedIndexChanged, AddressOf ColorPicker_SelectedIndexChanged
        Next
    End Sub

    ''' <summary>A group radio button fills its meter's list with the MasterMeterList names of that group.</summary>
    Private Sub MeterGroup_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim rb As RadioButton = DirectCast(sender, RadioButton)
        ' CheckedChanged also fires on the button being unchecked, so returning here refills the
        ' list only once per switch.
        If Not rb.Checked Then Exit Sub
        ' The button's parent is the meter's GroupBox, whose position in MeterGroup is the meter
        ' number.
        Dim n As Integer = Array.IndexOf(MeterGroup, rb.Parent)
        ' The button's position in the row plus one gives the group number that MasterMeterList
        ' entries carry as MeterNumber: 1 Voltage, 2 Current, 3 Power, 4 Analog.
        Dim group As Integer = Array.IndexOf({VoltageGroup(n), CurrentGroup(n), PowerGroup(n), MiscGroup(n)}, rb) + 1
        MeterList(n).Items.Clear()
        MeterList(n).Items.Add(GetTranslation("Disabled"))
        MeterList(n).Items.AddRange(MasterMeterList.Where(Function(m) m.MeterNumber = group).Select(Function(m) CObj(m.Name)).ToArray())
        ' Items.Clear leaves no selection, so choosing the first entry raises
        ' MeterList_SelectedIndexChanged, which blanks the chart and clears the scaling boxes for
        ' the new list.
        MeterList(n).SelectedIndex = 0
    End Sub

    ' StopMeters empties the lists; a group enabled again with an empty list refills it for the group still checked.
    Private Sub MeterGroup_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim group As GroupBox = DirectCast(sender, GroupBox)
        ' The group's radio buttons are found among its child controls; no meter has a checked
        ' button until one is clicked.
        Dim checkedGroup As RadioButton = group.Controls.OfType(Of RadioButton).FirstOrDefault(Function(r) r.Checked)
        If group.Enabled AndAlso iPQubeType = PQubeTypes.PQube3 AndAlso checkedGroup IsNot Nothing AndAlso
            MeterList(Array.IndexOf(MeterGroup, group)).Items.Count = 0 Then MeterGroup_CheckedChanged(checkedGroup, e)
    End Sub

    Private Sub MeterList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim n As Integer = Array.IndexOf(MeterList, sender)
        Dim name As String = CStr(MeterList(n).SelectedItem)
        ' The position in PopulateMeters' list, whose entry 0 is "Disabled".
        MeterListIndex(n) = Array.FindIndex(MasterMeterList, Function(m) m.Name = name) + 1
        ' A new selection discards the previous meter's history so the chart does not mix two
        ' quantities.
        BlankOutStripChart(n)
        ChannelLabel(n).Text = ""
        MeterBox(n).Image = Nothing
        Dim r As Integer = MeterIndexToRegister(MeterListIndex(n))
        ' With no register for the selection, the scaling boxes are emptied and nothing more is
        ' set up.
        If r = -1 Then
            LowerScaling(n).Clear()
            UpperScaling(n).Clear()
            Exit Sub
        End If
        ' A range of 0 to 0 counts as never set, so the entry's defaults are copied into the
        ' shared table entry; any meter that later selects the same register finds that range
        ' already in place.
        If ModbusNameRegisterTable(r).PresentMin = 0 And ModbusNameRegisterTable(r).PresentMax = 0 Then
            ModbusNameRegisterTable(r).PresentMin = ModbusNameRegisterTable(r).DefaultMin
            ModbusNameRegisterTable(r).PresentMax = ModbusNameRegisterTable(r).DefaultMax
        End If
        LowerScaling(n).Text = ModbusNameRegisterTable(r).PresentMin.ToString()
        UpperScaling(n).Text = ModbusNameRegisterTable(r).PresentMax.ToString()
    End Sub

    Private Sub ColorPicker_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim n As Integer = Array.IndexOf(ColorPicker, sender)
        ' The picker lists ColorTable names in order, so the selected index picks the matching
        ' colour, used from the next DrawMeter on.
        ChannelColor(n) = ColorTable(ColorPicker(n).SelectedIndex)
    End Sub

    ''' <summary>Forgets the meter's recent values and draws an empty strip chart.</summary>
    Private Sub BlankOutStripChart(ByVal n As Integer)
        For i As Integer = 0 To STRIP_POINTS - 1
            ' NaN marks an empty slot; DrawMeter skips NaN points, so the chart refills from the
            ' right as new readings arrive.
            UnscaledMeterValueHistory(n, i) = Single.NaN
        Next
        Dim bmp As New Bitmap(StripChart(n).Width, StripChart(n).Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            g.DrawRectangle(Pens.Gray, 0, 0, bmp.Width - 1, bmp.Height - 1)
        End Using
        StripChart(n).Image = bmp
    End Sub

    ''' <summary>Draws meter n from ModbusRegisterArray: value with units, meter picture and strip chart.</summary>
    Private Sub DrawMeter(ByVal n As Integer)
        Dim r As Integer = MeterIndexToRegister(MeterListIndex(n))
        ' A meter with no register selected or with its group disabled is left as it was drawn
        ' last.
        If r = -1 OrElse Not MeterGroup(n).Enabled Then Exit Sub
        Dim entry As ModbusNameRegister = ModbusNameRegisterTable(r)
        Dim value As Single = MeterValue(entry)
        ChannelLabel(n).ForeColor = ChannelColor(n)
        ' Rounding sets the number of decimals, so a value of 229.456 with Rounding 2 shows as
        ' "229.46 V".
        ChannelLabel(n).Text = value.ToString("F" & entry.Rounding) & " " & entry.Units

        Dim min As Single = entry.PresentMin
        ' Max is forced above min so the divisions below never divide by zero; an entry with range
        ' 0 to 0 draws as if it were 0 to 1.
        Dim max As Single = If(entry.PresentMax > entry.PresentMin, entry.PresentMax, entry.PresentMin + 1)
        Dim brush As New SolidBrush(ChannelColor(n))
        Dim pen As New Pen(ChannelColor(n), 2)

        Dim meter As New Bitmap(MeterBox(n).Width, MeterBox(n).Height)
        Using g As Graphics = Graphics.FromImage(meter)
            g.Clear(Color.White)
            ' The bar length is the value's place in the range, clamped to 0 to 1; for example,
            ' 150 on a 0 to 300 range gives 0.5, which fills 139 of the 278 inner pixels of a
            ' 280-pixel box.
            Dim fraction As Single = Math.Max(0, Math.Min(1, (value - min) / (max - min)))
            g.FillRectangle(brush, 1, 1, fraction * (meter.Width - 2), meter.Height - 2)
            g.DrawRectangle(Pens.Gray, 0, 0, meter.Width - 1, meter.Height - 1)
        End Using
        MeterBox(n).Image = meter

        ' The history shifts one place left, dropping the oldest reading so the newest always sits
        ' in the last slot.
        For i As Integer = 0 To STRIP_POINTS - 2
            UnscaledMeterValueHistory(n, i) = UnscaledMeterValueHistory(n, i + 1)
        Next
        UnscaledMeterValueHistory(n, STRIP_POINTS - 1) = value
        Dim chart As New Bitmap(StripChart(n).Width, StripChart(n).Height)
        Using g As Graphics = Graphics.FromImage(chart)
            g.Clear(Color.White)
            g.DrawRectangle(Pens.Gray, 0, 0, chart.Width - 1, chart.Height - 1)
            Dim points As New List(Of PointF)
            For i As Integer = 0 To STRIP_POINTS - 1
                If Not Single.IsNaN(UnscaledMeterValueHistory(n, i)) Then
                    ' Larger values plot higher, so max maps to the top row and min to the bottom;
                    ' on a 100-pixel chart with range 0 to 300, a value of 75 lands at (300 - 75)
                    ' / 300 * 99 = 74.25.
                    Dim y As Single = (max - UnscaledMeterValueHistory(n, i)) / (max - min) * (chart.Height - 1)
                    ' Each slot is BetweenCallsPixels apart horizontally, and y is clamped so
                    ' readings outside the range stay on the top or bottom edge.
                    points.Add(New PointF(i * BetweenCallsPixels(n), Math.Max(0, Math.Min(chart.Height - 1, y))))
                End If
            Next
            ' DrawLines needs at least two points, so the chart stays blank until two readings are
            ' in the history.
            If points.Count > 1 Then g.DrawLines(pen, points.ToArray())
        End Using
        StripChart(n).Image = chart
    End Sub

    ''' <summary>An entry's present value in ModbusRegisterArray: a float, or a signed 16-bit register.</summary>
    Private Function MeterValue(ByVal entry As ModbusNameRegister) As Single
        If entry.Float Then Return ModbusGetFloat(ModbusRegisterArray, CInt(entry.Register))
        Dim raw As Integer = ModbusGetShort(ModbusRegisterArray, CInt(entry.Register))
        ' The register comes back as 0 to 65535 and is read as two's complement, so a raw 65535
        ' becomes -1 and a raw 32768 becomes -32768.
        Return If(raw > 32767, raw - 65536, raw)
    End Function

    ''' <summary>
    ''' The meters the lists show (groups 1 Voltage, 2 Current, 3 Power &amp; Energy, 4 Analog &amp;
    ''' Temperature) and the entries the windows find by name or register, sorted by register.
    ''' </summary>
    Private Shared Function BuildRegisterTable() As ModbusNameRegister()
        Dim t As New List(Of ModbusNameRegister)
        ' Entries made through add share the same fixed constructor arguments; only the name,
        ' register, units, group, range and the show flag vary.
        Dim add = Sub(name As String, register As Integer, units As String, group As Integer, min As Single, max As Single, show As Boolean)
                      t.Add(New ModbusNameRegister(name, CUInt(register), True, show, min, max, 0, 0, 2, 3.0F, 1, units, 0, group, 0))
                  End Sub
        ' Older devices read bank 0 only.
        For i As Integer = 0 To 2
            t.Add(New ModbusNameRegister("L" & (i + 1) & "-N Voltage", CUInt(308 + 2 * i), True, True, 0, 300, 0, 0, 2, 1.0F, 0, "V", 0, 1, 0))
        Next
        For i As Integer = 0 To 2
            add("L" & (i + 1) & "-N Voltage", 308 + 2 * i, "V", 1, 0, 300, True)
            add({"L1-L2", "L2-L3", "L3-L1"}(i) & " Voltage", 314 + 2 * i, "V", 1, 0, 500, True)
        Next
        add("Frequency", 526, "Hz", 1, 45, 65, True)
        For i As Integer = 0 To 3
            add("I" & (i + 1) & " Current", 1500 + 2 * i, "A", 2, 0, 100, True)
        Next
        add("L1 Current Harmonic H1", 1720, "A", 2, 0, 100, False)
        add("L1 Current Harmonic H2", 1722, "A", 2, 0, 100, False)
        For i As Integer = 0 To 5
            add("VT" & (270 + i), 2138 + 2 * i, "V", 1, 0, 300, True)
        Next
        add("Power", 2336, "W", 3, 0, 50000, True)
        add("Reactive Power", 2344, "VAR", 3, 0, 50000, True)
        add("Apparent Power", 2352, "VA", 3, 0, 50000, True)
        add("Power Factor", 2360, "", 3, -1, 1, True)
        add("Net Energy", 2376, "Wh", 3, 0, 1000000, True)
        add("L1 Voltage Harmonic H1", 2800, "V", 1, 0, 300, False)
        add("L1 Voltage Harmonic H2", 2802, "V", 1, 0, 300, False)
        add("L1 Conducted Emissions 2000Hz", 3100, "V", 1, 0, 1, False)
        For i As Integer = 0 To 5
            t.Add(New ModbusNameRegister("Analog Channel " & (i + 1), CUInt(3476 + i), False, False, 0, 100, 0, 0, 0, 3.0F, 1, "V", 0, 4, 0))
        Next
        ' Each of these five starting registers begins a bank of nine entries two registers apart,
        ' named by their own register, so 3486 covers 3486 through 3502.
        For Each first As Integer In {3486, 3514, 3552, 3570, 3588}
            For i As Integer = 0 To 8
                add("VFD " & (first + 2 * i), first + 2 * i, "W", 3, 0, 50000, False)
            Next
        Next
        For i As Integer = 0 To 4
            add("Power Reduction " & (i + 1), 3540 + 2 * i, "W", 3, 0, 50000, False)
        Next
        add("Temperature Probe A", 3822, "°C", 4, -20, 80, True)
        add("Temperature Probe B", 3838, "°C", 4, -20, 80, True)
        add("L1 Conducted Emissions 8K", 4400, "V", 1, 0, 1, False)
        ' OrderBy is a stable sort, so where registers repeat, as 308, 310 and 312 do, the entries
        ' made in the first loop stay ahead of those made through add.
        Return t.OrderBy(Function(r) r.Register).ToArray()
    End Function

End Class
