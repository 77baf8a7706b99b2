''' <summary>
''' Checks spelling as the user types and keeps its attached text boxes in the base TextComponents
''' array, replacing the whole array on each register or unregister. The single TextComponent
''' property throws, so controls are attached only through the register methods. RegisterControl and
''' UnregisterControl report success by comparing array lengths before and after. The plural forms
''' loop over the single-item methods and count the successes. ReplaceAll first empties the list
''' through UnregisterAllControls.
''' </summary>
Public NotInheritable Class InlineSpellChecker
    Inherits Keyoti.RapidSpell.RapidSpellAsYouType

    ''' <summary>
    ''' Shared message for both throwing accessors of TextComponent.
    ''' </summary>
    Private Const TextComponentErrorText As String = "InlineSpellChecker doesn't support the direct use of the TextComponent property"

    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), _
     System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overloads Property TextComponent() As Keyoti.RapidSpell.IAYTTextBox
        <DebuggerHidden()> Get
            Throw New NotSupportedException(InlineSpellChecker.TextComponentErrorText)
        End Get
        Set(ByVal value As Keyoti.RapidSpell.IAYTTextBox)
            Throw New NotSupportedException(InlineSpellChecker.TextComponentErrorText)
        End Set
    End Property

    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), _
     System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overloads Property TextComponents() As Keyoti.RapidSpell.IAYTTextBox()
        <DebuggerHidden()> Get
            Return MyBase.TextComponents
        End Get
        Set(ByVal value As Keyoti.RapidSpell.IAYTTextBox())
            ' Nothing and empty are treated alike, and the base single component is reset too, so
            ' no control stays attached.
            If value Is Nothing OrElse value.Length = 0 Then
                MyBase.TextComponent = Nothing
                MyBase.TextComponents = Nothing
            Else
                MyBase.TextComponents = value
            End If
        End Set
    End Property

    <DebuggerHidden()> _
    Public Function SupportsRegistering(ByVal Item As Object) As Boolean
        Return Not Item Is Nothing AndAlso TypeOf Item Is Keyoti.RapidSpell.IAYTTextBox
    End Function

    Public Function RegisterControl(ByVal Item As Keyoti.RapidSpell.IAYTTextBox) As Boolean
        ' ReplaceAll is False here, so the item is appended to the existing list.
        Return Me.RegisterControl(False, Item)
    End Function

    Public Function RegisterControl(ByVal ReplaceAll As Boolean, ByVal Item As Keyoti.RapidSpell.IAYTTextBox) As Boolean
        Exceptions.CheckForNullArguments(Item, "Item")
        If ReplaceAll Then Me.UnregisterAllControls()
        ' When nothing is registered yet, CreateNewArray makes a new array for the item instead of
        ' failing on Nothing.
        Dim newList As Keyoti.RapidSpell.IAYTTextBox() = Utils.Arrays.AddToArray(Of Keyoti.RapidSpell.IAYTTextBox)(Me.TextComponents, Item, Utils.Arrays.ItemArrayNullOptions.CreateNewArray)
        ' Success means the list grew. For example, with 2 boxes registered, a new length of 3
        ' gives True, while a length of 2 (the item was not added) gives False. A first
        ' registration always counts as True.
        Dim sucesss As Boolean = (Me.TextComponents Is Nothing OrElse newList.Length > Me.TextComponents.Length)
        Me.TextComponents = newList
        Return sucesss
    End Function

    Public Function RegisterControls(ByVal ParamArray Items() As Keyoti.RapidSpell.IAYTTextBox) As Integer
        Return Me.RegisterControls(False, Items)
    End Function

    ''' <summary>
    ''' The list is cleared at most once, then each item goes through the one-argument
    ''' RegisterControl, so later items do not wipe earlier ones. SupportsRegistering skips Nothing
    ''' entries before the null check in RegisterControl.
    ''' </summary>
    Public Function RegisterControls(ByVal ReplaceAll As Boolean, ByVal ParamArray Items() As Keyoti.RapidSpell.IAYTTextBox) As Integer
        Dim successCount As Integer = 0
        If ReplaceAll Then Me.UnregisterAllControls()
        For Each CurrentItem As Keyoti.RapidSpell.IAYTTextBox In Items
            If Me.SupportsRegistering(CurrentItem) AndAlso Me.RegisterControl(CurrentItem) Then
                successCount += 1
            End If
        Next
        Return successCount
    End Function

    Public Function UnregisterControl(ByVal Item As Keyoti.RapidSpell.IAYTTextBox) As Boolean
        Exceptions.CheckForNullArguments(Item, "Item")
        ' With nothing registered, there is nothing to remove, so the method returns False.
        If Me.TextComponents Is Nothing Then Return False
        Dim newList As Keyoti.RapidSpell.IAYTTextBox() = Utils.Arrays.RemoveFromArray(Of Keyoti.RapidSpell.IAYTTextBox)(Me.TextComponents, Item, Utils.Arrays.EmptyArrayOptions.ReturnNothing)
        ' ReturnNothing turns an emptied list into Nothing, and that counts as success. For
        ' example, removing the only box gives Nothing and True, and the setter then clears both
        ' base properties.
        Dim success As Boolean = (newList Is Nothing OrElse newList.Length < Me.TextComponents.Length)
        Me.TextComponents = newList
        Return success
    End Function

    Public Function UnregisterControls(ByVal ParamArray Items() As Keyoti.RapidSpell.IAYTTextBox) As Integer
        Dim successCount As Integer = 0
        For Each CurrentItem As Keyoti.RapidSpell.IAYTTextBox In Items
            If Me.UnregisterControl(CurrentItem) Then successCount += 1
        Next
        Return successCount
    End Function

    Public Function UnregisterAllControls() As Integer
        Dim successCount As Integer = 0
        ' The count is read before clearing, so it is the number of controls detached. For
        ' example, 3 registered returns 3, and an empty list returns 0.
        If Not MyBase.TextComponents Is Nothing Then successCount = MyBase.TextComponents.Length
        Me.TextComponents = Nothing
        Return successCount
    End Function

End Class
