' Lists three caption styles: none, label only, or label and caption.
Namespace Options

    Public Enum CaptionStyleEnum
        None
        LabelOnly
        LabelAndCaption
    End Enum

End Namespace
