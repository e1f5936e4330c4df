'------------------------------------------------------------------------------
' Ressources du projet (My Project\Resources.resx) : les deux sons du jeu.
'------------------------------------------------------------------------------

Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("CarreLive.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property BLOOP() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("BLOOP")
            End Get
        End Property

        Friend ReadOnly Property BOING() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("BOING")
            End Get
        End Property
    End Module
End Namespace
