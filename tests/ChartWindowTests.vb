''' <summary>
''' Checks the emission and harmonic windows end to end. Each test clicks one of Main's buttons on
''' the UI thread, waits by a fixed pause or by polling, and then compares Main's stored data and
''' the window's chart and labels with expected values. Tests finish by closing the window and,
''' where checked, confirming that Main's button is enabled again. The 8 to 150 kHz button is also
''' checked against the values given to Device.SampleWith: a refused open shows a message box and
''' leaves no window.
''' </summary>
Public Class ChartWindowTests


    <Fact>
    Public Sub Emissions2To9kHzShowMaximumAndThreePhases()
        WithDevice(Nothing, Sub(dev)
            Ui(Sub() TalvoDex.My.MyProject.Forms.Main.btnHF2_9k.PerformClick())
            Thread.Sleep(1500)
            Ui(Sub()
                   Dim m = TalvoDex.My.MyProject.Forms.Main
                   Dim window = TalvoDex.My.MyProject.Forms.HF_2_9kHz
                   ' maxVals is the bare text, and the window puts "Max: " in front of it.
                   Assert.Equal("0.80V @ 2.80kHz (L2-E)", m.hf2_9k.maxVals)
                   Assert.Equal("Max: 0.80V @ 2.80kHz (L2-E)", window.lbMax.Text)
                   ' The names are compared exactly, trailing space included.
                   Assert.Equal({"L1-E ", "L2-E ", "L3-E "}, window.Chart1.Series.Select(Function(s) s.Name))
                   Assert.All(window.Chart1.Series, Sub(s) Assert.Equal(36, s.Points.Count))
                   window.Close()
                   Assert.True(m.btnHF2_9k.Enabled)
               End Sub)
        End Sub)
    End Sub

    <Fact>
    Public Sub Emissions8To150kHzNeedFirmware397()
        WithDevice(Device.SampleWith("1002=6"), Sub(dev)
            ' The click is queued rather than awaited, because it raises a modal message box whose
            ' text TakeMessageBox then reads.
            UiLater(Sub() TalvoDex.My.MyProject.Forms.Main.btnHF8_150k.PerformClick())
            Assert.Equal("PQube3 firmware update required.", TakeMessageBox())
            Ui(Sub() Assert.False(Application.OpenForms.OfType(Of TalvoDex.HF_8_150kHz).Any()))
        End Sub)
        ' A newer major version opens the window at any minor.
        WithDevice(Device.SampleWith("1000=4,1001=0"), Sub(dev)
            UiLater(Sub() TalvoDex.My.MyProject.Forms.Main.btnHF8_150k.PerformClick())
            WaitFor(Function() Application.OpenForms.OfType(Of TalvoDex.HF_8_150kHz).Any())
            Ui(Sub() TalvoDex.My.MyProject.Forms.HF_8_150kHz.Close())
        End Sub)
    End Sub

    <Fact>
    Public Sub Emissions8To150kHzReadTheirOwnBlock()
        WithDevice(Nothing, Sub(dev)
            Ui(Sub() TalvoDex.My.MyProject.Forms.Main.btnHF8_150k.PerformClick())
            WaitFor(Function() TalvoDex.My.MyProject.Forms.Main.hf8_150k.maxVals = "0.60V @ 20.00kHz (L3-E)")
            ' Main's data can arrive before the window redraws, so a pause follows the wait.
            Thread.Sleep(1500)
            Ui(Sub()
                   Dim window = TalvoDex.My.MyProject.Forms.HF_8_150kHz
                   ' Four series of 72 points, against three series of 36 in the 2 to 9 kHz
                   ' window.
                   Assert.Equal(4, window.Chart1.Series.Count)
                   Assert.All(window.Chart1.Series, Sub(s) Assert.Equal(72, s.Points.Count))
                   Assert.Equal("Max: 0.60V @ 20.00kHz (L3-E)", window.lbMax.Text)
                   window.Close()
                   Assert.True(TalvoDex.My.MyProject.Forms.Main.btnHF8_150k.Enabled)
               End Sub)
        End Sub)
    End Sub

    <Fact>
    Public Sub VoltageHarmonicsGiveCountsMaximumAndUnit()
        WithDevice(Nothing, Sub(dev)
            Ui(Sub() TalvoDex.My.MyProject.Forms.Main.btnVHarm.PerformClick())
            Thread.Sleep(1500)
            Ui(Sub()
                   Dim m = TalvoDex.My.MyProject.Forms.Main
                   Assert.Equal(150, m.voltHarm.Counts.Length)
                   Assert.Equal(230.4D, m.voltHarm.Counts(100))
                   Assert.Equal(0.667D, m.voltHarm.Counts(52))
                   Assert.Equal(230.4D, m.voltHarm.maxValue)
                   Assert.Equal(" V", m.voltHarm.unit)
                   Dim window = TalvoDex.My.MyProject.Forms.Voltage_Harmonics
                   Assert.All(window.Chart1.Series, Sub(s) Assert.Equal(50, s.Points.Count))
                   ' There are two spaces because the window adds "Units: " before a unit that
                   ' itself starts with a space.
                   Assert.Equal("Units:  V", window.lbUnit.Text)
                   window.Close()
                   ' Closing the window re-enables btnVHarm through Harmonics_Disposed.
                   Assert.True(m.btnVHarm.Enabled)
               End Sub)
        End Sub)
    End Sub
End Class
