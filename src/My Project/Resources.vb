Namespace My.Resources

    ''' <summary>
    ''' The images that the forms read; blank placeholders of the images' sizes.
    ''' </summary>
    Friend Module Resources

        Friend ReadOnly Property msgbox_24x24() As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(24, 24)
            End Get
        End Property

        Friend ReadOnly Property Message_black_38x28() As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(38, 28)
            End Get
        End Property

    End Module

End Namespace
