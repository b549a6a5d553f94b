'------------------------------------------------------------------------------
' My.Resources: the images the forms name, each a blank placeholder (Resources\blank.png).
'------------------------------------------------------------------------------
Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("AdministrativoWeb.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Login_Adm_Web() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Login_Adm_Web"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _1418420633_21_Up_Arrow_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_1418420633_21_Up_Arrow_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _1496705936_Mail() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_1496705936_Mail"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _1496706169_sent() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_1496706169_sent"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _1496706505_Telegram() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_1496706505_Telegram"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _1496707923_add() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_1496707923_add"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _1496707930_cross() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_1496707930_cross"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property button_ok() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("button_ok"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cancelar() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cancelar"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property clear__4_() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("clear__4_"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dialog() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("dialog"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property flagblue() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("flagblue"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property flagred() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("flagred"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imprimir() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imprimir"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property phone() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("phone"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property reload() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("reload"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property remove() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("remove"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property save_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("save_32x32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property search() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("search"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property setright() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("setright"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property test_connection_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("test_connection_32x32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trash() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("trash"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
