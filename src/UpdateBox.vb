''' <summary>The update check's answer: the program's version and whether it is up to date.</summary>
Public Class UpdateBox
    Inherits Form

    ''' <summary>
    ''' This flag is read only when visibility changes, so it must be set before the box is shown. A
    ''' later change is not displayed until the next show or hide.
    ''' </summary>
    Public isUptoDate As Boolean
    Friend WithEvents lbVersion As Label
    Friend WithEvents lbStatus As Label
    Friend WithEvents btnClose As Button

    Public Sub New()
        lbVersion = New Label With {.Location = New Point(12, 12), .Size = New Size(260, 15)}
        lbStatus = New Label With {.Location = New Point(12, 35), .Size = New Size(260, 15)}
        btnClose = New Button With {.Location = New Point(100, 60), .Size = New Size(80, 23), .Text = "Close"}
        Controls.AddRange(New System.Windows.Forms.Control() {lbVersion, lbStatus, btnClose})
        ClientSize = New Size(284, 95)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        ' With manual placement the box opens at its Location rather than being centred.
        StartPosition = FormStartPosition.Manual
        Text = "About"
    End Sub

    Private Sub UpdateBox_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        lbVersion.Text = "Version " & Application.ProductVersion
        ' VisibleChanged also fires on hiding, so both labels are rewritten then too.
        lbStatus.Text = If(isUptoDate, "This version is up to date.", "A newer version is available.")
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
