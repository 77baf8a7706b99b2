Option Compare Text

Imports System.ComponentModel

Namespace Components
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Provides a simple means of tracking whether or not a change has been made by the user.
    ''' It can trigger updates to certain parts of a user interface in response to
    ''' IsDirty being set to True or False.  This is extremely useful for
    ''' enabling/disabling OK buttons and toggling the semantics and label on
    ''' a Cancel button depending on the state of the Dirty property.
    ''' </summary>
    ''' <remarks>
    ''' The assumptions is made that this component is being used on a Dialog with two buttons: 
    ''' an OK button to accept changes and save them to a database, and a Cancel button to
    ''' allow the user to dismiss changes.
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    <DefaultEvent("IsDirtyChanged")> Public Class DirtyStateManager : Inherits Component

        ' Set when the manager is made for a control, as the old Objects.DirtyManager (out of the
        ' build) was by its callers in DorraNex.Commercial.Controls, DorraNex.Common.Controls and BriroZo.Controls: every switch of Enabled then reports a clean
        ' state, so their Save and Cancel buttons are turned off after each reload.
        Private ReadOnly _ReportEnabledChanges As Boolean

        Public Sub New()
        End Sub

        ''' <param name="OwnerControl">The control whose edits this manager tracks.</param>
        Public Sub New(ByVal OwnerControl As Control)
            _ReportEnabledChanges = True
        End Sub

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' IsDirtyChanged Event.  Use this event to update your UI.
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Event IsDirtyChanged(ByVal sender As Object, ByVal e As IsDirtyChangedEventArgs)
        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Fires the IsDirtyChanged event.
        ''' </summary>
        ''' <param name="e">Arguments passed to the event.</param>
        ''' -----------------------------------------------------------------------------
        Protected Overridable Sub OnIsDirtyChanged(ByVal e As IsDirtyChangedEventArgs)
            RaiseEvent IsDirtyChanged(Me, e)
        End Sub

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Maintains the state of the IsDirty property.
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Dim _IsDirty As Boolean = False

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Identifies whether or not the Form is Dirty.
        ''' </summary>
        ''' <remarks>Setting this property will cause the IsDirtyChanged event to fire if
        ''' the value is different than the previous value.</remarks>
        ''' -----------------------------------------------------------------------------
        <EditorBrowsable(EditorBrowsableState.Always), _
            Browsable(False), _
            DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
            DefaultValue(False)> Property IsDirty() As Boolean
            Get
                Return _IsDirty
            End Get
            Set(ByVal Value As Boolean)
                Static Prev As Boolean?
                ' While disabled, the new value is discarded rather than stored for later.
                If Not _Enabled Then Exit Property
                ' deal with uninitialized static var state
                If Not Prev.Equals(Value) Then
                    Prev = Value
                    ' Assigned before the buttons are touched, because the lines below read
                    ' IsDirty and must see the new value.
                    _IsDirty = Value
                    If _OKButton IsNot Nothing Then
                        _OKButton.Enabled = IsDirty
                    End If
                    If _CancelButton IsNot Nothing Then
                        ' Dirty shows "Cancel" (discard the changes); clean shows "Close", since
                        ' there is nothing to discard.
                        _CancelButton.Text = IIf(IsDirty, "Cancel", "Close")
                    End If
                    ' Raised after the buttons are updated, so handlers already see the final
                    ' button state.
                    OnIsDirtyChanged(New IsDirtyChangedEventArgs(Value))
                End If
            End Set
        End Property

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Event Argument Class for IsDirtyChanged Event.  This EventArgs merely
        ''' includes the current value of IsDirty.
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Class IsDirtyChangedEventArgs : Inherits EventArgs
            Public ReadOnly IsDirty As Boolean
            Public Sub New(ByVal IsDirty As Boolean)
                Me.IsDirty = IsDirty
            End Sub
        End Class

        Dim WithEvents _OKButton As System.Windows.Forms.Button = Nothing
        Property OKButton() As System.Windows.Forms.Button
            Get
                Return _OKButton
            End Get
            Set(ByVal Value As System.Windows.Forms.Button)
                ' Assigning a button syncs it at once: it is disabled while clean and enabled
                ' while dirty.
                _OKButton = Value
                If _OKButton IsNot Nothing Then
                    _OKButton.Enabled = Me.IsDirty
                End If
            End Set
        End Property
        ''' <summary>
        ''' Designer convention: the button is written to generated code only when one is assigned.
        ''' </summary>
        Private Function ShouldSerializeOKButton() As Boolean
            Return _OKButton IsNot Nothing
        End Function
        Protected Sub ResetOKButton()
            OKButton = Nothing
        End Sub

        Dim WithEvents _CancelButton As System.Windows.Forms.Button = Nothing
        Property CancelButton() As System.Windows.Forms.Button
            Get
                Return _CancelButton
            End Get
            Set(ByVal Value As System.Windows.Forms.Button)
                ' The text is set from the current state at once, without waiting for the next
                ' change.
                _CancelButton = Value
                If _CancelButton IsNot Nothing Then
                    _CancelButton.Text = IIf(IsDirty, "Cancel", "Close")
                End If
            End Set
        End Property
        Private Function ShouldSerializeCancelButton() As Boolean
            Return _CancelButton IsNot Nothing
        End Function
        Protected Sub ResetCancelButton()
            CancelButton = Nothing
        End Sub

        ' chained DirtyStateManagers
        ' /////////////////////////////
        Public Sub Link(ByVal M As DirtyStateManager)
            ' this DSM follows M so update this IsDirty if M's IsDirty is changed
            AddHandler M.IsDirtyChanged, AddressOf Me.IsDirtyChangedHandler
        End Sub
        ''' <summary>
        ''' Any change on a linked manager marks this one dirty, even when that manager became
        ''' clean.
        ''' </summary>
        Private Sub IsDirtyChangedHandler(ByVal sender As Object, ByVal e As DirtyStateManager.IsDirtyChangedEventArgs)
            Me.IsDirty = True
        End Sub
        ' /////////////////////////////

        Dim _Enabled As Boolean = True
        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Dirty State Manager can be disabled.  This is useful for setting flags 
        ''' within an Select Case block where setting the IsDirty flag will prevent
        ''' selections from being made.
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        <DefaultValue(True)> Property Enabled() As Boolean
            Get
                Return _Enabled
            End Get
            Set(ByVal value As Boolean)
                ' A dirty manager reports its clean state through IsDirty below; a clean one made
                ' for a control reports it after the switch.
                Dim Report As Boolean = _ReportEnabledChanges AndAlso value <> _Enabled AndAlso Not _IsDirty
                ' Must run before _Enabled is cleared, because the IsDirty setter ignores
                ' assignments while disabled. This clears the flag, resets both buttons and raises
                ' the event. Enabling again leaves the flag False.
                If Not value Then
                    ' attempt to disable while dirty flag is set
                    ' set dirty flag back to false to fire off event
                    IsDirty = False ' this resets OKButton.Enabled and CancelButton.Text properties
                End If
                _Enabled = value
                If Report Then OnIsDirtyChanged(New IsDirtyChangedEventArgs(False))
            End Set
        End Property

        ''' <summary>
        ''' Not IsDirty, the old DirtyManager's name that DorraNex.Common.Controls' ProbableCostEditor reads.
        ''' </summary>
        <Browsable(False)> Public ReadOnly Property IsClean() As Boolean
            Get
                Return Not IsDirty
            End Get
        End Property
    End Class
End Namespace
