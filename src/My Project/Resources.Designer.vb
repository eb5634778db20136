Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up the tables, texts, documents and images.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("fertilizer_calc.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property combi_logo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("combi_logo", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property crop_names() As String
            Get
                Return ResourceManager.GetString("crop_names", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property crops_NPK_CaMgS() As String
            Get
                Return ResourceManager.GetString("crops_NPK_CaMgS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property fertilizer_names() As String
            Get
                Return ResourceManager.GetString("fertilizer_names", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property fertilizers() As String
            Get
                Return ResourceManager.GetString("fertilizers", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property manual() As Byte()
            Get
                Return CType(ResourceManager.GetObject("manual", resourceCulture), Byte())
            End Get
        End Property

        Friend ReadOnly Property reading() As Byte()
            Get
                Return CType(ResourceManager.GetObject("reading", resourceCulture), Byte())
            End Get
        End Property

        Friend ReadOnly Property solubility() As String
            Get
                Return ResourceManager.GetString("solubility", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property vs() As String
            Get
                Return ResourceManager.GetString("vs", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
