' Adds to the base item a notes text kept in a Notes.rtf file in the item's folder. The text is
' read once when the item is built and written back on every change to Notes.
Imports System.io, System.Reflection
Imports BriroZo.Utils.IO, BriroZo.Text
Imports DorraNex.Common.Interfaces

Namespace Objects

    Public MustInherit Class IVNoteBasedItem
        Inherits IVBaseItem

#Region "Constructor(s):"

        <Diagnostics.DebuggerHidden()> _
        Protected Sub New(ByVal ContainingCollection As IVBaseItemsCollection, ByVal Key As String)

            MyBase.New(ContainingCollection, Key)

            Me.m_NotesFile = GetFileInDir(Me.Directory, "Notes.rtf", False)

            ' If the file is missing, Notes stays Nothing until it is set.
            If Me.m_NotesFile.Exists Then

                Me.m_Notes = ReadTextFileContents(Me.m_NotesFile)

            End If

        End Sub

#End Region 'Constructor(s)

#Region "Public Properties:"

        Public Property Notes() As String

            Get

                Return Me.m_Notes

            End Get
            Set(ByVal Value As String)

                Me.m_Notes = Value
                ' Writes the file at once, regardless of CacheUpdates and the collection's Save.
                WriteTextFileContents(Me.m_NotesFile, Me.m_Notes)

            End Set

        End Property

#End Region 'Public Properties

#Region "Protected Variables:"

        Protected m_NotesFile As FileInfo
        Protected m_Notes As String

#End Region 'Protected Variables

    End Class

End Namespace 'DorraNex.Common.Objects
