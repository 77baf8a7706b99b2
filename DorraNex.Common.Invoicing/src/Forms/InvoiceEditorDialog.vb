Imports DorraNex.Common.Invoicing.DAL.InvoiceAccess
Imports BriroZo.Utils
Imports DorraNex.Common.DAL.Collections
Imports BriroZo.Components

Namespace Forms
''' <summary>
''' Editor dialog for one invoice row. Edits go straight into the row and its line items, so leaving
''' without saving has to undo them.
''' </summary>
Public Class InvoiceEditorDialog

    Private Invoice As InvoicesRow

#Region "Public API"

    Public Shared Function Display(ByVal Invoice As InvoicesRow) As DialogResult
        Return Display(Invoice, Nothing)
    End Function

    Public Shared Function Display(ByVal Invoice As InvoicesRow, ByVal ParentForm As Form) As DialogResult

        Return UI.Forms.Display(New InvoiceEditorDialog(Invoice), ParentForm)

    End Function

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Private so callers open the dialog only through Display.
    ''' </summary>
    Private Sub New(ByVal Invoice As InvoicesRow)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.MinimumSize = New Size(500, 400)

        Me.Invoice = Invoice
        Me.ieMain.LoadFrom(Invoice)
    End Sub

#End Region
#Region "Overridden Methods"

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        ' Linked after the base OnLoad so this form's dirty state follows the editor's.
        Me.DirtyStateManager.Link( _
            ieMain.DirtyStateManager _
        )
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        ' Any way of leaving other than a successful save drops the edits made to the row.
        If (Me.DialogResult <> DialogResult.OK) AndAlso (Me.Invoice.RowState <> DataRowState.Detached) Then
            Invoice.LineItemsTable.RejectChanges()
            Invoice.RejectChanges()
        End If

        MyBase.OnFormClosed(e)
    End Sub

#End Region

#Region "Event Handlers"

    Private Sub Button_Click(ByVal Sender As Object, ByVal E As System.EventArgs) Handles btnSave.Click, btnCancel.Click
        With Sender
            Select Case True
                Case (Sender Is Me.btnSave)
                    Me.Save()
                Case (Sender Is Me.btnCancel)
                    Me.CloseForm()
            End Select
        End With
    End Sub

#End Region
#Region "Form Methods"

    Private Sub CloseForm()
        ' If we have a linked Invoice row we need to reject any changes we may have made.
        If (Me.Invoice.RowState <> DataRowState.Detached) Then
            ' Line items are rejected before the invoice row itself. A detached row belongs to no
            ' table, so it is skipped.
            Invoice.LineItemsTable.RejectChanges()
            Invoice.RejectChanges()
        End If

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Save()
        ' Try to save, if we succeed, great; we'll drop back to the calling form.
        ' If there's an error, we'll show the user the error and they can try to
        ' Correct it or Cancel
        Try
            ' Pushes the editor's values into the row before the collection writes it. On failure
            ' the dialog stays open with those edits still in the row.
            ieMain.Save()

            CType(IVCollectionBase.GetIVCollection(Me.Invoice), InvoicesCollection).Save(Me.Invoice)

            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ' Show the exception message to the user, we can't save
            MessageBox.Show(ex.Message, "Unable to Save Invoice")
        End Try
    End Sub

#End Region

End Class
End Namespace
