' Provides a narrative-type picker that pairs a colour-swatch combo (ccMain) with an edit button
' (btnEdit) and binds both to a NarrativeTypesCollection. InitLists rebuilds the combo from that
' collection on load, on each Items assignment, on focus and on reload, leaving out deleted rows.
' Text typed into the combo is checked on validation, and an unknown name offers to define a new
' type. The swatch colour comes from the item's row, or from a name lookup in
' Globals.MainNarrativeTypes when there is no usable row.
Imports System.ComponentModel
Imports DorraNex.Common.DAL.NarrativeTypeAccess

Namespace Controls
Public Class NarrativeTypeEditor

#Region " Private variables "
    Private WithEvents _Items As NarrativeTypesCollection
#End Region

    '---------------------------------------------------------------------------------------
    ' Method   : OnLoad
    ' DateTime : 7/26/2012 12:19
    '---------------------------------------------------------------------------------------
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Items = Globals.MainNarrativeTypes
        InitLists()
    End Sub

    ''' <summary>
    ''' The height argument is replaced with btnEdit.Height, so the control cannot be resized
    ''' vertically and any designer height is ignored.
    ''' </summary>
    Protected Overrides Sub SetBoundsCore(ByVal x As Integer,
        ByVal y As Integer,
        ByVal width As Integer,
        ByVal height As Integer,
        ByVal specified As System.Windows.Forms.BoundsSpecified)
        MyBase.SetBoundsCore(x, y, width, btnEdit.Height, specified)
    End Sub

    ''' <summary>
    ''' The Cancel flag is never set, so focus always leaves the control. An unknown name such as
    ''' "Foo" opens the define dialog prefilled with "Foo". If that dialog returns Nothing, the
    ''' typed text stays as it is.
    ''' </summary>
    Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
        MyBase.OnValidating(e)
        Dim r = Items.DataTable.FindRowByName(Me.Text)
        If r Is Nothing Then
            r = Forms.DefineNarrativeTypeDialog.Display(Me.Text, CType(Nothing, Form))
            If Not r Is Nothing Then
                Me.Text = r.Name
            End If
        End If
    End Sub

#Region " Public Properties "

    <Browsable(False)>
    <EditorBrowsable(EditorBrowsableState.Always)>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overrides Property Text() As String
        Get
            Return ccMain.Text
        End Get
        Set(ByVal Value As String)
            ccMain.Text = Value
        End Set
    End Property

    <Browsable(False)>
    <EditorBrowsable(EditorBrowsableState.Always)>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property NarrativeTypeName() As String
        Get
            Return ccMain.Text
        End Get
        Set(ByVal Value As String)
            ccMain.Text = Value
        End Set
    End Property

    <Browsable(False)>
    <EditorBrowsable(EditorBrowsableState.Always)>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property NarrativeTypeColor() As Color
        Get
            Return ccMain.SwatchColor
        End Get
    End Property

    <Browsable(False)>
    <EditorBrowsable(EditorBrowsableState.Always)>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Items() As NarrativeTypesCollection
        Get
            Return _Items
        End Get
        Set(ByVal value As NarrativeTypesCollection)
            _Items = value
            InitLists()
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Raises the control's own TextChanged so code bound to the control sees edits made inside the
    ''' combo.
    ''' </summary>
    Private Sub ccMain_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ccMain.TextChanged
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The list is rebuilt on every focus so types added elsewhere appear. Selecting all lets new
    ''' typing replace the current name.
    ''' </summary>
    Private Sub ccMain_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ccMain.GotFocus
        InitLists()
        ccMain.SelectAll()

    End Sub


    Private Sub ccMain_GetItemColor(ByRef Sender As Object, ByRef e As BriroZo.GetItemColorEventArgs) Handles ccMain.GetItemColor
        With e
            Dim ntr = CType(.Item, DAL.NarrativeTypeAccess.NarrativeTypesRow)
            ' A deleted DataRow's current values cannot be read, so deleted rows and missing items
            ' fall back to a lookup by the displayed text.
            If ntr Is Nothing OrElse ntr.RowState = DataRowState.Deleted Then
                .Color = Globals.MainNarrativeTypes.DataTable.FindColorByName(.Text)
            Else
                .Color = CType(.Item, DAL.NarrativeTypeAccess.NarrativeTypesRow).Color
            End If
        End With
    End Sub

    ''' <summary>
    ''' The dialog opens on the selected row. The swatch is recomputed even when the dialog returns
    ''' Nothing, because colours may have been edited while it was open.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim r = Forms.NarrativeTypeListDialog.Display(CType(ccMain.SelectedItem, DAL.NarrativeTypeAccess.NarrativeTypesRow))
        With ccMain
            If Not r Is Nothing Then
                .Text = r.Name
            End If
            .SwatchColor = Globals.MainNarrativeTypes.DataTable.FindColorByName(ccMain.Text)
        End With
    End Sub

    Private Sub InitLists()
        With ccMain.Items
            .Clear()
            If Not _Items Is Nothing Then
                ' Enumerating the collection yields DataRowView items. Their underlying rows are
                ' added, so SelectedItem can later be cast to NarrativeTypesRow.
                For Each miv As DataRowView In _Items
                    If miv.Row.RowState <> DataRowState.Deleted Then
                        .Add(miv.Row)
                        ccMain.AutoCompleteCustomSource.Add(miv.Row.ToString)
                    End If
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' The global collection is emptied and reloaded, then rebound, and the swatch is updated for
    ''' the current text before repainting.
    ''' </summary>
    Public Sub ReloadNarrativeTypes()
        Globals.MainNarrativeTypes.Clear()
        Globals.MainNarrativeTypes.Load(False)
        Items = Globals.MainNarrativeTypes
        InitLists()
        ccMain.SwatchColor = Globals.MainNarrativeTypes.DataTable.FindColorByName(ccMain.Text)
        Me.Refresh()

    End Sub


End Class
End Namespace
