' Loads a document's name and content from a DataRow into the editor and writes edits back to a
' row after checking them. Raw RTF content is edited in ebMain, and every other content type is
' edited as a file path in efpMain. ReadFrom fills the controls while dirty tracking is off, so a
' freshly loaded row starts clean. WriteTo returns False and stops writing when a check fails.
' Option Compare Text makes the string comparisons here case-insensitive.
Option Compare Text

Imports DorraNex.Common.DAL
Imports DorraNex.Common.DAL.Collections
Imports BriroZo.DAL.Data

Imports BriroZo.Components.Extensions.DataTableExtension

Imports DorraNex.Common.DAL.Utils
Imports BriroZo.Interfaces

Namespace Controls
Public Class DocumentEditor
    Implements IReadWriteRowValues

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        Me.DirtyStateManager.Link(Me.efpMain.DirtyStateManager)
    End Sub

    Private Sub InputControl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitle.TextChanged, ebMain.TextChanged
        Me.DirtyStateManager.IsDirty = True
    End Sub

    Public Sub ReadFrom(ByVal SourceRow As System.Data.DataRow) Implements IReadWriteRowValues.ReadFrom
        ' Tracking stays off while the controls are filled, so the TextChanged handler cannot mark
        ' the load as an edit; IsDirty is cleared once tracking is back on.
        Me.DirtyStateManager.Enabled = False

        Dim hasValue As Boolean = SourceRow IsNot Nothing
        Me.txtTitle.Enabled = hasValue
        Me.ebMain.Enabled = hasValue

        If hasValue Then
            With SourceRow
                Me.txtTitle.MaxLength = .Table.Columns("Name").MaxLength

                ' Concatenating String.Empty turns a DBNull or Nothing value into an empty string.
                Me.txtTitle.Text = .Item("Name") & String.Empty

                ' Only one editor is shown and docked to fill; the other is hidden, undocked and
                ' cleared so stale content from a previous row cannot remain.
                If .Item("ContentType_ID") = Enums.ContentType.RawRTF Then
                    Me.ebMain.Visible = True
                    Me.ebMain.Dock = DockStyle.Fill
                    Me.ebMain.RichText = .Item("Content") & String.Empty
                    Me.efpMain.Visible = False
                    Me.efpMain.Dock = DockStyle.None
                    Me.efpMain.Text = String.Empty
                Else
                    Me.ebMain.Visible = False
                    Me.ebMain.Dock = DockStyle.None
                    Me.ebMain.RichText = String.Empty
                    Me.efpMain.Visible = True
                    Me.efpMain.Dock = DockStyle.Fill
                    Me.efpMain.Text = .Item("Content") & String.Empty
                End If
            End With
            ' A detached row is checked through its table rather than through the row itself.
            If SourceRow.RowState <> DataRowState.Detached Then
                Me.chkChangeInLibrary.Visible = Utils.AllowsLibrarySync(SourceRow)
            Else
                Me.chkChangeInLibrary.Visible = Utils.AllowsLibrarySync(SourceRow.Table)
            End If
        Else
            Me.txtTitle.Text = String.Empty
            Me.ebMain.RichText = String.Empty
            Me.chkChangeInLibrary.Visible = False
        End If

        Me.DirtyStateManager.Enabled = True
        Me.DirtyStateManager.IsDirty = False
    End Sub

    Public Function WriteTo(ByVal TargetRow As System.Data.DataRow) As Boolean Implements IReadWriteRowValues.WriteTo
        ' Write Name
        If Me.txtTitle.Text Is Nothing OrElse Me.txtTitle.Text.Trim.Length = 0 Then
            MsgBox("Name is Required", MsgBoxStyle.Exclamation, "Attention")
            Return False
        End If
        ' Check that the altered name does not already exist unless it's the same as the original
        If Me.txtTitle.Text.Trim <> (TargetRow("Name") & String.Empty) _
            AndAlso IVCollectionBase.GetIVCollection(TargetRow).Find("Name", Me.txtTitle.Text.Trim) <> -1 Then
            MsgBox("Name Must be Unique", MsgBoxStyle.Exclamation, "Attention")
            Return False
        Else
            With TargetRow
                If .Item("ContentType_ID") = Enums.ContentType.RawRTF Then
                    .Item("Content") = Me.ebMain.RichText
                Else
                    ' For example, "C:\docs\spec.pdf" gives ".PDF" and sets PdfFile. A missing or
                    ' other extension returns False before Content or Name is written.
                    Select Case System.IO.Path.GetExtension(Me.efpMain.Text).ToUpper
                        Case ".PDF" : .Item("ContentType_ID") = Enums.ContentType.PdfFile
                        Case ".RTF" : .Item("ContentType_ID") = Enums.ContentType.RtfFile
                        Case ".TXT" : .Item("ContentType_ID") = Enums.ContentType.TextFile
                        Case Else : MsgBox("Invaild file type", MsgBoxStyle.Exclamation, "Attention") : Return False
                    End Select
                    .Item("Content") = Me.efpMain.Text
                End If

                .Item("Name") = Me.txtTitle.Text.Trim
                ' SyncLibrary is written only when ReadFrom showed the checkbox for this row.
                If Me.chkChangeInLibrary.Visible Then
                    .Item("SyncLibrary") = Me.chkChangeInLibrary.Checked
                End If
            End With
        End If

        ' The checkbox is cleared only after a successful write, so a failed attempt keeps the
        ' user's choice.
        Me.chkChangeInLibrary.Checked = False
        Return True
    End Function

End Class
End Namespace
