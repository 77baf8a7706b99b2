' Lists the layouts FormatAddress accepts; only SingleLine changes its output.
Namespace Enums
<CLSCompliant(True)> Public Enum LineFormatStyle
    SingleLine
    MultiLine
    FourLines
End Enum
End Namespace
