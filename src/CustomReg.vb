''' <summary>The custom register window. Its button is hidden and nothing shows it.</summary>
Public Class CustomReg
    Inherits Form
End Class
