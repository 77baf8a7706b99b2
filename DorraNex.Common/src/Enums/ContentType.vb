' Content kinds; UnknownContentType is -1, the others count up from 0.
Namespace Enums
Public Enum ContentType
    RawRTF
    TextFile
    RtfFile
    PdfFile
    UnknownContentType = -1
End Enum
End Namespace
