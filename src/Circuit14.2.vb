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
