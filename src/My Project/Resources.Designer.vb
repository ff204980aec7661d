Namespace My.Resources

    ' The program's resources: gun_001 is the shot sound that playsound2 and Sound_play_Button_Click play.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Pistol_Tartget.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property gun_001() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("gun_001")
            End Get
        End Property
    End Module

End Namespace
