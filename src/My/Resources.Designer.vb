Namespace My.Resources

    ''' <summary>Recursos del programa: las imágenes Paso1 a Paso4 de los pasos del asistente.</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("ELBEVEL.CuentaExpressDesk.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property
    End Module
End Namespace
