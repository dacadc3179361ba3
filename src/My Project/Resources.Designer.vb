Namespace My.Resources

    ''' <summary>Strongly typed access to the program's own resources (Resources.resx).</summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("TalsaRia.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>The logo in the header of each report page (a blank placeholder image).</summary>
        Friend ReadOnly Property MiviRaLogo() As SkiaSharp.SKBitmap
            Get
                Return SkiaSharp.SKBitmap.Decode(CType(ResourceManager.GetObject("MiviRaLogo"), Byte()))
            End Get
        End Property

    End Module

End Namespace
