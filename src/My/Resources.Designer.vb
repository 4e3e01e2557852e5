
Namespace My.Resources

    'Recursos del proyecto (My.Resources): imágenes en blanco en lugar de las originales.
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ProcesosClienteTaltatecSocios.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Adjuntar() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Adjuntar"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property stop_sign_300x300() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("stop_sign_300x300"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
