Namespace My.Resources

    'Module de ressources du projet (My Project/Resources.resx).
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Solo2025.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        'Image de fond de Panel1 (image vide tenant lieu de l'illustration d'origine).
        Friend ReadOnly Property _580b57fcd9996e24bc43c44c() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("580b57fcd9996e24bc43c44c"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module

End Namespace
