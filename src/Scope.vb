''' <summary>The scope: voltage and current waveforms with each phase's label, RMS value and units.</summary>
Public Class Scope
    Inherits Form

    Friend WithEvents ScopeTimer As Timer
    Friend WithEvents pVoltage As PictureBox
    Friend WithEvents pCurrent As PictureBox
    ''' <summary>
    ''' Three labels each, one per phase, indexed 0 to 2 like the phases and coloured from
    ''' PhaseColors by the same index.
    ''' </summary>
    Friend VoltageLabels(2) As Label
    Friend CurrentLabels(2) As Label
    Private components As System.ComponentModel.IContainer
    Private ReadOnly PhaseColors() As Color = {Color.Red, Color.Blue, Color.Green}

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ScopeTimer = New Timer(Me.components)
        Me.pVoltage = New PictureBox With {.Location = New Point(12, 12), .Size = New Size(480, 200), .BackColor = Color.White}
        Me.pCurrent = New PictureBox With {.Location = New Point(12, 250), .Size = New Size(480, 200), .BackColor = Color.White}
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.pVoltage, Me.pCurrent})
        For i As Integer = 0 To 2
            VoltageLabels(i) = New Label With {.Location = New Point(12 + 160 * i, 218), .Size = New Size(155, 28), .ForeColor = PhaseColors(i)}
            CurrentLabels(i) = New Label With {.Location = New Point(12 + 160 * i, 456), .Size = New Size(155, 28), .ForeColor = PhaseColors(i)}
            Me.Controls.Add(VoltageLabels(i))
            Me.Controls.Add(CurrentLabels(i))
        Next
        Me.ClientSize = New Size(504, 490)
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Scope"
    End Sub

    Private Sub Scope_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The scope is drawn once before the timer starts, so the window is filled before the
        ' first tick. The timer keeps its default interval because none is set here.
        ShowScope()
        ScopeTimer.Start()
    End Sub

    Private Sub ScopeTimer_Tick(sender As Object, e As EventArgs) Handles ScopeTimer.Tick
        ShowScope()
    End Sub

    Private Sub ShowScope()
        DrawWaves(pVoltage, VoltageLabels, Main.Voltage)
        DrawWaves(pCurrent, CurrentLabels, Main.Current)
    End Sub

    ''' <summary>
    ''' Draws each phase that has a waveform, scaled to PeakValue, and writes its label, RMS with
    ''' units, and vector magnitude and angle.
    ''' </summary>
    Private Sub DrawWaves(picture As PictureBox, labels() As Label, param As ScopeParam)
        Dim bmp As New Bitmap(picture.Width, picture.Height)
        Dim mid As Single = bmp.Height / 2.0F
        ' Spreads the 32 samples over the full width. For 480 px, xStep is 479 / 31 ≈ 15.45, so
        ' the last point lands on x = 479.
        Dim xStep As Single = (bmp.Width - 1) / CSng(CURV_POINTS_PER_CYCLE - 1)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            g.DrawLine(Pens.Gray, 0, mid, bmp.Width, mid)
            g.DrawString("+" & param.PeakValue & param.Units.Trim(), Font, Brushes.Gray, 2, 2)
            For phase As Integer = 0 To 2
                Dim points(CURV_POINTS_PER_CYCLE - 1) As PointF
                Dim present As Boolean = False
                For i As Integer = 0 To CURV_POINTS_PER_CYCLE - 1
                    ' MagPoints runs phase after phase with 32 samples each. So phase 1, sample 5
                    ' is index 37, and the array needs 96 entries.
                    Dim value As Decimal = param.MagPoints(phase * CURV_POINTS_PER_CYCLE + i)
                    If value <> 0 Then present = True
                    ' Maps +PeakValue to y = 1 and -PeakValue to y = 199 when mid is 100. Half the
                    ' peak gives 100 - 0.5 × 99 = 50.5. A zero PeakValue makes the Decimal
                    ' division throw.
                    points(i) = New PointF(i * xStep, mid - CSng(value / param.PeakValue) * (mid - 1))
                Next
                ' A phase whose 32 samples are all exactly zero is treated as absent: it gets no
                ' trace, its label is hidden, and the label keeps its old text.
                labels(phase).Visible = present
                If present Then
                    Using pen As New Pen(PhaseColors(phase), 2)
                        g.DrawLines(pen, points)
                    End Using
                    labels(phase).Text = param.Labels(phase) & ": " & param.RMS(phase) & param.Units & vbCrLf &
                        param.VectorMag(phase) & param.Units & " ∠ " & param.VectorAng(phase) & "°"
                End If
            Next
        End Using
        picture.Image = bmp
    End Sub

    Private Sub Scope_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        Main.btnScope.Enabled = True
    End Sub
End Class
