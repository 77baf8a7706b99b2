' Edits one narrative record (summary, narrative type, full text and notes) and moves it to and
' from an INarrative. ReadFrom fills the child editors, or clears and disables them when given
' Nothing, with dirty tracking switched off. It then turns tracking back on and clears the flag,
' so loading never counts as a user edit. After that, any change in the four editors sets the
' dirty flag through one shared handler. WriteTo checks the required fields, uses the summary as
' the full text when the full text is blank, and copies the values back, writing the library-sync
' choice only when that checkbox is shown.
Imports BriroZo.Controls

Namespace Controls

Partial Public Class NarrativeEditor

    Inherits System.Windows.Forms.UserControl

#Region " Components & Properties "

    ''' <summary>
    ''' The control's Text is shown in and kept by tslMain, and visible serialization lets the
    ''' designer save it.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
    System.ComponentModel.Browsable(True)> _
    Public Overrides Property Text() As String
        Get
            Return tslMain.Text
        End Get
        Set(ByVal value As String)
            tslMain.Text = value
        End Set
    End Property

#End Region

#Region " Initialize / Draw Background "

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)

        ' One pixel is taken off the width and height so the right and bottom edges of the border
        ' fall inside the drawable area.
        Dim borderRectangle As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
        Using borderPen As New Pen(System.Drawing.SystemColors.ControlDark, 0)
            e.Graphics.DrawRectangle(borderPen, borderRectangle)
        End Using
    End Sub

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' ReadFrom turns DirtyStateManager off while it fills these editors, so only edits made after
    ''' loading mark the control dirty.
    ''' </summary>
    Private Sub Control_DataChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSummary.TextChanged, nteMain.TextChanged, _
        ebFullText.TextChanged, ebNotes.TextChanged
        DirtyStateManager.IsDirty = True
    End Sub
    Private Sub MainHeaderStrip_ToolClick(ByVal Sender As Object, ByVal E As EventArgs) Handles toolExpand.Click
        OnExpandRequested()
    End Sub

#End Region

#Region " Expand Control "

    Public Event ExpandRequested As EventHandler

    ''' <summary>
    ''' The control only raises the event; the handler decides what expanding means.
    ''' </summary>
    Protected Sub OnExpandRequested()
        RaiseEvent ExpandRequested(Me, EventArgs.Empty)
    End Sub

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Hidden from designer serialization because the value comes from ReadFrom at run time.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
    System.ComponentModel.Browsable(False)> _
    Public Property Summary() As String
        Get
            ' Both sides trim, so " abc " reads back as "abc" and a summary of only spaces reads
            ' as empty, which WriteTo rejects; the setter needs a non-Nothing value because it
            ' calls Trim on it.
            Return tbSummary.Text.Trim
        End Get
        Set(ByVal value As String)
            tbSummary.Text = value.Trim
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
    System.ComponentModel.Browsable(False)> _
    Public Property NarrativeType() As String
        Get
            Return nteMain.NarrativeTypeName
        End Get
        Set(ByVal value As String)
            nteMain.NarrativeTypeName = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
    System.ComponentModel.Browsable(False)> _
    Public Property FullText() As String
        Get
            Return ebFullText.RichText
        End Get
        Set(ByVal value As String)
            ebFullText.RichText = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
    System.ComponentModel.Browsable(False)> _
    Public Property Notes() As String
        Get
            Return ebNotes.RichText
        End Get
        Set(ByVal value As String)
            ebNotes.RichText = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(False)> _
    Public Property AllowExpand() As Boolean
        Get
            Return toolExpand.Visible
        End Get
        Set(ByVal Value As Boolean)
            toolExpand.Visible = Value
        End Set
    End Property

    Public Property LockDetails() As Boolean
        Get
            ' True only when both the full text and the summary are locked; the notes have their
            ' own lock in LockReferenceNotes.
            Return ebFullText.LockContent And tbSummary.ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            ' The thesaurus is turned off whenever the summary is read-only.
            tbSummary.UseThesaurus = Not Value
            tbSummary.ReadOnly = Value
            ebFullText.LockContent = Value
        End Set
    End Property

    Public Property LockReferenceNotes() As Boolean
        Get
            Return ebNotes.LockContent
        End Get
        Set(ByVal Value As Boolean)
            ebNotes.LockContent = Value
        End Set
    End Property

#End Region

#Region " Public Methods "

    Public Sub Disable()
        ' Disabling is ReadFrom with no source: fields are cleared and the children disabled,
        ' while the control itself stays enabled.
        ReadFrom(Nothing)
    End Sub

    Public Sub ReloadNarrativeTypes()
        nteMain.ReloadNarrativeTypes()
    End Sub

    Public Sub ReadFrom(ByVal Source As DorraNex.Common.Interfaces.INarrative)
        ' Tracking is off while the setters below fire TextChanged, so loading does not mark the
        ' control dirty.
        DirtyStateManager.Enabled = False
        Dim bCanEdit As Boolean = Source IsNot Nothing
        tbSummary.Enabled = bCanEdit
        nteMain.Enabled = bCanEdit
        ebFullText.Enabled = bCanEdit
        ebNotes.Enabled = bCanEdit
        toolExpand.Enabled = bCanEdit
        If bCanEdit Then
            With Source
                Me.Summary = .Summary
                Me.NarrativeType = .NarrativeType
                Me.FullText = .FullText
                Me.Notes = .Notes
            End With
            ' A Detached row is checked through its table rather than through the row itself.
            If Source.Row.RowState <> DataRowState.Detached Then
                chkChangeInLibrary.Visible = DAL.Utils.AllowsLibrarySync(Source.Row)
            Else
                chkChangeInLibrary.Visible = DAL.Utils.AllowsLibrarySync(Source.Row.Table)
            End If
        Else
            Me.Summary = String.Empty
            Me.NarrativeType = String.Empty
            Me.FullText = String.Empty
            Me.Notes = String.Empty
            chkChangeInLibrary.Visible = False
        End If
        Me.Enabled = True
        DirtyStateManager.Enabled = True
        ' Loaded values become the clean baseline.
        DirtyStateManager.IsDirty = False
    End Sub

    Public Function WriteTo(ByVal Target As DorraNex.Common.Interfaces.INarrative) As Boolean
        ' Both checks stop before Target is touched, so a False result leaves the record
        ' unchanged.
        If (NarrativeType Is Nothing) OrElse (NarrativeType.Length = 0) Then
            MsgBox("Narrative Type is Required", MsgBoxStyle.Exclamation, "Attention")
            Return False
        End If
        If (Summary Is Nothing) OrElse (Summary.Length = 0) Then
            MsgBox("Summary is Required", MsgBoxStyle.Exclamation, "Attention")
            Return False
        End If

        ' PlainText is tested so rich text with no visible characters counts as blank; a summary
        ' "Fall at home" with an empty full text is saved as the full text too.
        If (ebFullText.PlainText Is Nothing) OrElse (ebFullText.PlainText.Trim.Length = 0) Then
            FullText = Summary
        End If

        With Target
            .Summary = Summary
            .NarrativeType = NarrativeType
            .FullText = FullText
            .Notes = Notes
            ' The checkbox is visible only when ReadFrom allowed library sync, so otherwise the
            ' SyncLibrary column is left as it was.
            If chkChangeInLibrary.Visible Then
                .Row("SyncLibrary") = chkChangeInLibrary.Checked
            End If
        End With
        Return True
    End Function

#End Region

End Class

End Namespace
