Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up the tables, texts, documents and images.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("fertilizer_calc.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property combi_logo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("combi_logo"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property crop_names() As String
            Get
                Return ResourceManager.GetString("crop_names")
            End Get
        End Property

        Friend ReadOnly Property crops_NPK_CaMgS() As String
            Get
                Return ResourceManager.GetString("crops_NPK_CaMgS")
            End Get
        End Property

        Friend ReadOnly Property fertilizer_names() As String
            Get
                Return ResourceManager.GetString("fertilizer_names")
            End Get
        End Property

        Friend ReadOnly Property fertilizers() As String
            Get
                Return ResourceManager.GetString("fertilizers")
            End Get
        End Property

        Friend ReadOnly Property manual() As Byte()
            Get
                Return CType(ResourceManager.GetObject("manual"), Byte())
            End Get
        End Property

        Friend ReadOnly Property reading() As Byte()
            Get
                Return CType(ResourceManager.GetObject("reading"), Byte())
            End Get
        End Property

        Friend ReadOnly Property solubility() As String
            Get
                Return ResourceManager.GetString("solubility")
            End Get
        End Property

        Friend ReadOnly Property vs() As String
            Get
                Return ResourceManager.GetString("vs")
            End Get
        End Property
    End Module
End Namespace
