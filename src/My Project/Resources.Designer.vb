Namespace My.Resources

    'Classe di risorse fortemente tipizzata per la ricerca di stringhe localizzate, ecc.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
        '''</summary>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("BustePaga_Medici.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property libiconv2() As Byte()
            Get
                Return CType(ResourceManager.GetObject("libiconv2", resourceCulture), Byte())
            End Get
        End Property

        Friend ReadOnly Property pdftk() As Byte()
            Get
                Return CType(ResourceManager.GetObject("pdftk", resourceCulture), Byte())
            End Get
        End Property

        Friend ReadOnly Property pdftotext() As Byte()
            Get
                Return CType(ResourceManager.GetObject("pdftotext", resourceCulture), Byte())
            End Get
        End Property
    End Module
End Namespace
