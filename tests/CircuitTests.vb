''' <summary>
''' Opens circuit windows from Main's toggle buttons and checks what they show. That includes energy
''' split into integer, decimal and unit labels, power with its unit, power factor, and per-channel
''' current and voltage rows with names and units. The single circuit shows one channel row and
''' hides the rest, while the three-phase circuit shows three. Pressing a toggle again closes its
''' window, closing the window unchecks the toggle, and the next press opens it anew.
''' </summary>
Public Class CircuitTests


    <Fact>
    Public Sub SingleCircuitShowsItsChannel()
        WithDevice(Nothing, Sub(dev)
            Ui(Sub() Press(TalvoDex.My.MyProject.Forms.Main.btnC2))
            ' A fixed pause lets the window fill before it is read.
            Thread.Sleep(1000)
            Ui(Sub()
                   Dim window = TalvoDex.My.MyProject.Forms.Circuit2
                   Assert.True(window.Visible)
                   Assert.Equal("Load2", window.lbName.Text)
                   ' 15 kWh is split across three labels as "15", ".00" and "kWh".
                   Assert.Equal({"15", ".00", "kWh"}, {window.lbNetWh.Text, window.lbNetWh2.Text, window.lbNetWh3.Text})
                   Assert.Equal({"15", ".01", "kWh"}, {window.lbConWh.Text, window.lbConWh2.Text, window.lbConWh3.Text})
                   Assert.Equal({"1.50", "kW"}, {window.lbW1.Text, window.lbW2.Text})
                   Assert.Equal("0.940", window.lbPF1.Text)
                   Assert.Equal({"I4", "3.10", "A"}, {window.labI1.Text, window.lbI1.Text, window.lbI1U.Text})
                   Assert.Equal({"L1-N", "230.10", "V"}, {window.labV1.Text, window.lbV1.Text, window.lbV1U.Text})
                   Assert.False(window.lbI2.Visible)
                   ' The power picture must have been drawn, though its content is not checked.
                   Assert.NotNull(window.pW.Image)
                   window.Close()
                   Assert.False(TalvoDex.My.MyProject.Forms.Main.btnC2.Checked)
               End Sub)
            ' Closed by its own close box, the window opens again on the next click.
            Ui(Sub() Press(TalvoDex.My.MyProject.Forms.Main.btnC2))
            Thread.Sleep(500)
            Ui(Sub()
                   Assert.True(TalvoDex.My.MyProject.Forms.Circuit2.Visible)
                   Press(TalvoDex.My.MyProject.Forms.Main.btnC2)
                   ' The window must be gone from OpenForms, not just hidden.
                   Assert.False(Application.OpenForms.OfType(Of TalvoDex.Circuit2).Any())
               End Sub)
        End Sub)
    End Sub

    <Fact>
    Public Sub ThreePhaseCircuitShowsThreeChannels()
        WithDevice(Nothing, Sub(dev)
            Ui(Sub() Press(TalvoDex.My.MyProject.Forms.Main.btnC1))
            Thread.Sleep(1000)
            Ui(Sub()
                   Dim window = TalvoDex.My.MyProject.Forms.Circuit1
                   Assert.Equal({"125", ".00", "kWh"}, {window.lbNetWh.Text, window.lbNetWh2.Text, window.lbNetWh3.Text})
                   Assert.Equal({"6.90", "kW"}, {window.lbW1.Text, window.lbW2.Text})
                   Assert.Equal({"I1", "I2", "I3"}, {window.labI1.Text, window.labI2.Text, window.labI3.Text})
                   Assert.Equal({"10.20", "9.80", "10.50"}, {window.lbI1.Text, window.lbI2.Text, window.lbI3.Text})
                   Assert.Equal({"L1-N", "L2-N", "L3-N"}, {window.labV1.Text, window.labV2.Text, window.labV3.Text})
                   ' Peak values pair a number label with a separate unit label.
                   Assert.Equal({"32.50", "A"}, {window.peakA1cyc.Text, window.peakA1cycU.Text})
                   Assert.Equal({"7.30", "kVA"}, {window.peakVA15min.Text, window.peakVA15minU.Text})
                   Press(TalvoDex.My.MyProject.Forms.Main.btnC1)
               End Sub)
        End Sub)
    End Sub
End Class
