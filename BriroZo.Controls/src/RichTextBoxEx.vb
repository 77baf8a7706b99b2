Imports BriroZo.Objects

''' <summary>
''' Rich text box that toggles bold, italic, underline and bullets on the selection from Ctrl
''' shortcuts, and owns a DirtyManager built around this control.
''' </summary>
Public Class RichTextBoxEx

    ' constructor
    Public Sub New()
        ' required by the component designer
        Me.InitializeComponent()
        ' DirtyManager is ReadOnly, so the constructor is the only place it can be assigned, and
        ' it is given the control only after InitializeComponent has run.
        DirtyManager = New BriroZo.Components.DirtyStateManager(Me)
    End Sub

    Private Sub RichTextBoxEx_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Every key is marked handled first and released only in Case Else, so only the four exact
        ' chords are kept from the base control. KeyData includes all modifiers, so Ctrl+Shift+B
        ' does not match and passes through.
        e.Handled = True
        Select Case (e.KeyData)
            Case Keys.B Or Keys.Control                             ' ^B
                Me.SelectionBold = Not Me.SelectionBold
            Case Keys.I Or Keys.Control                             ' ^I
                Me.SelectionItalic = Not Me.SelectionItalic
            Case Keys.U Or Keys.Control                             ' ^U
                Me.SelectionUnderline = Not Me.SelectionUnderline
            Case Keys.L Or Keys.Control                             ' ^L
                Me.SelectionBullet = Not Me.SelectionBullet
            Case Else                                               ' do not handle
                e.Handled = False
        End Select
    End Sub

    ' Properties
#Region " Properties "
    Public ReadOnly DirtyManager As BriroZo.Components.DirtyStateManager
    ''' <summary>
    ''' Mono's RichTextBox reads SelectionFont by the length of the last selection set from code
    ''' (Select, SelectionLength), kept after typing or a click has taken that selection off, so it
    ''' throws on a line just made or taken off, or in a box just emptied. Setting the length of
    ''' the caret again lets it read the font there: that of the text before it, which is what is
    ''' typed next and what a style set there applies to. A selection that starts on an empty line
    ''' it cannot read at all: the box's own font stands for it.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> _
    Public Shadows Property SelectionFont() As Font
        Get
            Return SelectionFontOf(Me)
        End Get
        Set(ByVal Value As Font)
            MyBase.SelectionFont = Value
        End Set
    End Property
    ''' <summary>SelectionFont of a rich text box, read as above (EditBox's toolbar reads it so too).</summary>
    Public Shared Function SelectionFontOf(ByVal Box As RichTextBox) As Font
        Try
            Return Box.SelectionFont
        Catch ex As NullReferenceException
            If Box.SelectionLength > 0 Then Return Box.Font
            Box.SelectionLength = 0
            Return Box.SelectionFont
        End Try
    End Function
    ''' <summary>
    ''' Hidden and not browsable because the value depends on the current selection at run time, so
    ''' the designer must neither show nor serialize it.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> _
    Public Property SelectionBold() As Boolean
        Get
            Return Not Me.SelectionFont Is Nothing AndAlso Me.SelectionFont.Bold
        End Get
        Set(ByVal Value As Boolean)
            ' Any exception while building the new font is swallowed, and the selection keeps its
            ' formatting.
            Try
                If Value = True Then
                    ' Or adds one flag and And Not removes it, so other style bits survive;
                    ' Bold|Italic with bold removed leaves Italic.
                    Me.SelectionFont = New Font(Me.SelectionFont, Me.SelectionFont.Style Or FontStyle.Bold)
                Else
                    Me.SelectionFont = New Font(Me.SelectionFont, Me.SelectionFont.Style And Not FontStyle.Bold)
                End If
            Catch ex As Exception

            End Try
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> _
    Public Property SelectionItalic() As Boolean
        Get
            Return Not Me.SelectionFont Is Nothing AndAlso Me.SelectionFont.Italic
        End Get
        Set(ByVal Value As Boolean)
            Try
                If Value = True Then
                    Me.SelectionFont = New Font(Me.SelectionFont, Me.SelectionFont.Style Or FontStyle.Italic)
                Else
                    Me.SelectionFont = New Font(Me.SelectionFont, Me.SelectionFont.Style And Not FontStyle.Italic)
                End If
            Catch ex As Exception

            End Try
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> _
    Public Property SelectionUnderline() As Boolean
        Get
            Return Not Me.SelectionFont Is Nothing AndAlso Me.SelectionFont.Underline
        End Get
        Set(ByVal Value As Boolean)
            Try
                If Value = True Then
                    Me.SelectionFont = New Font(Me.SelectionFont, Me.SelectionFont.Style Or FontStyle.Underline)
                Else
                    Me.SelectionFont = New Font(Me.SelectionFont, Me.SelectionFont.Style And Not FontStyle.Underline)
                End If
            Catch ex As Exception

            End Try
        End Set
    End Property

    ''' <summary>
    ''' No keyboard shortcut is mapped to strikeout; it is only reachable through this property.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> _
    Public Property SelectionStrikeOut() As Boolean
        Get
            Return Not Me.SelectionFont Is Nothing AndAlso Me.SelectionFont.Strikeout
        End Get
        Set(ByVal Value As Boolean)
            Try
                If Value = True Then
                    Me.SelectionFont = New Font(Me.SelectionFont, Me.SelectionFont.Style Or FontStyle.Strikeout)
                Else
                    Me.SelectionFont = New Font(Me.SelectionFont, Me.SelectionFont.Style And Not FontStyle.Strikeout)
                End If
            Catch ex As Exception

            End Try
        End Set
    End Property
#End Region

#Region " Overrides "
    Protected Overrides Sub OnEnabledChanged(ByVal e As System.EventArgs)
        ' the time when we need to clear the text property
        MyBase.OnEnabledChanged(e)
        ' Disabling clears the text, and enabling again does not restore it. Mono disables the
        ' controls of a form while a modal dialog is open: that leaves the text alone.
        If Not Enabled AndAlso (FindForm() Is Nothing OrElse FindForm().Enabled) Then Me.Text = String.Empty
    End Sub
#End Region

End Class
