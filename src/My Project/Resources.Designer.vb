Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>A strongly-typed resource class, for looking up localized strings, etc.</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("evleto.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property btn() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btn"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Logout() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Logout"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
