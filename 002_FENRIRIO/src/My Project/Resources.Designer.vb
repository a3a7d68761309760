Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("FENRIRIO.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property open() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("open"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Splash_v2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Splash_v2"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
