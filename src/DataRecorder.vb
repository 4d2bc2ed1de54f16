''' <summary>The data recorder: the meters to record, the file and the interval; Start and Stop.</summary>
Public Class DataRecorder
    Inherits Form

    Friend WithEvents FilePath As TextBox
    Friend WithEvents btnBrowse As Button
    Friend WithEvents ListOfMeters As ListBox
    Friend WithEvents btnAdd As Button
    Friend WithEvents lbWarning As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents TimerTickInterval As NumericUpDown
    Friend WithEvents StartRecordButton As Button
    Friend WithEvents StopRecordButton As Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.FilePath = New TextBox With {.Location = New Point(12, 12), .Size = New Size(250, 20), .ReadOnly = True}
        Me.btnBrowse = New Button With {.Location = New Point(268, 10), .Size = New Size(30, 23), .Text = "..."}
        Me.ListOfMeters = New ListBox With {.Location = New Point(12, 40), .Size = New Size(286, 160)}
        Me.btnAdd = New Button With {.Location = New Point(12, 205), .Size = New Size(100, 23), .Text = "Add Meters"}
        Me.lbWarning = New Label With {.Location = New Point(118, 210), .Size = New Size(180, 15), .ForeColor = Color.Red,
            .Text = "The recorder holds at most 100 meters.", .Visible = False}
        Me.Label1 = New Label With {.Location = New Point(12, 240), .Size = New Size(150, 15), .Text = "Interval (seconds)"}
        Me.TimerTickInterval = New NumericUpDown With {.Location = New Point(170, 237), .Size = New Size(60, 20), .Minimum = 1, .Maximum = 3600, .Value = 1}
        Me.StartRecordButton = New Button With {.Location = New Point(12, 268), .Size = New Size(140, 23), .Text = "Start", .Enabled = False}
        Me.StopRecordButton = New Button With {.Location = New Point(158, 268), .Size = New Size(140, 23), .Text = "Stop", .Enabled = False}
        Me.ClientSize = New Size(310, 300)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.FilePath, Me.btnBrowse, Me.ListOfMeters, Me.btnAdd, Me.lbWarning,
            Me.Label1, Me.TimerTickInterval, Me.StartRecordButton, Me.StopRecordButton})
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "DataRecorder"
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        ' The dialog opens on the present record file, so Cancel leaves it unchanged.
        Using dialog As New SaveFileDialog With {.Filter = "CSV (*.csv)|*.csv", .FileName = Main.DataRecordFile}
            If dialog.ShowDialog() = DialogResult.OK Then
                Main.DataRecordFile = dialog.FileName
                ' Only the file name is shown. The full path stays in Main.DataRecordFile, which
                ' Start opens.
                FilePath.Text = IO.Path.GetFileName(Main.DataRecordFile)
            End If
        End Using
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' The button stays disabled while MetersToAdd is open, so it cannot be shown again from
        ' here.
        btnAdd.Enabled = False
        MetersToAdd.Show()
    End Sub

    Private Sub StartRecordButton_Click(sender As Object, e As EventArgs) Handles StartRecordButton.Click
        ' Passing False overwrites any existing file rather than appending.
        Main.DRWriter = New IO.StreamWriter(Main.DataRecordFile, False)
        Dim header As String = "Time"
        For Each name As String In Main.DataRecorderList
            ' Each header column is the recorder name followed by its units in parentheses, which
            ' are found through RecorderIndex in ModbusNameRegisterTable.
            header &= Main.csv & name & " (" & Main.ModbusNameRegisterTable(Main.RecorderIndex(name)).Units & ")"
        Next
        Main.DRWriter.WriteLine(header)
        Main.startRecTime = DateTime.Now
        Main.RecordingStatus.Text = "Recording to " & FilePath.Text
        Main.RecordingStatus.Visible = True
        ' This window's own interval sets the record timer. It is separate from the Control
        ' window's refresh interval.
        Main.RecordTimer.Interval = CInt(TimerTickInterval.Value * MS_PER_SEC)
        Main.RecordTimer.Start()
        StartRecordButton.Enabled = False
        ' Start and Stop are toggled so that only one recording writer is open at a time.
        StopRecordButton.Enabled = True
    End Sub

    Private Sub StopRecordButton_Click(sender As Object, e As EventArgs) Handles StopRecordButton.Click
        Main.RecordTimer.Stop()
        Main.DRWriter.Close()
        Main.RecordingStatus.Visible = False
        StopRecordButton.Enabled = False
        ' Start is offered again only if meters remain in the list.
        StartRecordButton.Enabled = ListOfMeters.Items.Count > 0
    End Sub

    ' Start is offered only for a list to record and while no recording runs.
    Private Sub DataRecorder_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        StartRecordButton.Enabled = ListOfMeters.Items.Count > 0 AndAlso Not StopRecordButton.Enabled
    End Sub

    ' The recorder keeps its list and state, so closing only hides it.
    Private Sub DataRecorder_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The flag is cleared on every close, including the user close that only hides the window.
        Main.isRecorderOpen = False
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub
End Class
