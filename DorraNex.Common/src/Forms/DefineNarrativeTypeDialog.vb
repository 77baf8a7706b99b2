' Modal form that either creates a narrative-type row or edits an existing one, then saves it
' through Globals.MainNarrativeTypes. The shared Display overloads build the form from an existing
' row or from a suggested name and/or colour, and DisplayWorker shows it and returns the row only
' when the dialog ends with OK. The four public properties read and write the controls directly,
' so both the constructors' assignments and btnOK_Click's copy into the row pass through them.
' SelectedNarrativeType stays Nothing for a new type until OK adds the row, and OnLoad uses that
' to pick the "Define New" or "Edit" caption.
Option Compare Text
Option Strict On
Option Explicit On

Imports DorraNex.Common.My.Resources

Imports System.ComponentModel
Imports System.Drawing

Imports BriroZo
Imports BriroZo.Enums
Imports BriroZo.Resources
Imports BriroZo.Utils.IO
Imports DorraNex.Common.DAL

Namespace Forms
Public Class DefineNarrativeTypeDialog

#Region " Private Members "

    ''' <summary>
    ''' Nothing means a new type is being defined; btnOK_Click fills it with the added row, which
    ''' DisplayWorker then hands back to the caller.
    ''' </summary>
    Private SelectedNarrativeType As DAL.NarrativeTypeAccess.NarrativeTypesRow

#End Region

#Region " Private Constructors and Methods "

    ''' <summary>
    ''' Values go through the public property setters, so their trimming and alpha rules apply, e.g.
    ''' a stored colour with alpha 0 opens as black.
    ''' </summary>
    Private Sub New(ByVal NarrativeType As DAL.NarrativeTypeAccess.NarrativeTypesRow)

        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        SelectedNarrativeType = NarrativeType

        With NarrativeType
            NarrativeTypeName = .Name
            NarrativeTypeColor = .Color
            OverrideNarrativeColor = .OverrideNarrativeColor
            IncludeNarrativeTypeInSummaryReport = .IncludeInSummary
        End With

    End Sub

    ''' <summary>
    ''' A null or empty name, or a colour with no value, leaves that control at its designer
    ''' default; SelectedNarrativeType stays Nothing so OK adds a new row.
    ''' </summary>
    Private Sub New(ByVal NarrativeTypeName As String, _
                    ByVal NarrativeTypecolor As Color?)

        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        If Not String.IsNullOrEmpty(NarrativeTypeName) Then Me.NarrativeTypeName = NarrativeTypeName
        If NarrativeTypecolor.HasValue Then Me.NarrativeTypeColor = NarrativeTypecolor.Value

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)

        MyBase.OnLoad(e)

        ' Caps typing at the data table's column length, so an over-long name is stopped at input
        ' rather than at save.
        Me.tbName.MaxLength = Globals.MainNarrativeTypes.DataTable.NameColumn.MaxLength

        Const NameType As NameTypeEnum = NameTypeEnum.Proper
        Dim Heading As String = Globals.MainNarrativeTypes.IVTypeName(NameType)

        If Me.SelectedNarrativeType Is Nothing Then
            Me.Text = String.Format(" Define New {0}", Heading)

        Else
            Me.Text = String.Format(" Edit {0}", Heading)

        End If
        
    End Sub

#End Region

#Region " Public Properties "

    <Browsable(False), _
     EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property NarrativeTypeName() As String
        Get
            ' Trimmed, so surrounding spaces are never saved and a name of only spaces counts as
            ' empty in tbName_TextChanged.
            Return Me.tbName.Text.Trim
        End Get

        Set(ByVal value As String)
            ' Calling Trim needs a non-Nothing value; the name constructor only assigns names that
            ' are neither null nor empty.
            Me.tbName.Text = value.Trim
        End Set
    End Property

    <Browsable(False), _
     EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property NarrativeTypeColor() As Color
        Get
            Return Me.btnColor.BackColor
        End Get

        Set(ByVal value As Color)
            ' An alpha of 0, as in Color.Empty or Color.Transparent, is swapped for black so the
            ' swatch is visible and the stored colour is never fully transparent.
            If value.A = CByte(0) Then
                Me.btnColor.BackColor = Drawing.Color.Black
            Else
                Me.btnColor.BackColor = value
            End If
        End Set
    End Property

    <Browsable(False), _
     EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property OverrideNarrativeColor() As Boolean
        Get
            Return Me.chkOverrideNarrative.Checked
        End Get

        Set(ByVal value As Boolean)
            Me.chkOverrideNarrative.Checked = value
        End Set
    End Property

    <Browsable(False), _
     EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property IncludeNarrativeTypeInSummaryReport() As Boolean
        Get
            Return Me.chkIncludeInSummary.Checked
        End Get

        Set(ByVal value As Boolean)
            Me.chkIncludeInSummary.Checked = value
        End Set
    End Property

#End Region

#Region " Public Shared Methods "

    Public Shared Overloads Function Display(ByVal NarrativeType As DAL.NarrativeTypeAccess.NarrativeTypesRow, _
                                             Optional ByVal ParentForm As Form = Nothing) As DAL.NarrativeTypeAccess.NarrativeTypesRow
        Dim F As New DefineNarrativeTypeDialog(NarrativeType)
        Return DisplayWorker(F, ParentForm)
    End Function

    Public Shared Overloads Function Display(ByVal NarrativeTypeName As String, _
                                             ByVal NarrativeTypecolor As Color, _
                                             Optional ByVal ParentForm As Form = Nothing) As DAL.NarrativeTypeAccess.NarrativeTypesRow
        Dim F As New DefineNarrativeTypeDialog(NarrativeTypeName, NarrativeTypecolor)
        Return DisplayWorker(F, ParentForm)
    End Function

    Public Shared Overloads Function Display(ByVal NarrativeTypeName As String, _
                                             Optional ByVal ParentForm As Form = Nothing) As DAL.NarrativeTypeAccess.NarrativeTypesRow

        ' Nothing here becomes a Color? with no value, so the colour button keeps its designer
        ' default.
        Dim F As New DefineNarrativeTypeDialog(NarrativeTypeName, Nothing)
        Return DisplayWorker(F, ParentForm)
    End Function

    Public Shared Overloads Function Display(ByVal NarrativeTypeColor As Color, _
                                             Optional ByVal ParentForm As Form = Nothing) As DAL.NarrativeTypeAccess.NarrativeTypesRow
        ' The cast routes the call to the name-and-colour constructor with a null name, so only
        ' the colour is applied.
        Dim F As New DefineNarrativeTypeDialog(CType(Nothing, String), NarrativeTypeColor)
        Return DisplayWorker(F, ParentForm)
    End Function

    Private Shared Function DisplayWorker(ByRef F As DefineNarrativeTypeDialog, _
                                          ByRef ParentForm As Form) As DAL.NarrativeTypeAccess.NarrativeTypesRow
        ' Any result other than OK returns Nothing, so callers treat Nothing as cancelled and must
        ' not assume a row was saved.
        Dim Result As DialogResult = BriroZo.Utils.UI.Forms.Display(F, ParentForm)
        If Result = DialogResult.OK Then
            Return F.SelectedNarrativeType
        Else
            Return Nothing
        End If
    End Function

#End Region

#Region " Private Methods - Control Event Handlers "

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' The row is added only on the first OK. If Save then throws, SelectedNarrativeType
            ' already holds the added row, so the next OK takes the edit branch and updates that
            ' row instead of adding a second one.
            If Me.SelectedNarrativeType Is Nothing Then
                Me.SelectedNarrativeType = DirectCast(Globals.MainNarrativeTypes.DataTable.AddNarrativeTypesRow(NarrativeTypeName, _
                                                                                                                NarrativeTypeColor, _
                                                                                                                IncludeNarrativeTypeInSummaryReport, _
                                                                                                                OverrideNarrativeColor), _
                                                      DAL.NarrativeTypeAccess.NarrativeTypesRow)
            Else
                With Me.SelectedNarrativeType
                    .Name = NarrativeTypeName
                    .Color = NarrativeTypeColor
                    .OverrideNarrativeColor = OverrideNarrativeColor
                    .IncludeInSummary = IncludeNarrativeTypeInSummaryReport
                End With
            End If
            Globals.MainNarrativeTypes.Save(Me.SelectedNarrativeType)
            ' Set only after Save succeeds; on an exception the message box appears and the dialog
            ' stays open with the entered values intact.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Cannot Save Changes")

        End Try
    End Sub

    Private Sub btnColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnColor.Click
        Dim Dlg As New ColorDialog
        With Dlg
            .AllowFullOpen = True
            .FullOpen = True
            ' The picker starts at the current colour; Cancel leaves it unchanged, and a chosen
            ' colour passes through the setter's alpha rule.
            .Color = NarrativeTypeColor
            If .ShowDialog = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
            NarrativeTypeColor = .Color
        End With
    End Sub

    Private Sub tbName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbName.TextChanged
        ' OK stays disabled while the trimmed name is empty, e.g. typing "   " leaves it off, so
        ' btnOK_Click never sees a blank name from the textbox.
        Me.btnOK.Enabled = (Me.NarrativeTypeName.Length > 0)
    End Sub

#End Region

End Class
End Namespace
