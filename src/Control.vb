''' <summary>The control window: the refresh interval used by the poll and the windows, and the log.</summary>
Public Class Control
    Inherits Form

    Friend WithEvents Label1 As Label
    ''' <summary>
    ''' Circuit windows read this control's Text as seconds. Minimum 1 keeps their timer interval
    ''' above zero.
    ''' </summary>
    Friend WithEvents TimerTickInterval As NumericUpDown
    Friend WithEvents ViewLogButton As Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.Label1 = New Label()
        Me.TimerTickInterval = New NumericUpDown()
        Me.ViewLogButton = New Button()
        Me.Label1.Location = New Point(12, 15)
        Me.Label1.Size = New Size(150, 15)
        Me.Label1.Text = "Refresh interval (seconds)"
        Me.TimerTickInterval.Location = New Point(170, 12)
        Me.TimerTickInterval.Size = New Size(60, 20)
        Me.TimerTickInterval.Minimum = 1
        Me.TimerTickInterval.Maximum = 60
        Me.TimerTickInterval.Value = 1
        Me.ViewLogButton.Location = New Point(12, 45)
        Me.ViewLogButton.Size = New Size(218, 23)
        Me.ViewLogButton.Text = "View Log"
        Me.ClientSize = New Size(245, 80)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.TimerTickInterval, Me.ViewLogButton})
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Control"
        Me.Text = "Control"
    End Sub

    Private Sub ViewLogButton_Click(sender As Object, e As EventArgs) Handles ViewLogButton.Click
        Main.LogForm.Show()
    End Sub

    ' Main keeps this window for its interval, so closing only hides it.
    Private Sub Control_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close is turned into a hide. Other close reasons still close the window.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub
End Class
