' Holds the narrative report's title and fourteen on/off switches, each stored in the
' XML-persisted settings under a key taken from its own accessor. The flags fall into groups:
' section layout, Summary items, Contract fields, and image or colour choices. Only
' CondenseSections and SummaryIsRunning default to False; every other flag defaults to True.
' Adding a flag means copying the same getter and setter pattern with a DefaultValue attribute.
Imports System.Reflection.MethodBase
Imports BriroZo.Persistence

Namespace Options
    Public Class NarrativeOptions
        Inherits XMLPersistedObjectBase


        ''' <summary>
        ''' Default heading text for the narrative part of the report.
        ''' </summary>
        <System.ComponentModel.DefaultValue("Observations")> _
          Public Property Title() As String
            Get
                Return Me.Value(GetCurrentMethod)
            End Get
            Set(ByVal Value As String)
                Me.Value(GetCurrentMethod()) = Value
            End Set
        End Property

        ''' <summary>
        ''' SectionPageBreaks, CondenseSections and SectionNumbering are the section layout flags;
        ''' only CondenseSections defaults to False.
        ''' </summary>
        <System.ComponentModel.DefaultValue(True)> _
        Public Property SectionPageBreaks() As Boolean
            Get
                Return Me.Value(GetCurrentMethod)
            End Get
            Set(ByVal Value As Boolean)
                Me.Value(GetCurrentMethod) = Value
            End Set
        End Property

        '------------------------------------------------------------------------------

        <System.ComponentModel.DefaultValue(True)> _
      Public Property SummaryNotes() As Boolean
            Get
                ' SummaryNotes, SummaryCondense, SummaryDisclaimers and SummaryPhotos default to
                ' True; SummaryIsRunning, the other Summary flag, defaults to False.
                Return Me.Value(GetCurrentMethod)
            End Get
            Set(ByVal Value As Boolean)
                ' Every setter here writes through the same indexer as its getter, passing the
                ' setter's own MethodBase.
                Me.Value(GetCurrentMethod) = Value
            End Set
        End Property

        '------------------------------------------------------------------------------

        <System.ComponentModel.DefaultValue(True)> _
        Public Property SummaryCondense() As Boolean
            Get
                ' Separate from CondenseSections, which defaults to False.
                Return Me.Value(GetCurrentMethod)
            End Get
            Set(ByVal Value As Boolean)
                Me.Value(GetCurrentMethod) = Value
            End Set
        End Property

        '------------------------------------------------------------------------------

        <System.ComponentModel.DefaultValue(True)> _
        Public Property PrintPhotoCaptions() As Boolean
            Get
                ' Captions here are a plain on/off switch; the picture option classes choose a
                ' CaptionStyleEnum value instead.
                Return Me.Value(GetCurrentMethod)
            End Get
            Set(ByVal Value As Boolean)
                Me.Value(GetCurrentMethod) = Value
            End Set
        End Property



        '------------------------------------------------------------------------------

        <System.ComponentModel.DefaultValue(True)> _
        Public Property SummaryDisclaimers() As Boolean
            Get
                Return Me.Value(GetCurrentMethod)
            End Get
            Set(ByVal Value As Boolean)
                Me.Value(GetCurrentMethod) = Value
            End Set
        End Property


        '------------------------------------------------------------------------------

        <System.ComponentModel.DefaultValue(False)> _
            Public Property CondenseSections() As Boolean
            Get
                ' One of the two flags in this class that default to False.
                Return Me.Value(GetCurrentMethod)
            End Get
            Set(ByVal Value As Boolean)
                Me.Value(GetCurrentMethod) = Value
            End Set
        End Property

        <System.ComponentModel.DefaultValue(True)> _
        Public Property SectionNumbering() As Boolean
            Get
                Return Me.Value(GetCurrentMethod)
            End Get
            Set(ByVal Value As Boolean)
                Me.Value(GetCurrentMethod) = Value
            End Set
        End Property

        ''' <summary>
        ''' The other False default; it is stored and reloaded with the options XML like every other
        ''' flag here.
        ''' </summary>
        <System.ComponentModel.DefaultValue(False)> _
        Public Property SummaryIsRunning() As Boolean
            Get
                Return Me.Value(GetCurrentMethod)
            End Get
            Set(ByVal Value As Boolean)
                Me.Value(GetCurrentMethod) = Value
            End Set
        End Property

        '------------------------------------------------------------------------------

        <System.ComponentModel.DefaultValue(True)> _
        Public Property SummaryPhotos() As Boolean
            Get
                Return Me.Value(GetCurrentMethod)
            End Get
            Set(ByVal Value As Boolean)
                Me.Value(GetCurrentMethod) = Value
            End Set
        End Property


        ''' <summary>
        ''' ContractClient, ContractAddress and ContractSignature are independent flags, each
        ''' defaulting to True.
        ''' </summary>
        <System.ComponentModel.DefaultValue(True)> _
        Public Property ContractClient() As Boolean
            Get
                Return Me.Value(GetCurrentMethod)
            End Get
            Set(ByVal Value As Boolean)
                Me.Value(GetCurrentMethod) = Value
            End Set
        End Property


        <System.ComponentModel.DefaultValue(True)> _
        Public Property ContractAddress() As Boolean
            Get
                Return Me.Value(GetCurrentMethod)
            End Get
            Set(ByVal Value As Boolean)
                Me.Value(GetCurrentMethod) = Value
            End Set
        End Property

        <System.ComponentModel.DefaultValue(True)> _
        Public Property ContractSignature() As Boolean
            Get
                Return Me.Value(GetCurrentMethod)
            End Get
            Set(ByVal Value As Boolean)
                Me.Value(GetCurrentMethod) = Value
            End Set
        End Property

        '------------------------------------------------------------------------------

        <System.ComponentModel.DefaultValue(True)> _
        Public Property PrintInlineImages() As Boolean
            Get
                ' FullReportOptions declares its own PrintInlineImages; the two are separate
                ' properties on separate objects and can hold different values.
                Return Me.Value(GetCurrentMethod)
            End Get
            Set(ByVal Value As Boolean)
                Me.Value(GetCurrentMethod) = Value
            End Set
        End Property

        '------------------------------------------------------------------------------

        <System.ComponentModel.DefaultValue(True)> _
        Public Property UseNarrativeTypeColor() As Boolean
            Get
                ' Defaults to True, like most flags in this class.
                Return Me.Value(GetCurrentMethod)
            End Get
            Set(ByVal Value As Boolean)
                Me.Value(GetCurrentMethod) = Value
            End Set
        End Property


    End Class

End Namespace
