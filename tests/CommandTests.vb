''' <summary>
''' Drives the commands window: it reads the device information and layout, presses command buttons,
''' and checks the tick or cross each shows and the write the device reports. OpenCommands opens the
''' window from Main on the UI thread. What the window shows is checked at once, while the device's
''' report is polled afterwards with WaitFor.
''' </summary>
Public Class CommandTests

    Private Shared Function ShownColor(picture As PictureBox) As Color
        ' Reads the colour at (8, 8) of the result image: green for an accepted write and red for
        ' a refused one in these tests.
        Return CType(picture.Image, Bitmap).GetPixel(8, 8)
    End Function

    Private Shared Sub OpenCommands()
        Ui(Sub() TalvoDex.My.MyProject.Forms.Main.btnPQCommands.PerformClick())
    End Sub

    <Fact>
    Public Sub SnapshotWritesItsRegisterAndShowsTick()
        WithDevice(Nothing, Sub(dev)
            OpenCommands()
            Ui(Sub()
                   Dim window = TalvoDex.My.MyProject.Forms.PQubeCommands
                   Assert.Equal("Firmware Version: 1.2", window.lbFirmwA.Text)
                   Assert.Equal("Model: ENV2-THP-B01", window.lbModelB.Text)
                   ' With probe B shown, the annual energy reset sits under the energy reset, and Close under it.
                   Assert.Equal(window.ResetEnergyGroup.Bottom + 5, window.ResetAnEnergyGroup.Top)
                   ' Close sits 6 pixels below the annual reset group, one more than the gap above
                   ' it.
                   Assert.Equal(window.ResetAnEnergyGroup.Bottom + 6, window.btnClose.Top)
                   window.SnapshotButton.PerformClick()
                   Assert.Equal(Color.Green.ToArgb(), ShownColor(window.pSnap).ToArgb())
                   ' The button is enabled again after the click.
                   Assert.True(window.SnapshotButton.Enabled)
               End Sub)
            WaitFor(Function() dev.Printed("write 190 = 1"))
            Ui(Sub() TalvoDex.My.MyProject.Forms.PQubeCommands.btnClose.PerformClick())
        End Sub)
    End Sub

    <Fact>
    Public Sub RefusedWriteShowsCross()
        ' The device set up here refuses the snapshot write, as its printed "refused write" line
        ' confirms.
        WithDevice(Device.SampleWith("", "[166, 190,", "[166,"), Sub(dev)
            OpenCommands()
            Ui(Sub()
                   Dim window = TalvoDex.My.MyProject.Forms.PQubeCommands
                   window.SnapshotButton.PerformClick()
                   Assert.Equal(Color.Red.ToArgb(), ShownColor(window.pSnap).ToArgb())
                   window.btnClose.PerformClick()
               End Sub)
            WaitFor(Function() dev.Printed("refused write 190 = 1"))
        End Sub)
    End Sub

    <Fact>
    Public Sub HarmonicOfInterestWritesTypedNumber()
        ' The harmonic group is shown for the older devices.
        WithDevice(Device.SampleWith("1000=1,1001=4"), Sub(dev)
            OpenCommands()
            Ui(Sub()
                   Dim window = TalvoDex.My.MyProject.Forms.PQubeCommands
                   Assert.True(window.HarmonicGroup.Visible)
                   window.SetHarmText.Text = "seven"
                   window.SetHarmButton.PerformClick()
                   ' A non-number leaves the button enabled; only the later value 7 is looked for
                   ' in the device's report.
                   Assert.True(window.SetHarmButton.Enabled)
                   window.SetHarmText.Text = "7"
                   window.SetHarmButton.PerformClick()
                   window.btnClose.PerformClick()
               End Sub)
            WaitFor(Function() dev.Printed("write 166 = 7"))
        End Sub)
    End Sub
End Class
