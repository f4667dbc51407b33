Option Strict On
Option Explicit On

Namespace My.Resources

    ' The program's own bitmaps (My/Resources.resx; blank placeholder art).
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("PeldeRel.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property ANNULLA() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ANNULLA", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CARD() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CARD", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Chiudi32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Chiudi32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Icona77() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Icona77", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Icona_26() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Icona_26", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LoaderOlimpo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LoaderOlimpo", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Modifica() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modifica", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OkNew() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OkNew", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PDF() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PDF", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property checkbox() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("checkbox", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property checkbox_ok() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("checkbox_ok", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property uploadsmall() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("uploadsmall", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property userNCheck() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("userNCheck", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property usersNcheck() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("usersNcheck", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property userScheck() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("userScheck", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property usersScheck___Copia() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("usersScheck___Copia", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
