Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("DorraNex.Residential.Printing.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property AddendumPictures() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AddendumPictures", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AttachmentHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AttachmentHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Contracts() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Contracts", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CoverPage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CoverPage", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EnvelopeHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EnvelopeHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Forms() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Forms", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HomeHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HomeHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Narratives() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Narratives", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Properties() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Properties", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TOC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TOC", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RTF_OwnershipRights() As String
            Get
                Return ResourceManager.GetString("RTF_OwnershipRights", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RTF_Disclaimer_Full() As String
            Get
                Return ResourceManager.GetString("RTF_Disclaimer_Full", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RTF_Disclaimer_Summary() As String
            Get
                Return ResourceManager.GetString("RTF_Disclaimer_Summary", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SQL_UpdateLibraryPrintOptions() As String
            Get
                Return ResourceManager.GetString("SQL_UpdateLibraryPrintOptions", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
