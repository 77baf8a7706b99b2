Option Strict On
Option Explicit On
Option Infer Off

Imports System.ComponentModel
Imports System.IO
Imports System.Reflection

Namespace Options
    ''' <summary>
    ''' The Residential program's options file (Settings\ProgramOptions.xml). Each section is kept
    ''' by its type, as ProgramOptionsBase.CommonOptions is; Initialize makes the single instance
    ''' that Globals.ProgramOptions returns.
    ''' </summary>
    Public Class ProgramOptions
        Inherits Common.Options.ProgramOptionsBase

        Private Sub New(ByVal OptionsFile As FileInfo)
            MyBase.New(OptionsFile)
        End Sub

        Public Shared Sub Initialize(ByVal OptionsFile As FileInfo)
            s_SingleInstance = New ProgramOptions(OptionsFile)
        End Sub

        Public ReadOnly Property InspectionList() As InspectionListOptions
            Get
                Return DirectCast(MyBase.Value(GetType(InspectionListOptions)), InspectionListOptions)
            End Get
        End Property

        Public ReadOnly Property InspectionEditor() As EditorOptions
            Get
                Return DirectCast(MyBase.Value("InspectionEditor", GetType(EditorOptions), New Object() {}), EditorOptions)
            End Get
        End Property

        Public ReadOnly Property LibraryEditor() As EditorOptions
            Get
                Return DirectCast(MyBase.Value("LibraryEditor", GetType(EditorOptions), New Object() {}), EditorOptions)
            End Get
        End Property

        Public ReadOnly Property R3ImportOptions() As ImportOptions
            Get
                Return DirectCast(MyBase.Value("R3ImportOptions", GetType(ImportOptions), New Object() {}), ImportOptions)
            End Get
        End Property

        Public ReadOnly Property R4ImportOptions() As ImportOptions
            Get
                Return DirectCast(MyBase.Value("R4ImportOptions", GetType(ImportOptions), New Object() {}), ImportOptions)
            End Get
        End Property
    End Class

    ''' <summary>What the inspection list panel shows beside the list.</summary>
    Public Class InspectionListOptions
        Inherits BriroZo.Persistence.XMLPersistedObjectBase

        <DefaultValue(True)> _
        Public Property CoverImageVisible() As Boolean
            Get
                Return CBool(MyBase.Value(MethodBase.GetCurrentMethod))
            End Get
            Set(ByVal value As Boolean)
                MyBase.Value(MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        <DefaultValue(True)> _
        Public Property NewsVisible() As Boolean
            Get
                Return CBool(MyBase.Value(MethodBase.GetCurrentMethod))
            End Get
            Set(ByVal value As Boolean)
                MyBase.Value(MethodBase.GetCurrentMethod) = value
            End Set
        End Property
    End Class

    ''' <summary>Layout of the inspection editor and of the library editor.</summary>
    Public Class EditorOptions
        Inherits BriroZo.Persistence.XMLPersistedObjectBase

        <DefaultValue(True)> _
        Public Property NarrativeEditorVisible() As Boolean
            Get
                Return CBool(MyBase.Value(MethodBase.GetCurrentMethod))
            End Get
            Set(ByVal value As Boolean)
                MyBase.Value(MethodBase.GetCurrentMethod) = value
            End Set
        End Property
    End Class

    ''' <summary>Options of the R3 and R4 importers: the font their plain text is turned into RTF with.</summary>
    Public Class ImportOptions
        Inherits BriroZo.Persistence.XMLPersistedObjectBase

        <DefaultValue(GetType(Font), "Arial, 10pt")> _
        Public Property DefaultRTFFont() As Font
            Get
                Return DirectCast(MyBase.Value(MethodBase.GetCurrentMethod), Font)
            End Get
            Set(ByVal value As Font)
                MyBase.Value(MethodBase.GetCurrentMethod) = value
            End Set
        End Property
    End Class
End Namespace
