Namespace My.Resources

    ''' <summary>The circuit buttons' backgrounds: blank placeholders for the button art.</summary>
    Friend Module Resources
        Friend ReadOnly Property button_up As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(47, 23)
            End Get
        End Property

        Friend ReadOnly Property button_dn As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(47, 23)
            End Get
        End Property
    End Module
End Namespace
