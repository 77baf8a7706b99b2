' Wraps the third-party dialog spell checker so that callers name the text boxes to check through
' CheckControl or CheckControls, which set TextBoxBasesToCheck and then run Check. The single-box
' TextBoxBaseToCheck property throws on both get and set, so the array property is the only way to
' set targets. Setting that array to Nothing or to an empty array clears both the single and the
' array base properties, so no earlier target stays attached.
Imports System.Windows.Forms
Imports BriroZo.Utils

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Design", "CA1065:DoNotRaiseExceptionsInUnexpectedLocations")> _
Public Class DialogSpellChecker
    Inherits Keyoti.RapidSpell.RapidSpellDialog

    ''' <summary>
    ''' Shared by the getter and the setter, so both failures report the same message.
    ''' </summary>
    Private Const TextBoxBaseToCheckErrorText As String = "DialogSpellChecker doesn't support the direct use of the TextBoxBaseToCheck property"

    ''' <summary>
    ''' Both accessors throw, so targets can only be set through the array property. The attributes
    ''' hide it from the property grid and IntelliSense, and stop the designer from serializing it,
    ''' so the designer never calls the throwing accessors.
    ''' </summary>
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), _
     System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overloads Property TextBoxBaseToCheck() As System.Windows.Forms.TextBoxBase
        <DebuggerHidden()> Get
            Throw New NotSupportedException(TextBoxBaseToCheckErrorText)
        End Get
        <DebuggerHidden()> Set(ByVal value As System.Windows.Forms.TextBoxBase)
            Throw New NotSupportedException(TextBoxBaseToCheckErrorText)
        End Set
    End Property

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), _
     System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overloads Property TextBoxBasesToCheck() As System.Windows.Forms.TextBoxBase()
        <DebuggerHidden()> Get
            Return MyBase.TextBoxBasesToCheck
        End Get
        Set(ByVal value As System.Windows.Forms.TextBoxBase())
            ' An empty array is treated like Nothing. The base single-box property is also reset,
            ' so a box assigned earlier through the base class is not checked again.
            If value Is Nothing OrElse value.Length = 0 Then
                MyBase.TextBoxBaseToCheck = Nothing
                MyBase.TextBoxBasesToCheck = Nothing
            Else
                MyBase.TextBoxBasesToCheck = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the editor but still public; it forwards unchanged to the base dialog check.
    ''' </summary>
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), _
     System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     DebuggerHidden()> _
    Public Shadows Sub Check()
        MyBase.Check()
    End Sub

    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Design", "CA1044:PropertiesShouldNotBeWriteOnly")> _
     Public Shadows Property UserDictionaryFile() As String
        Get
            Return MyBase.UserDictionaryFile
        End Get
        Set(ByVal value As String)
            MyBase.UserDictionaryFile = value
        End Set
    End Property

    <DebuggerHidden()> _
    Public Function SupportsChecking(ByVal Item As Object) As Boolean
        ' Returns False for Nothing and for any object that is not a TextBoxBase, such as a
        ' ComboBox.
        Return Not Item Is Nothing AndAlso TypeOf Item Is System.Windows.Forms.TextBoxBase
    End Function

    <DebuggerHidden()> _
    Public Sub CheckControl(ByVal Item As System.Windows.Forms.TextBoxBase)
        ' The null check happens here because a Nothing item wrapped in the one-element ParamArray
        ' would reach the base dialog.
        Exceptions.CheckForNullArguments(Item, "Item")
        Me.CheckControls(Item)
    End Sub

    <DebuggerHidden()> _
    Public Sub CheckControls(ByVal ParamArray Items() As System.Windows.Forms.TextBoxBase)
        ' Calling CheckControls() with no arguments gives an empty ParamArray, which is rejected
        ' before any targets change.
        If Items.Length = 0 Then
            Throw New ArgumentException("You have not specified any items to check")
        End If
        ' Targets must be assigned before Check runs, since Check works on whatever
        ' TextBoxBasesToCheck holds at that moment.
        Me.TextBoxBasesToCheck = Items
        Me.Check()
    End Sub


End Class
