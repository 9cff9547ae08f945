Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("ZensaRio.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property _171214_Visuel_accueil_3R_2_0() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_171214_Visuel_accueil_3R_2_0"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _171214_Visuel_accueil_3R_2_0_acces() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_171214_Visuel_accueil_3R_2_0_acces"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property norvevex() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("norvevex"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imprimante() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imprimante"), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
