''' <summary>
''' Shows the average, amplitude and ripple readings from Main.myVFDMeters in three sets of labels
''' and refreshes them on every tick of VFDTimer. Load binds the label arrays, fills them once and
''' then starts the timer. Load and Tick make the same three updateVFDMeters calls, and disposing
''' the form re-enables Main.btnVFD.
''' </summary>
Public Class VFD
    Dim average(17), amplitude(17), ripple(17) As Label

    Private Sub VFD_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        Main.btnVFD.Enabled = True
    End Sub

    Private Sub VFD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Meter index i goes to the label numbered i+6, so index 0 goes to Avg6 and index 17 goes
        ' to Avg23.
        average = {Avg6, Avg7, Avg8, Avg9, Avg10, Avg11, Avg12, Avg13, Avg14, Avg15, Avg16, Avg17, Avg18, Avg19, Avg20, Avg21, Avg22, Avg23}
        amplitude = {Amp6, Amp7, Amp8, Amp9, Amp10, Amp11, Amp12, Amp13, Amp14, Amp15, Amp16, Amp17, Amp18, Amp19, Amp20, Amp21, Amp22, Amp23}
        ripple = {Rip6, Rip7, Rip8, Rip9, Rip10, Rip11, Rip12, Rip13, Rip14, Rip15, Rip16, Rip17, Rip18, Rip19, Rip20, Rip21, Rip22, Rip23}

        updateVFDMeters(Main.myVFDMeters.Average, average, "V", 4)
        updateVFDMeters(Main.myVFDMeters.Amplitude, amplitude, "V", 4)
        updateVFDMeters(Main.myVFDMeters.Ripple, ripple, "%", 2)

        ' The timer starts only after the arrays are bound, because Tick writes through them.
        VFDTimer.Enabled = True
    End Sub

    Private Sub updateVFDMeters(meters As Decimal(), displayMeters As Label(), unit As String, decimalPlaces As Integer)
        ' The exponent set by Main.Meter_Scaling indexes this table directly.
        Dim prefixes() As String = {"y", "z", "a", "f", "p", "n", "μ", "m", "", "k", "M", "G", "T", "P", "E", "Z", "Y"}
        Dim meter(17) As Decimal
        Dim exponent As Integer
        Dim temp As Decimal
        Dim formatString As String = "F" & decimalPlaces
        For i = 0 To UBound(meters)
            temp = meters(i)
            meter(i) = Main.Meter_Scaling(meters(i), exponent, temp, temp)
            ' A percentage keeps its value and takes no prefix.
            If unit = "%" AndAlso exponent <> PowerPrefix.PREFIX_NONE Then meter(i) = meters(i) : exponent = PowerPrefix.PREFIX_NONE
            ' With decimalPlaces 4 the format is "F4", so a scaled 1.5 with prefix "k" reads
            ' "1.5000kV".
            displayMeters(i).Text = Format(meter(i), formatString) & prefixes(exponent) & unit
        Next
    End Sub

    Private Sub VFDTimer_Tick(sender As Object, e As EventArgs) Handles VFDTimer.Tick
        updateVFDMeters(Main.myVFDMeters.Average, average, "V", 4)
        updateVFDMeters(Main.myVFDMeters.Amplitude, amplitude, "V", 4)
        updateVFDMeters(Main.myVFDMeters.Ripple, ripple, "%", 2)
    End Sub
End Class
