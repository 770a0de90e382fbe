Namespace My.Resources

    'NOTE: This file is auto-generated from Resources.resx; do not modify it directly.
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ComSwitcher64.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property connect2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("connect2"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
