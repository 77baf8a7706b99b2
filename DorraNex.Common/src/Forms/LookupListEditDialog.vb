' Lets the user add, rename and delete values in a lookup collection through a smart list and
' returns the row that is current when the dialog closes. Display builds the dialog. The
' constructor can move the collection's current row to a preselected ID, and OnLoad then binds the
' collection to slMain. Tool clicks on the list drive the edits, and each add or rename is saved
' at once. Option Compare Text makes string comparisons, such as the rename check, ignore case.
Option Compare Text
Imports DorraNex.Common.DAL
Imports DorraNex.Common.Controls
Imports BriroZo
Imports DorraNex.Common.Windows.Forms

Namespace Forms
''' <summary>
''' Allows the user to manage a list of AccessoryTypes (or AuxJobTypes, etc.)
''' </summary>
''' <remarks></remarks>
Public Class LookupListEditDialog

    Private m_Items As LookupAccess.LookupCollection


    Public Shared Function Display(ByVal ItemCollection As LookupAccess.LookupCollection, ByVal PreSelectedID As Integer?, ByVal LookupType As String, Optional ByVal ParentForm As Form = Nothing) As DAL.LookupAccess.LookupValuesRow
        Dim mForm As New LookupListEditDialog(ItemCollection, PreSelectedID, LookupType)

        If (BriroZo.Utils.UI.Forms.Display(mForm, ParentForm) = System.Windows.Forms.DialogResult.Cancel) Then
            Return Nothing
        Else
            ' Any result other than Cancel, such as OK from Done, returns the list's current row.
            Return CType(mForm.slMain.Items.CurrentRow, LookupAccess.LookupValuesRow)
        End If
    End Function

    Private Sub New(ByVal ItemCollection As LookupAccess.LookupCollection, ByVal PreSelectedID As Integer?, ByVal LookupTypeStr As String)
        InitializeComponent()
        Me.slMain.Text = LookupTypeStr
        Me.m_Items = ItemCollection
        If Not PreSelectedID Is Nothing Then
            ' The current ID is set on the collection before OnLoad binds it to slMain.
            Me.m_Items.CurrentID = PreSelectedID
        End If
        Me.slvValues.InitSmartList(slMain)
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        slMain.Items = Me.m_Items
        Me.MinimumSize = New Size(180, 256)
    End Sub
#Region " Events "
    Private Sub slMain_ToolClicked(ByRef sender As Object, ByRef e As Controls.SmartList.ToolClickedEventArgs) Handles slMain.ToolClicked
        Dim mNewName As String

        ' Tools start as handled, and only the Case Else branch resets this to False.
        e.Handled = True

        Select Case e.Tool.Name
            Case "toolNew"
                mNewName = InputBox("Enter a Value", "Add Lookup Value")
                ' Blank or whitespace-only input adds nothing, and a cancelled InputBox returns an
                ' empty string.
                If (mNewName.Trim.Length > 0) Then
                    With Me.m_Items
                        Dim mNewRow As LookupAccess.LookupValuesRow
                        mNewRow = Me.m_Items.CreateNewRow()
                        mNewRow.Value = mNewName
                        .AddRow(mNewRow)
                        .Save()
                    End With
                End If
            Case "toolEdit"
                Dim mStr As String = InputBox("Enter a Value", "Edit Lookup Value", Me.m_Items.CurrentRow.Value)
                ' Because comparison ignores case, renaming "bolt" to "Bolt" counts as no change
                ' and is not saved.
                If (mStr.Trim.Length > 0 AndAlso mStr <> Me.m_Items.CurrentRow.Value) Then
                    With Me.m_Items
                        .CurrentRow.Value = mStr
                        .Save()
                    End With
                End If
            Case "toolDelete"
                ConfirmDeleteDialog.Prompt(Me.m_Items, "Value", Me.ParentForm)
            Case Else
                e.Handled = False
        End Select
    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        ' Setting DialogResult closes the modal form, so Display returns the current row.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
#End Region

End Class
End Namespace
