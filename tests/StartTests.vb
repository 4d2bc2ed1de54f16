''' <summary>
''' Checks the main window before any connection, along with its side windows: the connection panel,
''' the six disabled meter groups, the control and log windows, and the expand button. These tests
''' expect Main to be disconnected, which relies on earlier tests in the run having disconnected.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainWindowShowsPanelMetersAndTools()
        Ui(Sub() TalvoDex.My.MyProject.Forms.Main.Show())
        Ui(Sub()
               Dim m = TalvoDex.My.MyProject.Forms.Main
               Assert.True(m.NetworkGroup.Visible)
               Assert.True(m.ConnectButton.Enabled)
               Assert.False(m.DisconnectButton.Enabled)
               Dim groups = m.Controls.OfType(Of GroupBox).Where(Function(g) g.Text.StartsWith("Meter")).ToList()
               Assert.Equal(6, groups.Count)
               Assert.All(groups, Sub(g) Assert.False(g.Enabled))
               Assert.False(m.btnScope.Enabled)
               Assert.True(m.btnAbout.Enabled)
           End Sub)
    End Sub

    <Fact>
    Public Sub ControlWindowHoldsIntervalAndOpensLog()
        Ui(Sub()
               Dim m = TalvoDex.My.MyProject.Forms.Main
               m.Show()
               m.ViewControlButton.PerformClick()
               Assert.True(m.ControlForm.Visible)
               Assert.Equal("1", m.ControlForm.TimerTickInterval.Text)
               m.ControlForm.ViewLogButton.PerformClick()
               Assert.True(m.LogForm.Visible)
           End Sub)
        Ui(Sub()
               Dim m = TalvoDex.My.MyProject.Forms.Main
               m.LogForm.AppendToLog("entry from the test")
               Assert.Contains("entry from the test", m.LogForm.ProgramLog.Text)
               m.LogForm.CloseLogButton.PerformClick()
               Assert.False(m.LogForm.Visible)
               Assert.True(m.ControlForm.ViewLogButton.Enabled)
               m.ControlForm.Close()
               ' Closing the control window is expected to leave the same instance undisposed for
               ' later use through ControlForm.
               Assert.False(m.ControlForm.IsDisposed)
           End Sub)
    End Sub

    <Fact>
    Public Sub ExpandButtonTogglesWidth()
        Ui(Sub()
               Dim m = TalvoDex.My.MyProject.Forms.Main
               m.Show()
               Assert.Equal(">", m.ExpandButton.Text)
               ' When collapsed, the client area ends at the button's right edge. When expanded,
               ' it must be more than 200 pixels wider than that edge, and a second click restores
               ' the collapsed width.
               Assert.Equal(m.ExpandButton.Right, m.ClientSize.Width)
               m.ExpandButton.PerformClick()
               Assert.Equal("<", m.ExpandButton.Text)
               Assert.True(m.ClientSize.Width > m.ExpandButton.Right + 200)
               m.ExpandButton.PerformClick()
               Assert.Equal(">", m.ExpandButton.Text)
               Assert.Equal(m.ExpandButton.Right, m.ClientSize.Width)
           End Sub)
    End Sub
End Class
