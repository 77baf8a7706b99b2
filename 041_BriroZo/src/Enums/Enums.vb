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
    End Enum

    <CLSCompliant(True)> _
    Public Enum DataChangeTypeEnum
        Loaded
        Cleared
        Reset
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
    End Enum

    Public Enum CheckModeEnum
        CheckAll = 1
        UncheckAll = 0
        ToggleChecked = -1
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
    End Enum

    Public Enum MoveCopyModeEnum
        Move
        Copy
    End Enum

    Public Enum DeleteTypeEnum
        Normal
        Strong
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
    End Enum

    Public Enum ImageResizeQuality
        Fast
        HighQuality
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
