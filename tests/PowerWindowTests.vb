''' <summary>
''' Opens the dual power and VFD windows from the connected main window and checks the formatted
''' readings they show after a short wait. It then checks that the opening button is enabled once
''' the window is closed.
''' </summary>
Public Class PowerWindowTests

    <Fact>
    Public Sub DualPowerShowsPrefixedPowersVoltagesAndCurrents()
        WithDevice(Nothing, Sub(dev)
            Ui(Sub() TalvoDex.My.MyProject.Forms.Main.btnDualPower.PerformClick())
            ' The window fills its labels on later updates, so the test waits 1.5 seconds before
            ' reading them.
            Thread.Sleep(1500)
            Ui(Sub()
                   Dim window = TalvoDex.My.MyProject.Forms.DualPower
                   Assert.Equal("12.50kW", window.PowerOut.Text)
                   Assert.Equal("13.80kVA", window.VAIn.Text)
                   ' Labels carry an SI prefix, so a power factor of 0.96 reads as 960.00m.
                   Assert.Equal("960.00m", window.tPFOut.Text)
                   Assert.Equal("94.70%", window.Efficiency.Text)
                   Assert.Equal("230.10V", window.V1in.Text)
                   Assert.Equal("4.20A", window.I1in.Text)
                   Assert.Equal("1.30A", window.I3out.Text)
                   window.Close()
                   Assert.True(TalvoDex.My.MyProject.Forms.Main.btnDualPower.Enabled)
               End Sub)
        End Sub)
    End Sub

    <Fact>
    Public Sub VfdShowsAveragesAmplitudesAndRipples()
        ' A ripple below 1 % stays in percent, and so does the next channel.
        WithDevice(Device.SampleWith("", "3.1, 2.7, 4.2, 5.3", "3.1, 2.7, 0.5, 5.3"), Sub(dev)
            Ui(Sub() TalvoDex.My.MyProject.Forms.Main.btnVFD.PerformClick())
            Thread.Sleep(1500)
            Ui(Sub()
                   Dim window = TalvoDex.My.MyProject.Forms.VFD
                   Assert.Equal("310.5000V", window.Avg6.Text)
                   Assert.Equal("324.5000V", window.Avg19.Text)
                   Assert.Equal("14.5000V", window.Amp8.Text)
                   Assert.Equal("0.50%", window.Rip6.Text)
                   Assert.Equal("5.30%", window.Rip7.Text)
                   Assert.Equal("1.70%", window.Rip17.Text)
                   window.Close()
                   Assert.True(TalvoDex.My.MyProject.Forms.Main.btnVFD.Enabled)
               End Sub)
        End Sub)
    End Sub
End Class
