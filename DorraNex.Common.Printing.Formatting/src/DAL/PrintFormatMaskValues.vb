Namespace DAL

    ''' <summary>
    ''' The bits of an item's FormatMask column (PrintFormattingAccess.FormatMask) under the names
    ''' the item editor tests: a set bit shows that part's editor.
    ''' </summary>
    <Flags()> _
    Public Enum PrintFormatMaskValues As Short
        Off = PrintFormattingAccess.FormatMask.None
        Visible = PrintFormattingAccess.FormatMask.Visibility
        Text = PrintFormattingAccess.FormatMask.Text
        Alignment = PrintFormattingAccess.FormatMask.Alignment
        PaddingBefore = PrintFormattingAccess.FormatMask.Padding
        ForeColor = PrintFormattingAccess.FormatMask.Color
        Font = PrintFormattingAccess.FormatMask.Font
    End Enum

End Namespace
