Namespace Enums

    ''' <summary>
    ''' Flags: All is Location Or Size Or WindowState, which is 7, and members are tested bit by
    ''' bit.
    ''' </summary>
    <Flags()> _
     Public Enum PositionTypeEnum
        Location = 1
        Size = 2
        WindowState = 4
        All = Location Or Size Or WindowState
        ' Centred forms keep the start position they were given and take back their size only.
        Center = Size
        CenterParent = Size
        NormalCentered = Size
        MainFormPositionStyle = All
    End Enum

    Public Enum IsDirtyEnum
        ''' <summary>
        ''' True matches the Visual Basic value of True, so CInt(True) equals this member.
        ''' </summary>
        [True] = -1
        [False] = 0
        ''' <summary>
        ''' Ignore and Reset lie outside the Boolean range of 0 and -1.
        ''' </summary>
        Ignore = -2
        Reset = -3
    End Enum

    Public Enum EditModeEnum
        AddNew
        Update
        ' The callers' other names for the two modes, and None for no edit under way.
        Add = AddNew
        AddMode = AddNew
        AddNewItem = AddNew
        Create = AddNew
        CreateNew = AddNew
        [New] = AddNew
        NewItem = AddNew
        Edit = Update
        EditMode = Update
        EditSingleItem = Update
        None = 2
    End Enum

    <CLSCompliant(True)> _
    Public Enum DataChangeTypeEnum
        Loaded
        Cleared
        Reset
        Initialized = Loaded
        Uninitialized = Cleared
    End Enum

    Public Enum TestCondition
        [Is] = -1
        [IsNot] = 0
    End Enum

    Public Enum DrawStateEnum
        Last
        Normal
        Hover
        Pressed
        Disabled
        Hot = Hover
        ' DorraNex.Panels's close button: Up is the hovered look, Down the pressed one, Current redraws the last.
        Up = Hover
        Down = Pressed
        Current = Last
    End Enum

    Public Enum CheckModeEnum
        CheckAll = 1
        UncheckAll = 0
        ToggleChecked = -1
        Checked = CheckAll
        Unchecked = UncheckAll
        Toggle = ToggleChecked
        ParentFilter = 2
    End Enum

    Public Enum CharClassEnum
        WhitespaceChars
        NumericChars
        AlphaLowerChars
        AlphaUpperChars
        AlphaChars
        AlphaNumericChars
    End Enum

    Public Enum DirectionEnum
        Left
        Right
        Up
        Down
    End Enum

    Public Enum PathHitTestEnum
        None
        Inside
        Outline
    End Enum

    Public Enum ImageTypeEnum
        [Default]
        Custom
        ' DorraNex.Common's designers: Embedded is the built-in arrow, None no built-in picture (the Image shows).
        Embedded = [Default]
        None = Custom
    End Enum

    Public Enum MoveCopyModeEnum
        Move
        Copy
    End Enum

    Public Enum DeleteTypeEnum
        Normal
        Strong
        Delete = Normal
        ItemByAction = 2
    End Enum

    Public Enum TrueFalseNotSetEnum
        ''' <summary>
        ''' NotSet is 2, outside both Boolean values, so it never equals True or False.
        ''' </summary>
        NotSet = &H2
        [True] = -1
        [False] = &H0
    End Enum

    <CLSCompliant(True)> _
    Public Enum MoveRowDirectionEnum
        ''' <summary>
        ''' The values are signed steps: adding MoveDown to row index 4 gives 5.
        ''' </summary>
        MoveUp = -1
        MoveDown = 1
        Up = MoveUp
        Down = MoveDown
    End Enum

    Public Enum ImageResizeQuality
        Fast
        HighQuality
        Low = Fast
        High = HighQuality
        Better = HighQuality
    End Enum

    Public Enum ToggleBoolean
        [True] = -1
        [False] = 0
        Toggle = -2
    End Enum

    <CLSCompliant(True)> _
 Public Enum NameTypeEnum
        Singular
        Plural
        Possessive
        Data
        ' The callers' other names: each reads as one of the four above, but PluralPossessive.
        Name = Singular
        Normal = Singular
        Lower = Singular
        Proper = Singular
        Display = Singular
        DisplayName = Singular
        TypeName = Singular
        UpperSingular = Singular
        CollectionName = Plural
        UpperPlural = Plural
        SinglePossessive = Possessive
        PossessiveSingular = Possessive
        DataName = Data
        PluralPossessive = 4
        PossessivePlural = PluralPossessive
    End Enum

    <CLSCompliant(True)> _
    Public Enum TrueFalsePromptEnum
        [True] = 1
        [False] = 0
        Prompt = 2
    End Enum

    <Flags()> _
    Public Enum ResizeModeEnum
        ZoomOnly = &H1
        ShrinkOnly = &H2
        ZoomOrShrink = &H3
        ''' <summary>
        ''' MaintainProportions is a separate bit that can be combined with the zoom and shrink
        ''' bits.
        ''' </summary>
        MaintainProportions = &H4
        ''' <summary>
        ''' 5 is ZoomOnly Or MaintainProportions, and 6 is ShrinkOnly Or MaintainProportions.
        ''' </summary>
        ProportionateZoomOnly = &H5
        ProportionateShrinkOnly = &H6
        MaintainAspectRatio = MaintainProportions
        ReduceOnly = ProportionateShrinkOnly
        Fit = ZoomOrShrink Or MaintainProportions
        ''' <summary>
        ''' Scales in proportion until the target is covered, then cuts the overhang equally from both sides.
        ''' </summary>
        CropToFill = &H8
    End Enum

    ' From the old top-level class Enums (Enums.vb, out of the build), whose callers name them here.
    Public Enum LineFormatStyleEnum
        SingleLine = -1
        MultiLine = 0
        LabelOnEnd = 1
        LineFormat_SingleLine = SingleLine
    End Enum

    Public Enum TriStateEnum
        [True] = -1
        [False] = 0
        Unknown = -2
    End Enum

    Public Enum TrueFalseUnknownEnum
        [True] = TriStateEnum.True
        [False] = TriStateEnum.False
        Unknown = 2
    End Enum

    <Flags()> _
    Public Enum TimeDateFormatStyle
        TimeOnly = 1
        DateOnly = 2
        ''' <summary>
        ''' 3 is TimeOnly Or DateOnly.
        ''' </summary>
        TimeAndDate = 3
    End Enum

End Namespace
