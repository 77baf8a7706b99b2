Namespace Enums

    ''' <summary>
    ''' The kind of row in the PrintItems table: a section without children, a section with
    ''' children (Node, expandable), a leaf, or a child item of a section.
    ''' </summary>
    Public Enum PrintItemRowType
        PrintSection
        Node
        Leaf
        ChildItem
        ' The names the residential print options (DorraNex.Residential.Printing) use.
        Section = PrintSection
        Item = ChildItem
    End Enum

    ''' <summary>
    ''' What the print options dialog asks for; FastPrint parses it from its command line.
    ''' </summary>
    Public Enum PreviewPrintActionEnum
        Cancel
        Preview
        Print
        ExportToPDF
        SaveAs
        Upload
    End Enum

End Namespace
