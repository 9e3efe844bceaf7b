Namespace My.Resources

    'The project's resources (My Project/Resources.resx).
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("JallaVel.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property pass() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pass"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
