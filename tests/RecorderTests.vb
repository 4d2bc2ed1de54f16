''' <summary>
''' Records chosen meters to a temporary file through the recorder window and checks the file's
''' header and rows. It also checks how the add window builds the recorder's meter list.
''' </summary>
Public Class RecorderTests

    <Fact>
    Public Sub RecordsHeaderAndOneLineATick()
        Dim file As String = Path.GetTempFileName()
        WithDevice(Nothing, Sub(dev)
            Ui(Sub()
                   Dim m = TalvoDex.My.MyProject.Forms.Main
                   PickMeter(m, "Meter 1", "Voltage", "L1-N Voltage")
                   PickMeter(m, "Meter 2", "Current", "I1 Current")
                   ' The output path is a shared field on Main, so it must be set before recording
                   ' starts.
                   TalvoDex.Main.DataRecordFile = file
                   m.btnRecorder.PerformClick()
                   Dim recorder = TalvoDex.My.MyProject.Forms.DataRecorder
                   Assert.Equal({"L1-N Voltage", "I1 Current"}, recorder.ListOfMeters.Items.Cast(Of String))
                   recorder.StartRecordButton.PerformClick()
                   Assert.True(m.RecordingStatus.Visible)
               End Sub)
            ' Recording runs for 2.5 seconds and the test expects exactly two data rows below the
            ' header, so the count depends on the tick interval.
            Thread.Sleep(2500)
            Ui(Sub() TalvoDex.My.MyProject.Forms.DataRecorder.StopRecordButton.PerformClick())
            ' The separator comes from a shared field and the decimal point from the form
            ' instance. Values such as 230.1 are therefore matched with whichever point the
            ' program uses.
            Dim sep As Char = TalvoDex.Main.csv
            Dim dp As Char = Ui(Function() TalvoDex.My.MyProject.Forms.Main.decpoint)
            Dim lines = System.IO.File.ReadAllLines(file)
            Assert.Equal("Time" & sep & "L1-N Voltage (V)" & sep & "I1 Current (A)", lines(0))
            Assert.Equal(3, lines.Length)
            Assert.All(lines.Skip(1), Sub(l) Assert.EndsWith(sep & "230" & dp & "1" & sep & "10" & dp & "2", l))
            Ui(Sub() Assert.True(TalvoDex.My.MyProject.Forms.DataRecorder.StartRecordButton.Enabled))
        End Sub)
        System.IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub ListedNameIsNotImportedTwiceAndEmptyListCannotStart()
        WithDevice(Nothing, Sub(dev)
            Ui(Sub()
                   Dim m = TalvoDex.My.MyProject.Forms.Main
                   m.btnRecorder.PerformClick()
                   Dim recorder = TalvoDex.My.MyProject.Forms.DataRecorder
                   Assert.Empty(recorder.ListOfMeters.Items)
                   Assert.False(recorder.StartRecordButton.Enabled)
                   recorder.btnAdd.PerformClick()
                   Dim adder = TalvoDex.My.MyProject.Forms.MetersToAdd
                   adder.ListOfMeters.SelectedItem = "L2-N Voltage"
                   adder.btnImport.PerformClick()
                   ' The same name is imported a second time to check that the recorder list and
                   ' DataRecorderList each keep a single entry.
                   adder.ListOfMeters.SelectedItem = "L2-N Voltage"
                   adder.btnImport.PerformClick()
                   Assert.Equal({"L2-N Voltage"}, recorder.ListOfMeters.Items.Cast(Of String))
                   Assert.Equal(1, m.DataRecorderList.Count)
                   Assert.True(recorder.StartRecordButton.Enabled)
                   adder.btnClose.PerformClick()
                   Assert.True(recorder.btnAdd.Enabled)
               End Sub)
        End Sub)
    End Sub
End Class
