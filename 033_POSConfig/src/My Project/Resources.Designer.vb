Namespace My.Resources
    ''' <summary>
    ''' The project's resources. "login" is a blank placeholder picture (Resources\login.png, embedded).
    ''' </summary>
    Friend Module Resources
        Friend ReadOnly Property login() As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(GetType(Resources).Assembly.GetManifestResourceStream("POSConfig.login.png"))
            End Get
        End Property
    End Module
End Namespace
