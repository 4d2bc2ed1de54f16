Partial Public Class Circuit14
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' No Handles clause, so it runs only once attached to a CellPaint event with AddHandler.
    ''' </summary>
    Private Sub tpEnergy_CellPaint(sender As Object, e As TableLayoutCellPaintEventArgs)
        Circuit1.paintColumn(sender, e, Brushes.WhiteSmoke, 0, 3)
        Circuit1.paintColumn(sender, e, Brushes.Red, 1, 3)
    End Sub

    Private Sub tbZoom_ValueChanged(sender As Object, e As EventArgs) Handles tbZoom.ValueChanged
        ' CircuitNumber picks which of Main's energy circuits each slider change rezooms.
        Circuit1.changeZoom(Main.myEnergyCircuit(CircuitNumber), tbZoom.Value, Main.noise, lbZoom.Text, MeterMin, MeterMax)
    End Sub

End Class

Partial Public Class Circuit14

    ''' <summary>Fills the cells of one table column, in its first count rows, with brush.</summary>
    Public Sub paintColumn(sender As Object, e As TableLayoutCellPaintEventArgs, brush As Brush, column As Integer, count As Integer)
        If e.Column = column AndAlso e.Row < count Then e.Graphics.FillRectangle(brush, e.CellBounds)
    End Sub

    ''' <summary>
    ''' Sets the W, VA and VAR graph ranges around the circuit's present values: Main.fixScale divided
    ''' by the zoom, never narrower than noise. The PF graph keeps -1 to 1.
    ''' </summary>
    Public Sub changeZoom(circuit As EnergyCircuit, zoom As Integer, noise As Decimal, ByRef text As String, MeterMin() As Decimal, MeterMax() As Decimal)
        Dim values() As Decimal = {circuit.W, circuit.VA, circuit.VAR}
        Dim span As Decimal = Math.Max(CDec(Main.fixScale) / zoom, noise)
        For i As Integer = 0 To 2
            MeterMin(i) = values(i) - span
            MeterMax(i) = values(i) + span
        Next
        MeterMin(3) = -1
        MeterMax(3) = 1
        text = "± " & span.ToString("0.##")
    End Sub
End Class
