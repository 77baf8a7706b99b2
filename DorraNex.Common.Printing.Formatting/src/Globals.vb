' Gives one shared instance of the print format presets collection, so callers of this property,
' such as the preset dialog, work on the same rows.
Option Strict On
Option Explicit On

Imports System.Xml
Imports BriroZo.Utils
Imports DorraNex.Common

Public Module Globals

    Public ReadOnly Property MainPrintFormatPresetsCollection() As DorraNex.Common.Printing.Formatting.DAL.PrintFormattingAccess.PrintFormatPresetsCollection
        Get
            Return DorraNex.Common.Printing.Formatting.DAL.PrintFormattingAccess.PrintFormatPresetsCollection.SingleInstance
        End Get
    End Property

End Module
