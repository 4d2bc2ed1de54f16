' Small controls the designers name.

''' <summary>A combo box with separator settings (only used by the hidden IPAddress_Clone).</summary>
Public Class myComboBox
    Inherits ComboBox
    Public Property SeparatorColor As Color
    Public Property SeparatorMargin As Integer
    Public Property SeparatorStyle As Drawing2D.DashStyle
    Public Property SeparatorWidth As Integer
    Public Property AutoAdjustItemHeight As Boolean
End Class

Namespace MyNameSpace
    ''' <summary>A double-buffered TableLayoutPanel, so the live tables redraw without flicker.</summary>
    Public Class DBLayoutPanel
        Inherits TableLayoutPanel
        Public Sub New(container As System.ComponentModel.IContainer)
            container.Add(Me)
            DoubleBuffered = True
        End Sub
    End Class
End Namespace
