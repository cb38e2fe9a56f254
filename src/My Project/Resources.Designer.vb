Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  The program's own resources: the window icon, the style library and the pictures of the forms.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("MESSeries.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property App() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("App"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property iMES() As Byte()
            Get
                Return CType(ResourceManager.GetObject("iMES"), Byte())
            End Get
        End Property

        Friend ReadOnly Property Background_Login() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Background_Login"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Lock_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Lock_24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property User_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("User_24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Gear_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Gear_24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Global_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Global_24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property W_Com_Menu_nor_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("W_Com_Menu_nor_24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property W_Com_Logout_W_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("W_Com_Logout_W_24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property W_Com_World_nor_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("W_Com_World_nor_24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property W_Com_Love_nor_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("W_Com_Love_nor_24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property W_sMES_Process_nor_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("W_sMES_Process_nor_24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property W_Com_HanMenu_nor_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("W_Com_HanMenu_nor_24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Search32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Search32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Plus_16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Plus_16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Minus_16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Minus_16"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
