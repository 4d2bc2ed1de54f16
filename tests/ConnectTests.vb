''' <summary>
''' Connects the shared main window to a device process started by Harness and checks labels, button
''' states and meter lists against what the served register file holds. That file is either the
''' sample or a copy edited by SampleWith. Every test works on the one Main instance from My.Forms,
''' on the harness UI thread. WithDevice disconnects in a Finally block, so the window is left ready
''' for the next test.
''' </summary>
Public Class ConnectTests

    <Fact>
    Public Sub ConnectFillsDeviceAndDisconnectClears()
        Using dev As New Device()
            ' Connect returns half a second after DisconnectButton is enabled, so the first poll
            ' has filled the labels checked below.
            Connect(dev)
            Ui(Sub()
                   Dim m = TalvoDex.My.MyProject.Forms.Main
                   Assert.Equal("Device type: PQube 3e", m.lbPQubeType.Text)
                   Assert.Equal("Device Version: 3.9.8", m.lbPQubeVersion.Text)
                   Assert.True(m.btnScope.Enabled AndAlso m.btnPQCommands.Enabled AndAlso m.btnRecorder.Enabled)
                   Assert.True(m.btnDualPower.Enabled)
                   Assert.True(m.btnVFD.Enabled)
                   ' One 3-phase circuit and two single circuits in the sample.
                   Assert.True(m.btnC1.Enabled AndAlso m.btnC2.Enabled AndAlso m.btnC3.Enabled)
                   Assert.False(m.btnC4.Enabled)
                   Assert.Contains("Power Reduction 1", m.MasterMeterList.Select(Function(x) x.Name))
               End Sub)
            Disconnect()
            Ui(Sub()
                   Dim m = TalvoDex.My.MyProject.Forms.Main
                   Assert.False(m.btnScope.Enabled OrElse m.btnDualPower.Enabled OrElse m.btnC1.Enabled)
                   Assert.True(m.ConnectButton.Enabled)
                   Assert.Empty(m.DataRecorderList)
               End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub PickedMeterShowsValueScaleAndCharts()
        WithDevice(Nothing, Sub(dev)
            Ui(Sub()
                   Dim m = TalvoDex.My.MyProject.Forms.Main
                   Dim group = m.Controls.OfType(Of GroupBox).First(Function(g) g.Text = "Meter 2")
                   ' Choosing Current refills the combo box with Disabled and the four currents.
                   ' Selecting I2 then sets the two scale text boxes to 0 and 100.
                   group.Controls.OfType(Of RadioButton).First(Function(r) r.Text = "Current").Checked = True
                   Dim list = group.Controls.OfType(Of ComboBox).First()
                   Assert.Equal({"Disabled", "I1 Current", "I2 Current", "I3 Current", "I4 Current"}, list.Items.Cast(Of String))
                   list.SelectedItem = "I2 Current"
                   Assert.Equal({"0", "100"}, group.Controls.OfType(Of TextBox).Select(Function(t) t.Text))
               End Sub)
            ' The reading arrives with a later poll, so the label is retried every 100 ms for up
            ' to 10 seconds instead of asserted at once.
            WaitFor(Function() TalvoDex.My.MyProject.Forms.Main.Controls.OfType(Of GroupBox).First(Function(g) g.Text = "Meter 2") _
                        .Controls.OfType(Of Label).Any(Function(l) l.Text = "9.80 A"))
            Ui(Sub()
                   Dim group = TalvoDex.My.MyProject.Forms.Main.Controls.OfType(Of GroupBox).First(Function(g) g.Text = "Meter 2")
                   Assert.All(group.Controls.OfType(Of PictureBox), Sub(p) Assert.NotNull(p.Image))
               End Sub)
        End Sub)
    End Sub

    <Fact>
    Public Sub ChosenMeterKeepsItsValueAcrossAModalBox()
        WithDevice(Nothing, Sub(dev)
            Dim group As GroupBox = Ui(Function() TalvoDex.My.MyProject.Forms.Main.Controls.OfType(Of GroupBox).First(Function(g) g.Text = "Meter 1"))
            Ui(Sub() PickMeter(TalvoDex.My.MyProject.Forms.Main, "Meter 1", "Voltage", "L1-N Voltage"))
            WaitFor(Function() group.Controls.OfType(Of Label).Any(Function(l) l.Text = "230.10 V"))
            ' MessageBox.Show blocks until it is closed, so it is posted without waiting.
            ' TakeMessageBox closes it, and the sleep lets polling resume before the selection and
            ' value are checked.
            UiLater(Sub() MessageBox.Show(TalvoDex.My.MyProject.Forms.Main, "modal"))
            TakeMessageBox()
            Thread.Sleep(1500)
            Ui(Sub()
                   Assert.Equal("L1-N Voltage", group.Controls.OfType(Of ComboBox).First().SelectedItem)
                   Assert.Contains(group.Controls.OfType(Of Label), Function(l) l.Text = "230.10 V")
               End Sub)
        End Sub)
    End Sub

    <Fact>
    Public Sub ModelCodeBeyondTheNamesIsShownAsPlainPQube3()
        ' Register 1057 is set to 12, past the named model codes, and the type label is expected
        ' to fall back to the base type.
        WithDevice(Device.SampleWith("1057=12"), Sub(dev)
            Ui(Sub() Assert.Equal("Device type: PQube 3", TalvoDex.My.MyProject.Forms.Main.lbPQubeType.Text))
        End Sub)
    End Sub

    <Fact>
    Public Sub RefusedConnectionGivesMessageAndEnablesNothing()
        ' Dispose kills the process, so the port read here is free with nothing listening, and the
        ' connection is refused.
        Dim port As Integer
        Using dev As New Device()
            port = dev.Port
        End Using
        PressConnect(port)
        ' PressConnect does not wait, because the refusal opens a modal box. TakeMessageBox waits
        ' for that box, returns its text and closes it.
        Assert.StartsWith("Unable to connect to 127.0.0.1:" & port, TakeMessageBox())
        Ui(Sub()
               Dim m = TalvoDex.My.MyProject.Forms.Main
               Assert.True(m.ConnectButton.Enabled)
               Assert.False(m.DisconnectButton.Enabled OrElse m.btnScope.Enabled)
               Assert.Contains("Connection failed", m.LogForm.ProgramLog.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub DeviceWithoutVersionIsRefused()
        ' Zeroing registers 1000 and 1001 leaves no version to read, so the connect is expected to
        ' fail with a message and keep the tools disabled.
        Using dev As New Device(Device.SampleWith("1000=0,1001=0"))
            PressConnect(dev.Port)
            Assert.Contains("Unable to get PQube Version", TakeMessageBox())
            Ui(Sub() Assert.False(TalvoDex.My.MyProject.Forms.Main.btnScope.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub ClassicDeviceGetsWholeListAndNoGroups()
        ' Setting registers 1000 and 1001 to 1 and 4 gives the classic type, whose meter groups
        ' offer the whole list and disable the kind radio buttons.
        WithDevice(Device.SampleWith("1000=1,1001=4"), Sub(dev)
            Ui(Sub()
                   Dim m = TalvoDex.My.MyProject.Forms.Main
                   Assert.Equal("Device type: PQube Classic", m.lbPQubeType.Text)
                   Dim group = m.Controls.OfType(Of GroupBox).First(Function(g) g.Text = "Meter 1")
                   Assert.Equal({"Disabled", "L1-N Voltage", "L2-N Voltage", "L3-N Voltage"}, group.Controls.OfType(Of ComboBox).First().Items.Cast(Of String))
                   Assert.All(group.Controls.OfType(Of RadioButton), Sub(r) Assert.False(r.Enabled))
               End Sub)
        End Sub)
    End Sub
End Class
