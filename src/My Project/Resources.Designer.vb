Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("mixiHolic.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property logo1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logo1"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logo3() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logo3"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property modoru() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("modoru"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property modoru2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("modoru2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property susumu() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("susumu"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property susumu2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("susumu2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property maximam() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("maximam"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property normal() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("normal"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property minimam() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("minimam"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property batsu() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("batsu"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property facebookholic2() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("facebookholic2"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property facebookholic3() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("facebookholic3"), Global.System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
