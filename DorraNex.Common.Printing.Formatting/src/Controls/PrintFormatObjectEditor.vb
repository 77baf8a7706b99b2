' Edits the formatting of one print-format row (text, visibility, alignment, padding, colors and
' font) in a user control. ReadFrom copies a row into the editors with dirty tracking switched
' off, keeps the row as _DataSource and shows only the groups its FormatMask allows. WriteTo
' copies the editors back into a row. Change handlers and dialog buttons set the dirty flag by
' comparing against _DataSource, so ReadFrom must run first. The Reset button only raises
' ResetRequested with the row's preset, group and name, and the handler does the actual reset.
Option Compare Text

Imports BriroZo
Imports BriroZo.Interfaces
Imports DorraNex.Common.Printing.Formatting.DAL
Imports DorraNex.Common.Printing.Formatting.DAL.PrintFormattingAccess
Imports Preset_ID = System.Int32

Namespace Controls
Public Class PrintFormatObjectEditor
    Implements IReadWriteRowValues


    ''' <summary>
    ''' The order sets the combo indices Left=0, Center=1 and Right=2, and the row's Alignment is
    ''' stored as that index, so reordering changes saved values.
    ''' </summary>
    Private Enum HorizontalAlignment
        Left
        Center
        Right
    End Enum

    ''' <summary>
    ''' Hidden at index 0 and Visible at 1 match the IIf(.Visible, 1, 0) mapping in ReadFrom and the
    ''' SelectedIndex &lt;&gt; 0 test in WriteTo.
    ''' </summary>
    Private Enum Visibility
        Hidden
        Visible
    End Enum

    ''' <summary>
    ''' Holds the row last loaded by ReadFrom and is Nothing until then. The change handler checks
    ''' for Nothing, but OnResetRequested and UpdateEditors use it directly.
    ''' </summary>
    Private _DataSource As PrintFormatObjectsRow

    Public Class ResetRequestedEventArgs
        Inherits EventArgs

        Public ReadOnly PresetID As Preset_ID
        Public ReadOnly GroupName As String
        Public ReadOnly Name As String

        Public Sub New(ByVal PresetID As Preset_ID, ByVal GroupName As String, ByVal Name As String)
            MyBase.New()
            Me.PresetID = PresetID
            Me.GroupName = GroupName
            Me.Name = Name
        End Sub
    End Class

    Public Event ResetRequested As EventHandler(Of ResetRequestedEventArgs)
    Protected Overridable Sub OnResetRequested()
        ' Identifies the row by preset, group and name from the loaded row, and this method leaves
        ' the editors unchanged.
        Dim e As New ResetRequestedEventArgs(_DataSource.Preset_ID, _DataSource.GroupName, _DataSource.Name)
        RaiseEvent ResetRequested(Me, e)
    End Sub

#Region "Standard Implementations"
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        ' Fills the lists only at run time. ReadFrom later sets SelectedIndex values that need
        ' these lists already filled.
        If Utils.Development.IsRunTime Then Me.FillComboBoxes()
    End Sub

    Private Sub FillComboBoxes()
        With Me.cboAlign
            ' GetNames returns the names in value order, so each list index equals its enum value.
            .DataSource = [Enum].GetNames(GetType(HorizontalAlignment))
        End With

        With Me.cboVisible
            .DataSource = [Enum].GetNames(GetType(Visibility))
        End With
    End Sub


#End Region 'Standard Implementations

#Region "Private functions"
    Private Sub EditFont()
        If Me.dlgFont.ShowDialog(ParentForm) = DialogResult.OK Then
            UpdateFontPreview(dlgFont.Font)
            ' Marks the editor dirty on OK even if the same font is chosen again.
            Me.DirtyStateManager.IsDirty = True
        End If
    End Sub

    Private Sub UpdateFontPreview(ByVal Font As Font)
        With Me.lblFontPreview
            .Font = Font
            .Text = .Font.Name
        End With
    End Sub

    Private Sub UpdateEditors()
        ' Each group is shown only when its bit is set in the row's FormatMask, so a mask with
        ' only the Font bit shows grpFont and hides the rest. Both padding fields follow the
        ' PaddingBefore bit.
        Me.grpAlign.Visible = (Me._DataSource.FormatMask And PrintFormatMaskValues.Alignment) <> PrintFormatMaskValues.Off
        Me.grpColor.Visible = (Me._DataSource.FormatMask And PrintFormatMaskValues.ForeColor) <> PrintFormatMaskValues.Off
        Me.grpFont.Visible = (Me._DataSource.FormatMask And PrintFormatMaskValues.Font) <> PrintFormatMaskValues.Off
        Me.grpPadding.Visible = (Me._DataSource.FormatMask And PrintFormatMaskValues.PaddingBefore) <> PrintFormatMaskValues.Off
        Me.grpText.Visible = (Me._DataSource.FormatMask And PrintFormatMaskValues.Text) <> PrintFormatMaskValues.Off
        Me.grpVisible.Visible = (Me._DataSource.FormatMask And PrintFormatMaskValues.Visible) <> PrintFormatMaskValues.Off
    End Sub

    Private Sub ResetObject()
        Me.OnResetRequested()
    End Sub

    Private Sub EditColor(ByVal Display As Button)
        If Me.dlgColor.ShowDialog(Me.ParentForm) = DialogResult.OK Then
            Display.BackColor = Me.dlgColor.Color
            Me.DirtyStateManager.IsDirty = True
        End If
    End Sub
#End Region 'Private functions

#Region "IReadWriteBindingObject"
    Public Sub ReadFrom(ByVal SourceRow As System.Data.DataRow) Implements IReadWriteRowValues.ReadFrom
        With Me.DirtyStateManager
            ' Tracking is off so that events fired by filling the editors do not mark dirty. A
            ' Nothing row exits here with tracking still off and the previous row kept.
            .Enabled = False
            If SourceRow Is Nothing Then Exit Sub

            With DirectCast(SourceRow, PrintFormatObjectsRow)
                ' Opens an edit on the row, which WriteTo's EndEdit closes.
                .BeginEdit()
                Me.txtText.Text = .Text
                Me.cboVisible.SelectedIndex = CType(IIf(.Visible, 1, 0), Integer)
                Me.cboAlign.SelectedIndex = .Alignment
                Me.numPadBefore.Value = CDec(.PaddingBefore)
                Me.numPadAfter.Value = CDec(.PaddingAfter)
                Me.btnForeColor.BackColor = .ForeColor
                Me.btnBackColor.BackColor = .BackColor
                UpdateFontPreview(.Font)
            End With
            ' Stored after the editors are filled and before UpdateEditors, which reads the new
            ' row's mask.
            Me._DataSource = DirectCast(SourceRow, PrintFormatObjectsRow)
            UpdateEditors()
            .Enabled = True
            ' Cleared after tracking is re-enabled, so the editor starts clean after a load.
            .IsDirty = False
        End With
    End Sub

    Public Function WriteTo(ByVal TargetRow As System.Data.DataRow) As Boolean Implements IReadWriteRowValues.WriteTo
        If TargetRow Is Nothing Then
            Return False
        Else
            With DirectCast(TargetRow, PrintFormatObjectsRow)
                .Text = Me.txtText.Text
                ' Any index other than 0 (Hidden) counts as visible.
                .Visible = Me.cboVisible.SelectedIndex <> 0
                .Alignment = Me.cboAlign.SelectedIndex
                .PaddingBefore = CType(Me.numPadBefore.Value, Double)
                .PaddingAfter = CType(Me.numPadAfter.Value, Double)
                .ForeColor = Me.btnForeColor.BackColor
                .BackColor = Me.btnBackColor.BackColor
                ' The preview label holds either the loaded font or the last font picked in the
                ' dialog.
                .Font = Me.lblFontPreview.Font
                .EndEdit()
            End With
            Return True
        End If
    End Function

#End Region 'IReadWriteBindingObject
    ''' <summary>
    ''' Each event compares only the sender's field and never clears a flag that an earlier change
    ''' has already set.
    ''' </summary>
    Private Sub cboAlign_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAlign.SelectedIndexChanged, cboVisible.SelectedIndexChanged, numPadAfter.ValueChanged, numPadBefore.ValueChanged, txtText.TextChanged
        If Me._DataSource Is Nothing Then Exit Sub
        ' Reading fields of a deleted row throws, so changes are not compared for deleted or
        ' detached rows.
        If Me._DataSource.RowState = DataRowState.Deleted Then Exit Sub
        If Me._DataSource.RowState = DataRowState.Detached Then Exit Sub

        Select Case True
            Case sender Is cboAlign
                Me.DirtyStateManager.IsDirty = Me.DirtyStateManager.IsDirty OrElse Me._DataSource.Alignment <> Me.cboAlign.SelectedIndex
            Case sender Is cboVisible
                Me.DirtyStateManager.IsDirty = Me.DirtyStateManager.IsDirty OrElse Not (CType(IIf(Me._DataSource.Visible, 1, 0), Integer) = Me.cboVisible.SelectedIndex)
            Case sender Is numPadAfter
                Me.DirtyStateManager.IsDirty = Me.DirtyStateManager.IsDirty OrElse Me._DataSource.PaddingAfter <> CType(Me.numPadAfter.Value, Double)
            Case sender Is numPadBefore
                Me.DirtyStateManager.IsDirty = Me.DirtyStateManager.IsDirty OrElse Me._DataSource.PaddingBefore <> CType(Me.numPadBefore.Value, Double)
            Case sender Is txtText
                ' Under Option Compare Text this comparison ignores case, so changing only the
                ' letter case does not mark the editor dirty.
                Me.DirtyStateManager.IsDirty = Me.DirtyStateManager.IsDirty OrElse Me._DataSource.Text <> Me.txtText.Text
        End Select
    End Sub

    Private Sub Button_Click(ByVal Sender As Object, ByVal E As EventArgs) Handles btnBackColor.Click, btnEditFont.Click, btnForeColor.Click, btnReset.Click
        Select Case True
            Case Sender Is btnForeColor
                ' Both color buttons share EditColor, and each button's BackColor is the color
                ' value that WriteTo saves.
                EditColor(DirectCast(Sender, Button))
            Case Sender Is btnBackColor
                EditColor(DirectCast(Sender, Button))
            Case Sender Is btnEditFont
                EditFont()
            Case Sender Is btnReset
                ResetObject()
        End Select
    End Sub
End Class
End Namespace
