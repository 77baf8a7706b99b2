Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("DorraNex.Residential.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property EVBENOR_Banner() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("EVBENOR_Banner", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property IVR_SideStrip_Small() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("IVR_SideStrip_Small", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MoreInfo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("MoreInfo", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
