Namespace My.Resources

    ''' <summary>
    ''' The strings and pictures of My Project\Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Legacy.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Legacy64x64() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Legacy64x64"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LegacyChangeLog() As String
            Get
                Return ResourceManager.GetString("LegacyChangeLog")
            End Get
        End Property

        Friend ReadOnly Property LegacyHelp() As String
            Get
                Return ResourceManager.GetString("LegacyHelp")
            End Get
        End Property

    End Module

End Namespace
