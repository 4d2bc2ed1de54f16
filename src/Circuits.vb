' Circuit1 … Circuit13: the circuit window for each configured circuit; only the number differs.

Public Class Circuit1
    Inherits Circuit14

    ''' <summary>
    ''' CircuitNumber is the zero-based index into Main.myEnergyCircuit, one less than the class
    ''' number. The Disposed handler adds one back to find button btnC1.
    ''' </summary>
    Public Sub New()
        CircuitNumber = 0
    End Sub
End Class

Public Class Circuit2
    Inherits Circuit14

    Public Sub New()
        CircuitNumber = 1
    End Sub
End Class

Public Class Circuit3
    Inherits Circuit14

    Public Sub New()
        CircuitNumber = 2
    End Sub
End Class

Public Class Circuit4
    Inherits Circuit14

    Public Sub New()
        CircuitNumber = 3
    End Sub
End Class

Public Class Circuit5
    Inherits Circuit14

    Public Sub New()
        CircuitNumber = 4
    End Sub
End Class

Public Class Circuit6
    Inherits Circuit14

    Public Sub New()
        CircuitNumber = 5
    End Sub
End Class

Public Class Circuit7
    Inherits Circuit14

    Public Sub New()
        CircuitNumber = 6
    End Sub
End Class

Public Class Circuit8
    Inherits Circuit14

    Public Sub New()
        CircuitNumber = 7
    End Sub
End Class

Public Class Circuit9
    Inherits Circuit14

    Public Sub New()
        CircuitNumber = 8
    End Sub
End Class

Public Class Circuit10
    Inherits Circuit14

    Public Sub New()
        CircuitNumber = 9
    End Sub
End Class

Public Class Circuit11
    Inherits Circuit14

    Public Sub New()
        CircuitNumber = 10
    End Sub
End Class

Public Class Circuit12
    Inherits Circuit14

    Public Sub New()
        CircuitNumber = 11
    End Sub
End Class

Public Class Circuit13
    Inherits Circuit14

    Public Sub New()
        ' Circuit13 uses index 12. Each subclass only sets this index, so all display logic stays
        ' in Circuit14.
        CircuitNumber = 12
    End Sub
End Class
