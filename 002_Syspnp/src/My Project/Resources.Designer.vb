Namespace My.Resources

    ''' <summary>
    ''' The project's resources: the background image of DlgMsg and FrmChgPwd.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Syspnp.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property backA() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("backA"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
