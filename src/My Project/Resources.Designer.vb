Namespace My.Resources

    'The project's images, embedded in the assembly from the Resources folder.
    Friend Module Resources

        'Blank placeholder for the "Support the developer" picture.
        Friend ReadOnly Property kofi2() As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(GetType(Resources).Assembly.GetManifestResourceStream("kofi2.png"))
            End Get
        End Property
    End Module
End Namespace
