''' <summary>
''' Opens the scope window on a connected device and passes the main window to a check of the
''' voltage and current phase data it holds.
''' </summary>
Public Class ScopeTests

    ''' <summary>
    ''' The scope button is expected to be disabled while the window is open and enabled again after
    ''' Close, so every test using this helper also checks that pairing.
    ''' </summary>
    Private Shared Sub OpenScope(file As String, check As Action(Of TalvoDex.Main))
        WithDevice(file, Sub(dev)
            Ui(Sub() TalvoDex.My.MyProject.Forms.Main.btnScope.PerformClick())
            Thread.Sleep(1500)
            Ui(Sub()
                   Dim m = TalvoDex.My.MyProject.Forms.Main
                   Assert.True(TalvoDex.My.MyProject.Forms.Scope.Visible)
                   Assert.False(m.btnScope.Enabled)
                   check(m)
                   TalvoDex.My.MyProject.Forms.Scope.Close()
                   Assert.True(m.btnScope.Enabled)
               End Sub)
        End Sub)
    End Sub

    <Fact>
    Public Sub ScopeShowsPhaseValuesOfTheDevice()
        OpenScope(Nothing, Sub(m)
                               ' Decimal literals keep these RMS comparisons exact rather than
                               ' subject to floating-point rounding.
                               Assert.Equal({230.1D, 229.8D, 230.4D}, m.Voltage.RMS)
                               Assert.Equal({"L1-N", "L2-N", "L3-N"}, m.Voltage.Labels)
                               Assert.Equal(" V", m.Voltage.Units)
                               Assert.Equal(500D, m.Voltage.PeakValue)
                               Assert.Equal({10.2D, 9.8D, 10.5D}, m.Current.RMS)
                               Assert.Equal(" A", m.Current.Units)
                               Assert.Equal({-30D, -150D, 90D}, m.Current.VectorAng)
                               Assert.StartsWith("L2-N: 229.8 V", TalvoDex.My.MyProject.Forms.Scope.VoltageLabels(1).Text)
                           End Sub)
    End Sub

    <Fact>
    Public Sub FourWireConfigurationShowsLineToLine()
        ' Setting register 1022 to 4 switches the voltages to line-to-line labels, with values
        ' near 399 V instead of near 230 V.
        OpenScope(Device.SampleWith("1022=4"), Sub(m)
                                                   Assert.Equal({"L1-L2", "L2-L3", "L3-L1"}, m.Voltage.Labels)
                                                   Assert.Equal({398.6D, 399.1D, 398.9D}, m.Voltage.RMS)
                                               End Sub)
    End Sub
End Class
