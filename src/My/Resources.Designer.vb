Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von Bildern für das Info-Fenster.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Code_Rechner.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property blau() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("blau"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gelb() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gelb"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property orange() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("orange"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grün() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grün"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rot() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("rot"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
