''' <summary>A warning dialog with one message label.</summary>
Public Class DialogBox
    Inherits Form

    Friend Label1 As New Label With {.Dock = DockStyle.Fill}

    Public Sub New()
        Controls.Add(Label1)
    End Sub
End Class
