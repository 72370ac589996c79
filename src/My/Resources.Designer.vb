Namespace My.Resources

    ''' <summary>
    ''' Recursos de la biblioteca. archived es una imagen en blanco que ocupa el lugar del arte
    ''' que falta.
    ''' </summary>
    Friend Module Resources

        Friend ReadOnly Property archived() As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(GetType(Resources), "archived.png")
            End Get
        End Property

    End Module
End Namespace
