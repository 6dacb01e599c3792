Namespace My.Resources

    ''' <summary>
    ''' The program's own resources (My/Resources.resx).
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("D_TPV.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property fon_pan_n_n2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fon_pan_n_n2"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
