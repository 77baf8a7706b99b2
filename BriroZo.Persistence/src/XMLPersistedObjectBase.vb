Option Compare Text
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml
Imports System.Xml.Schema
Imports System.Xml.Serialization
Imports BriroZo.Persistence.Interfaces

''' <summary>
''' Provides the ability to persist itself and any of its subelements in XML, including derivations of this class.
''' </summary>
''' <remarks>
'''     Derived classes should ** only ** call the property gets & sets through the methods provided (Value(x) and/or
'''     StoredDefault(x)). This class doesn't make any attempt to capture assignments directly against
'''     its members.
''' </remarks>
Public Class XMLPersistedObjectBase : Implements IXmlSerializable, IEnumerable(Of KeyValuePair(Of String, Object))

#Region "Constructors"
    Public Event PropertyChanged(ByVal Sender As Object, ByVal e As PropertyChangedEventArgs)
    Protected Overridable Sub OnPropertyChanged(ByVal e As PropertyChangedEventArgs)
        RaiseEvent PropertyChanged(Me, e)
    End Sub

    Protected Overridable Sub OnPropertyChanged(ByVal PropertyName As String, ByVal Value As Object)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(PropertyName, Value))
    End Sub

    Sub New()
        New_Worker()
    End Sub
    Sub New(ByVal ManagedObject As Object)
        ' Default lookups (Name_DEFAULT methods and attributes) use ManagedObject's type. Without
        ' this argument they use this object.
        Me.ManagedObject = ManagedObject
        New_Worker()
    End Sub
    Sub New(ByVal XML As String)
        Me.XML = XML
        New_Worker()
    End Sub
    Sub New(ByVal ManagedObject As Object, ByVal XML As String)
        Me.ManagedObject = ManagedObject

        Me.XML = XML
        New_Worker()
    End Sub
    Sub New(ByVal NotSetBehavior As NotSetBehavior)
        Me.NotSetBehavior = NotSetBehavior
        New_Worker()
    End Sub
    Sub New(ByVal ManagedObject As Object, ByVal NotSetBehavior As NotSetBehavior)
        Me.ManagedObject = ManagedObject
        Me.NotSetBehavior = NotSetBehavior
        New_Worker()
    End Sub
#End Region

#Region "PUBLIC: Serialization Functions"
    ''' <summary>
    ''' Retrieve what would be stored in the XML property for the current instance.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>Retrieve the XML tree for the current instance. This is the same data as would be stored in the property XML.</remarks>
    Function GetXML() As String
        ' Only Property entries are included, so stored :DEFAULT entries are left out of XML,
        ' ToString and GetXML().
        Return GetXML(ItemKindFlags.Property)
    End Function

    ''' <summary>
    ''' Retrieve what would be stored in the XML property for the current instance based upon the item kinds flags.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>Retrieve the XML tree for the current instance. This is the same data as would be stored in the property XML.</remarks>
    Function GetXML(ByVal KindsToInclude As ItemKindFlags) As String
        Dim XWS As New XmlWriterSettings
        With XWS
            .Indent = True
            .IndentChars = Space(4)
        End With

        Dim sb As New StringBuilder
        Using xw As XmlWriter = XmlWriter.Create(sb, XWS)
            ' The root element takes the runtime type's short name; ReadXml ignores it.
            xw.WriteStartElement(Me.GetType.Name)
            WriteXml(xw, KindsToInclude)
            xw.WriteEndElement()
        End Using

        Return sb.ToString
    End Function

    ''' <summary>
    ''' Read from the XML and populate this object.
    ''' </summary>
    ''' <param name="Value">XML to parse</param>
    ''' <remarks>This method overwrites any existing data within the item with what is represented in the XML.</remarks>
    Public Sub SetXML(ByVal Value As String)
        SetXML(Value, SetXMLFlags.Overwrite)
    End Sub

    ''' <summary>
    ''' Read from the XML and populate this object.
    ''' </summary>
    ''' <param name="Value">XML to parse</param>
    ''' <param name="Flags">Merge settings when reading the value</param>
    ''' <remarks>
    ''' This method performs a merge or overwrite based upon the setting in the intSetXMLFlags flag value.
    ''' 
    ''' Using the merge flag will replace what is in the current object with what is in the XML, otherwise
    ''' the existing object will be replaced with what is in the XML
    ''' 
    ''' Using the merge as defaults flag will set all of the properties in the current object's default values
    ''' collection with the properties from the xml, storing them as default values. If a property already
    ''' exists in the value storage, it will not be changed.
    ''' </remarks>
    Public Sub SetXML(ByVal Value As String, ByVal Flags As SetXMLFlags)
        ' Concatenating String.Empty turns Nothing into an empty string, so Trim cannot fail on
        ' it.
        Value = (Value & String.Empty).Trim
        ' Blank input clears everything under Overwrite and leaves the object unchanged under
        ' either merge mode.
        If Value.Length = 0 Then
            If Flags = SetXMLFlags.Overwrite Then Clear()
            Exit Sub
        End If

        Using sr As New StringReader(Value)
            Using xr As New XmlTextReader(sr)
                ' External resources referenced by the XML are not resolved.
                xr.XmlResolver = Nothing
                ReadXml(xr, Flags)

            End Using
        End Using
    End Sub
#End Region

#Region "PROTECTED: Value and Defaults Functions"

    ''' <summary>
    ''' Represents the individual property values and serialization information stored within the object
    ''' </summary>
    Private Property PropertyStorage(ByVal PropertyName As String) As Object
        Get
            ' A value with a proxy is stored as the proxy and unwrapped here. The enumerator and
            ' WriteXml see the proxy object itself.
            Dim obj As Object = _PropertyStorage.Item(PropertyName)
            If obj IsNot Nothing AndAlso TypeOf obj Is IProxySerializer Then Return DirectCast(obj, IProxySerializer).Value
            Return obj
        End Get
        Set(ByVal Value As Object)
            ' Storing Nothing removes the key, so HasValue turns False and the defaults apply
            ' again.
            If Value Is Nothing Then
                _PropertyStorage.Remove(PropertyName)
                Exit Property
            End If

            If ProxySerializers.HasProxySerializer(Value.GetType) Then
                _PropertyStorage.Item(PropertyName) = ProxySerializers.GetProxySerializer(Value)
            Else
                _PropertyStorage.Item(PropertyName) = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Text value to store all of the XML data in for the current instance.
    ''' </summary>
    Public Property XML() As String
        Get
            Return GetXML()
        End Get
        Set(ByVal Value As String)
            SetXML(Value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the property value based upon the name of the property as determined from the property
    ''' info object passed in.
    ''' </summary>
    ''' <param name="Property">Property info: can be gathered by calling Me.GetType.GetProperty("MyPropertyName")</param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Either returns an equivalent object that was serialized several times or throws an exception</remarks>
    Protected Property Value(ByVal [Property] As PropertyInfo) As Object
        Get
            Return Value([Property].Name)
        End Get
        Set(ByVal Value As Object)
            Me.Value([Property].Name) = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets the property value based upon the name of the property as determined from the defined default value
    ''' function provided.
    ''' </summary>
    ''' <param name="[Property]">
    ''' Property info: can be gathered by calling Me.GetType.GetProperty("MyPropertyName")
    ''' </param>
    ''' <param name="DefaultValueFunction"></param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Either returns an equivalent object that was serialized several times or throws an exception</remarks>
    Protected ReadOnly Property Value(ByVal [Property] As PropertyInfo, _
                             ByVal DefaultValueFunction As Globals.DefaultValueFunctionCallback) As Object
        Get
            Return Value([Property].Name, DefaultValueFunction)
        End Get
    End Property
    Protected ReadOnly Property Value(ByVal [Property] As PropertyInfo, _
                             ByVal DefaultValueFunction As Globals.DefaultValueFunctionCallback, _
                             ByVal Persist As Boolean) As Object
        Get
            Return Value([Property].Name, DefaultValueFunction, Persist)
        End Get
    End Property

    ''' <summary>
    ''' Gets the property value based upon the name of the property as determined from the property
    ''' info object passed in.
    ''' </summary>
    ''' <param name="Property">Property info: can be gathered by calling Me.GetType.GetProperty("MyPropertyName")</param>
    ''' <param name="DefaultValue">Default value to use if it and any default decorations haven't been set.</param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Either returns an equivalent object that was serialized several times or throws an exception</remarks>
    Protected ReadOnly Property Value(ByVal [Property] As PropertyInfo, _
                             ByVal DefaultValue As Object) As Object
        Get
            Return Value([Property].Name, DefaultValue)
        End Get
    End Property
    Protected ReadOnly Property Value(ByVal [Property] As PropertyInfo, _
                             ByVal DefaultValue As Object, _
                             ByVal Persist As Boolean) As Object
        Get
            Return Value([Property].Name, DefaultValue, Persist)
        End Get
    End Property

    ''' <summary>
    ''' Gets the property value based upon the name of the property as determined from the property
    ''' info object passed in.
    ''' </summary>
    ''' <param name="Property">Property info: can be gathered by calling Me.GetType.GetProperty("MyPropertyName")</param>
    ''' <param name="DefaultNewObjTypeToPersist">
    ''' Type to retrieve and persist the default value of as a value from the collection for this object. When
    ''' a default is created as a type, it takes on the properties that the persisted values receive. So if an object
    ''' manipulates properties at construction time, it may be easier to define the defaults as a type.
    ''' </param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Either returns an equivalent object that was serialized several times or throws an exception</remarks>
    Protected ReadOnly Property Value(ByVal [Property] As PropertyInfo, _
                             ByVal DefaultNewObjTypeToPersist As Type, _
                             ByVal ParamArray ConstructorParams() As Object) As Object
        Get
            Return Value([Property].Name, DefaultNewObjTypeToPersist, ConstructorParams)
        End Get
    End Property


    ''' <summary>
    ''' Gets or sets the property value based upon the name of the property as determined from the method
    ''' info object passed in.
    ''' </summary>
    ''' <param name="Method">Method info: can be gathered by calling New StackFrame().GetMethod().</param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Either returns an equivalent object that was serialized several times or throws an exception</remarks>
    Protected Property Value(ByVal Method As MethodBase) As Object
        Get
            ' Throws NonPropertyBasedMethodException unless Method is a property accessor.
            Dim PropName As String = GetPropertyNameFromMethod(Method)
            Return Value(PropName)
        End Get
        Set(ByVal Value As Object)
            Dim PropName As String = GetPropertyNameFromMethod(Method)
            Me.Value(PropName) = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets the property value based upon the name of the property as determined from the method
    ''' info object passed in.
    ''' </summary>
    ''' <param name="Method">Method info: can be gathered by calling New StackFrame().GetMethod().</param>
    ''' <param name="DefaultValueFunction"></param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Either returns an equivalent object that was serialized several times or throws an exception</remarks>
    Protected ReadOnly Property Value(ByVal Method As MethodBase, _
                             ByVal DefaultValueFunction As Globals.DefaultValueFunctionCallback) As Object
        Get
            Return Value(Method, DefaultValueFunction, False)
        End Get
    End Property
    Protected ReadOnly Property Value(ByVal Method As MethodBase, _
                             ByVal DefaultValueFunction As Globals.DefaultValueFunctionCallback, _
                             ByVal Persist As Boolean) As Object
        Get
            Dim PropName As String = GetPropertyNameFromMethod(Method)
            Return Value(PropName, DefaultValueFunction, Persist)
        End Get
    End Property

    ''' <summary>
    ''' Gets the property value based upon the name of the property as determined from the method
    ''' info object passed in.
    ''' </summary>
    ''' <param name="Method">Method info: can be gathered by calling New StackFrame().GetMethod().</param>
    ''' <param name="DefaultValue">Default value to use if it and any default decorations haven't been set.</param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Either returns an equivalent object that was serialized several times or throws an exception</remarks>
    Protected ReadOnly Property Value(ByVal Method As MethodBase, _
                             ByVal DefaultValue As Object) As Object
        Get
            Return Value(Method, DefaultValue, False)
        End Get
    End Property
    Protected ReadOnly Property Value(ByVal Method As MethodBase, _
                             ByVal DefaultValue As Object, _
                             ByVal Persist As Boolean) As Object
        Get
            Dim PropName As String = GetPropertyNameFromMethod(Method)
            Return Value(PropName, DefaultValue, Persist)
        End Get
    End Property

    ''' <summary>
    ''' Gets the property value based upon the name of the property as determined from the method
    ''' info object passed in.
    ''' </summary>
    ''' <param name="Method">Method info: can be gathered by calling New StackFrame().GetMethod().</param>
    ''' <param name="DefaultNewObjTypeToPersist">
    ''' Type to retrieve and persist the default value of as a value from the collection for this object. When
    ''' a default is created as a type, it takes on the properties that the persisted values receive. So if an object
    ''' manipulates properties at construction time, it may be easier to define the defaults as a type.
    ''' </param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>
    ''' Either returns an equivalent object that was serialized several times or throws an exception
    ''' </remarks>
    Protected ReadOnly Property Value(ByVal Method As MethodBase, _
                             ByVal DefaultNewObjTypeToPersist As Type, _
                             ByVal ParamArray ConstructorParams() As Object) As Object
        Get
            Dim PropName As String = GetPropertyNameFromMethod(Method)
            Return Value(PropName, DefaultNewObjTypeToPersist, ConstructorParams)
        End Get
    End Property


    ''' <summary>
    ''' Gets or sets the property value based upon the name of the property as determined from the property
    ''' name passed in.
    ''' </summary>
    ''' <param name="PropertyName">Name of the property to get/set a value. Preserves case and spaces.</param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Either returns an equivalent object that was serialized several times or throws an exception</remarks>
    Public Property Value(ByVal PropertyName As String) As Object
        Get
            ' The order is: stored value, then default, then NotSetBehavior.
            Select Case HasValue(PropertyName)
                Case True
                    Return Me.PropertyStorage(PropertyName)
            End Select
            Select Case HasDefaultValue(PropertyName)
                Case True
                    Return GetDefaultValue(PropertyName)
            End Select
            Select Case Me.NotSetBehavior
                Case NotSetBehavior.ReturnNothing
                    Return Nothing
                Case NotSetBehavior.ReturnEmpty
                    Return String.Empty
                Case NotSetBehavior.UseTypeDefault
                    Dim PropInfo As PropertyInfo = GetPropertyFromName(PropertyName)
                    If PropInfo IsNot Nothing AndAlso PropInfo.PropertyType.IsValueType Then
                        Return Activator.CreateInstance(PropInfo.PropertyType)
                    End If
                    Return Nothing
                Case Else
                    Throw New Exception( _
                        String.Format("The property '{0}' has not yet been initialized and doesn't have a default value.", _
                                      PropertyName))
            End Select
        End Get
        Set(ByVal Value As Object)
            ' The catch covers an unset property under ThrowException and a current value of
            ' Nothing, where Equals cannot be called; both fall through to storing. An equal value
            ' leaves storage unchanged and raises no event. This includes assigning the default to
            ' a property that is unset.
            Try
                If Me.Value(PropertyName).Equals(Value) Then
                    Exit Property
                End If
            Catch
            End Try
            ' Nothing, or a value equal to the default, removes the entry instead of storing it.
            ' It is then not written to XML, and later default changes still apply. Example: with
            ' a default of 10, setting 9 stores 9; setting 10 afterwards removes the key and the
            ' getter returns 10 from the default.
            If Value Is Nothing OrElse _
                    (HasDefaultValue(PropertyName) AndAlso Value.Equals(GetDefaultValue(PropertyName))) Then
                _PropertyStorage.Remove(PropertyName)
            Else
                Me.PropertyStorage(PropertyName) = Value
            End If

            ' PropertyChanged is raised only by this setter. Writes through PropertyStorage,
            ' Merge, ReadXml, RemoveItem, Clear and the Persist overloads raise nothing.
            OnPropertyChanged(PropertyName, Value)
        End Set
    End Property
    Public ReadOnly Property Value(ByVal PropertyName As String, _
                          ByVal DefaultValueFunction As Globals.DefaultValueFunctionCallback) As Object
        Get
            Return Value(PropertyName, DefaultValueFunction, False)
        End Get
    End Property
    Public ReadOnly Property Value(ByVal PropertyName As String, _
                          ByVal DefaultValueFunction As Globals.DefaultValueFunctionCallback, _
                          ByVal Persist As Boolean) As Object
        Get
            ' Only a stored value takes precedence here. Stored :DEFAULT entries, Name_DEFAULT
            ' methods and attributes are not consulted, and the callback runs on every read until
            ' something is stored.
            If HasValue(PropertyName) Then Return Me.PropertyStorage(PropertyName)

            Dim objRetVal As Object = DefaultValueFunction.Invoke()

            ' Persisting stores the result as the real value, so it is written to XML and the
            ' callback is not called again. Nothing is never persisted.
            If Persist AndAlso objRetVal IsNot Nothing Then Me.PropertyStorage(PropertyName) = objRetVal

            Return objRetVal
        End Get
    End Property

    ''' <summary>
    ''' Gets the property value based upon the name of the property as determined from the property
    ''' name passed in.
    ''' </summary>
    ''' <param name="PropertyName">Name of the property to get a value. Preserves case and spaces.</param>
    ''' <param name="DefaultValue">Default value to use if it and any default decorations haven't been set.</param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Either returns an equivalent object that was serialized several times or throws an exception</remarks>
    Public ReadOnly Property Value(ByVal PropertyName As String, _
                          ByVal DefaultValue As Object) As Object
        Get
            Return Value(PropertyName, DefaultValue, False)
        End Get
    End Property
    Public ReadOnly Property Value(ByVal PropertyName As String, _
                          ByVal DefaultValue As Object, _
                          ByVal Persist As Boolean) As Object
        Get
            ' The supplied default wins over any registered default for this name. Persisting
            ' makes it the stored value, and Nothing is never persisted.
            If HasValue(PropertyName) Then Return Me.PropertyStorage(PropertyName)
            If Persist AndAlso DefaultValue IsNot Nothing Then Me.PropertyStorage(PropertyName) = DefaultValue

            Return DefaultValue
        End Get
    End Property

    ''' <summary>
    ''' Gets the property value based upon the name of the property as determined from the method
    ''' info object passed in.
    ''' </summary>
    ''' <param name="PropertyName">Name of the property to get a value. Preserves case and spaces.</param>
    ''' <param name="DefaultNewObjTypeToPersist">
    ''' Type to retrieve and persist the default value of as a value from the collection for this object. When
    ''' a default is created as a type, it takes on the properties that the persisted values receive. So if an object
    ''' manipulates properties at construction time, it may be easier to define the defaults as a type.
    ''' </param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>
    ''' Either returns an equivalent object that was serialized several times or throws an exception
    ''' </remarks>
    Public ReadOnly Property Value(ByVal PropertyName As String, _
                          ByVal DefaultNewObjTypeToPersist As Type, _
                          ByVal ParamArray ConstructorParams() As Object) As Object
        Get
            If HasValue(PropertyName) Then Return Me.PropertyStorage(PropertyName)

            ' The instance is always stored, so it is created once per name and later reads return
            ' the same object. CreateInstance picks the constructor matching ConstructorParams and
            ' throws when none matches.
            Dim objValue As Object = Activator.CreateInstance(DefaultNewObjTypeToPersist, ConstructorParams)

            Me.PropertyStorage(PropertyName) = objValue

            Return objValue
        End Get
    End Property


    ''' <summary>
    ''' Gets the value kept under the type's full name; the first read stores a new instance of
    ''' the type, as the DefaultNewObjTypeToPersist overload does.
    ''' </summary>
    Public ReadOnly Property Value(ByVal ValueType As Type) As Object
        Get
            Return Value(ValueType.FullName, ValueType, New Object() {})
        End Get
    End Property

    ''' <summary>
    ''' Indicates whether values are present within the item that will be serialized to XML
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ShouldSerialize() As Boolean
        Get
            Return ShouldSerialize(ItemKindFlags.Property)
        End Get
    End Property

    ''' <summary>
    ''' Indicates whether values are present within the item that will be serialized to XML
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ShouldSerialize(ByVal ConsideredKinds As ItemKindFlags) As Object
        Get
            ' A nested persisted object counts only if it holds something of the considered kinds
            ' itself. Empty storage returns False.
            For Each kvp As KeyValuePair(Of String, Object) In _PropertyStorage
                If TypeOf kvp.Value Is XMLPersistedObjectBase Then
                    If DirectCast(kvp.Value, XMLPersistedObjectBase).ShouldSerialize(ConsideredKinds) Then
                        Return True
                    End If
                    Continue For
                End If

                If IsKeyItemKind(kvp.Key, ConsideredKinds) Then Return True
            Next

            Return False
        End Get
    End Property

    ''' <summary>
    ''' Gets or sets a value in the collection using the property name with the c_DefaultValueSuffix
    ''' constant appended.
    ''' </summary>
    ''' <param name="PropertyName">Name of the property to store a default reference for</param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>
    ''' Either returns an equivalent object that was serialized several times or throws an exception
    ''' </remarks>
    Public Property StoredDefault(ByVal PropertyName As String) As Object
        Get
            ' Example: StoredDefault("Width") reads the entry Width:DEFAULT, which GetDefaultValue
            ' checks first. Assigning Nothing removes it.
            Return PropertyStorage(PropertyName & c_DefaultValueSuffix)
        End Get
        Set(ByVal Value As Object)
            PropertyStorage(PropertyName & c_DefaultValueSuffix) = Value
        End Set
    End Property
#End Region


    ''' <summary>
    ''' Reading and writing share these element and attribute names. If they change, previously
    ''' saved XML would no longer be read.
    ''' </summary>
    Private Const c_PropElementTag As String = "prop"
    Private Const c_PropNameAttrTag As String = "name"
    Private Const c_PropTypeAttrTag As String = "type"

    ''' <summary>
    ''' Appended to the property name to retrieve a default value stored within the value collection of this item.
    ''' </summary>
    Private Const c_DefaultValueSuffix As String = ":DEFAULT"


    ''' <summary>
    ''' Appended to a property name to determine if there's a default value function associated with
    ''' the property. Functions are expected to return a default value to use for the property it's 
    ''' associated with.
    ''' </summary>
    Private Const c_DefaultValueFunctionSuffix As String = "_DEFAULT"

    Private Const DefaultPersistFlag As Boolean = False

    Private Sub New_Worker()
        ' This runs from every constructor, so each derived type is passed to the same
        ' TypeResolver that ReadXml uses to turn type attributes back into types.
        TypeResolver.AddKnownType(Me.GetType)
    End Sub

#Region "Managing Properties: Defaults & Such"
    ''' <summary>
    ''' Object to receive values based upon the approrpriate way values have been assigned to the collection to be accessed.
    ''' </summary>
    Private ReadOnly ManagedObject As Object = Me
    Private ReadOnly SdType As Type = GetType(Dictionary(Of String, Object))
    Private ReadOnly _PropertyStorage As New PropList
    ''' <summary>
    ''' Only the Value(String) getter consults this. ReturnEmpty returns String.Empty whatever the
    ''' property's type.
    ''' </summary>
    Public NotSetBehavior As NotSetBehavior = NotSetBehavior.ThrowException
    ''' <summary>
    ''' Removes an item from the collection.
    ''' </summary>
    ''' <param name="Key"></param>
    ''' <remarks></remarks>
    Public Sub RemoveItem(ByVal Key As String)
        ' Takes the raw key, so Width:DEFAULT removes a stored default. No PropertyChanged is
        ' raised.
        _PropertyStorage.Remove(Key)
    End Sub

    ''' <summary>
    ''' Clears all items within the collection.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Clear()
        Clear(ItemKindFlags.All)
    End Sub

    ''' <summary>
    ''' Clear out items in the collection based upon the item kind(s) specified.
    ''' </summary>
    ''' <param name="ItemKindsToClear"></param>
    ''' <remarks></remarks>
    Public Sub Clear(ByVal ItemKindsToClear As ItemKindFlags)
        Dim alToRemove As New PropList

        ' None removes nothing, and All empties storage without checking keys.
        Select Case ItemKindsToClear
            Case ItemKindFlags.None
            Case ItemKindFlags.All
                _PropertyStorage.Clear()
            Case Else 'just clean up the rest
                'list keys to remove first
                For Each kvp As KeyValuePair(Of String, Object) In _PropertyStorage
                    If IsKeyItemKind(kvp.Key, ItemKindsToClear) Then alToRemove.Add(kvp)
                Next

                For Each kvp As KeyValuePair(Of String, Object) In alToRemove
                    _PropertyStorage.Remove(kvp)
                Next
        End Select
    End Sub
    ''' <summary>
    ''' Clear out items in the collection based upon the item kind(s) specified.
    ''' </summary>
    ''' <param name="Properties"></param>
    ''' <param name="ItemKindsToClear"></param>
    ''' <remarks></remarks>
    Private Sub Clear_Worker(ByVal Properties As PropList, ByVal ItemKindsToClear As ItemKindFlags)
    End Sub

    ''' <summary>
    ''' Merge an item into the current one based upon the normal merge settings.
    ''' </summary>
    ''' <param name="ItemToMerge"></param>
    ''' <remarks>Each property in the merge item is placed into the current collection. It overwrites any that are already in the collection.</remarks>
    Public Sub Merge(ByVal ItemToMerge As XMLPersistedObjectBase)
        Merge(ItemToMerge, False)
    End Sub

    ''' <summary>
    ''' Merge an item into the current one based upon the normal merge settings.
    ''' </summary>
    ''' <param name="ItemToMerge"></param>
    ''' <param name="MergeAsDefaults"></param>
    ''' <remarks>Each property in the merge item is placed into the current collection. It overwrites any that are already in the collection.</remarks>
    Public Sub Merge(ByVal ItemToMerge As XMLPersistedObjectBase, ByVal MergeAsDefaults As Boolean)
        Dim key As String

        For Each kvp As KeyValuePair(Of String, Object) In ItemToMerge
            ' With MergeAsDefaults every incoming key gets the suffix, so an incoming Width
            ' becomes Width:DEFAULT. Otherwise incoming entries replace existing ones with the
            ' same key.
            key = kvp.Key & IIf(MergeAsDefaults, c_DefaultValueSuffix, String.Empty)
            Me.PropertyStorage(key) = kvp.Value
        Next
    End Sub


    ''' <summary>
    ''' Takes the specified value and returns its property to the default value for it.
    ''' </summary>
    ''' <param name="PropertyName"></param>
    <DebuggerHidden()> _
    Public Sub ResetValue(ByVal PropertyName As String)
        ResetValue(PropertyName, False)
    End Sub
    <DebuggerHidden()> _
    Public Sub ResetValue(ByVal PropertyName As String, ByVal StoreDefaultInValue As Boolean)
        If StoreDefaultInValue Then
            ' Copies the current default into the value itself, so later default changes no longer
            ' affect it. It throws NoDefaultDefinedException if no default exists and raises no
            ' PropertyChanged.
            Me.PropertyStorage(PropertyName) = GetDefaultValue(PropertyName)
        Else
            ' Goes through the Value setter, which removes the entry and raises PropertyChanged.
            Me.Value(PropertyName) = Nothing
        End If
    End Sub


    Private Function GetItemKindFromKey(ByVal Key As String) As ItemKindFlags
        Key = Key & String.Empty
        Key = Key.Trim

        ' A blank or Nothing key is None, and a key ending in :DEFAULT, e.g. Width:DEFAULT, is
        ' StoredDefault. Anything else is Property, so a property name ending in :DEFAULT would be
        ' taken as a stored default.
        Select Case True
            Case Key.Length = 0
                Return ItemKindFlags.None
            Case Key.EndsWith(c_DefaultValueSuffix)
                Return ItemKindFlags.StoredDefault
            Case Else
                Return ItemKindFlags.Property
        End Select
    End Function
    Private Function IsKeyItemKind(ByVal Key As String, ByVal ItemKind As ItemKindFlags) As Boolean
        ' Example: key Width is Property (1). With All (3), 1 And 3 = 1, so the result is True;
        ' with StoredDefault (2), 1 And 2 = 0, so it is False.
        Return ((GetItemKindFromKey(Key) And ItemKind) <> ItemKindFlags.None)
    End Function

    Protected Function GetPropertyNameFromMethod(ByVal Method As MethodBase) As String
        If Not Method.IsSpecialName Then Throw New Exceptions.NonPropertyBasedMethodException(Method.Name)

        ' Accessor names map to property names, e.g. get_Width gives Width. IsSpecialName above
        ' rejects ordinary methods, and other special names, such as add_ handlers, fail this
        ' match.
        Dim match As Match = Regex.Match(Method.Name, "^(get|set)_(?<PropertyName>\S+)$")

        If match.Success Then Return match.Groups("PropertyName").Value

        Throw New Exceptions.NonPropertyBasedMethodException(Method.Name)
    End Function
    Private Function GetPropertyFromName(ByVal PropertyName As String) As PropertyInfo
        Dim bf As BindingFlags = BindingFlags.DeclaredOnly Or _
                                    BindingFlags.Instance Or _
                                    BindingFlags.Static Or _
                                    BindingFlags.Public Or _
                                    BindingFlags.NonPublic
        Dim SourceType As Type = Me.ManagedObject.GetType
        Dim PropInfo As PropertyInfo

        ' DeclaredOnly is applied one level at a time while the loop walks up the base types, so
        ' private properties declared on base classes are also found. Type.EmptyTypes matches only
        ' non-indexed properties. Returns Nothing when no level declares the name.
        Do
            PropInfo = SourceType.GetProperty(PropertyName, bf, Nothing, Nothing, Type.EmptyTypes, Nothing)
            If PropInfo IsNot Nothing Then Exit Do
            SourceType = SourceType.BaseType
        Loop While SourceType IsNot Nothing

        Return PropInfo
    End Function

    <DebuggerStepThrough()> _
    Protected Function GetDefaultValue(ByVal Method As MethodBase) As Object
        Dim PropName As String = GetPropertyNameFromMethod(Method)

        Return GetDefaultValue(PropName)
    End Function
    <DebuggerStepThrough()> _
    Protected Function GetDefaultValue(ByVal [Property] As PropertyInfo) As Object
        Return GetDefaultValue([Property].Name)
    End Function
    <DebuggerHidden()> _
    Protected Function GetDefaultValue(ByVal PropertyName As String) As Object
        Dim DefaultPropName As String = PropertyName & c_DefaultValueSuffix
        If _PropertyStorage.ContainsKey(DefaultPropName) Then
            Return Me.PropertyStorage(DefaultPropName)
        End If

        Dim objDefValFunc As MethodInfo = GetDefaultValueFunction(PropertyName)
        If objDefValFunc IsNot Nothing Then
            'Invoke the method and return what's provided
            Return objDefValFunc.Invoke(Me.ManagedObject, Nothing)
        End If


        Dim objPropInfo As PropertyInfo = GetPropertyFromName(PropertyName)
        If objPropInfo IsNot Nothing Then
            Dim attrs() As Object = objPropInfo.GetCustomAttributes(GetType(DefaultValueAttribute), True)
            If attrs.Length > 0 Then
                ' The attribute's value is returned as is, which may be Nothing.
                Return DirectCast(attrs.GetValue(0), DefaultValueAttribute).Value
            End If
        End If

        ' Thrown when none of the three sources exists; the Value getter avoids it by calling
        ' HasDefaultValue first.
        Throw New Exceptions.NoDefaultDefinedException(PropertyName)
    End Function

    <DebuggerStepThrough()> _
    Protected Function HasDefaultValue(ByVal Method As MethodBase) As Boolean
        Dim PropName As String = GetPropertyNameFromMethod(Method)

        Return HasDefaultValue(PropName)
    End Function
    <DebuggerStepThrough()> _
    Protected Function HasDefaultValue(ByVal PropertyName As String) As Boolean
        If _PropertyStorage.ContainsKey(PropertyName & c_DefaultValueSuffix) Then
            Return True
        End If

        If GetDefaultValueFunction(PropertyName) IsNot Nothing Then
            Return True
        End If

        Dim PropInfo As PropertyInfo = GetPropertyFromName(PropertyName)
        If PropInfo IsNot Nothing Then
            If PropInfo.IsDefined(GetType(DefaultValueAttribute), True) Then Return True
        End If

        Return False
    End Function
    <DebuggerStepThrough()> _
    Protected Function HasDefaultValue(ByVal [Property] As PropertyInfo) As Boolean
        ' Empty Case bodies fall through to Return True, so False is returned only when no source
        ' matches. Unlike the String overload, this checks the attribute on the PropertyInfo
        ' passed in, not on one looked up through ManagedObject.
        Select Case True
            Case _PropertyStorage.ContainsKey([Property].Name & c_DefaultValueSuffix)
            Case GetDefaultValueFunction([Property].Name) IsNot Nothing
            Case [Property].IsDefined(GetType(DefaultValueAttribute), True)
            Case Else
                Return False
        End Select

        Return True
    End Function

    <DebuggerStepThrough()> _
    Protected Function HasValue(ByVal [Property] As PropertyInfo) As Boolean
        Return HasValue([Property].Name)
    End Function
    <DebuggerStepThrough()> _
    Protected Function HasValue(ByVal Method As MethodBase) As Boolean
        Return HasValue(GetPropertyNameFromMethod(Method))
    End Function
    <DebuggerStepThrough()> _
    Protected Function HasValue(ByVal PropertyName As String) As Boolean
        Return Me._PropertyStorage.ContainsKey(PropertyName)
    End Function

    Private Function GetDefaultValueFunction(ByVal PropertyName As String) As MethodInfo
        Dim bf As BindingFlags = BindingFlags.IgnoreCase Or _
                                    BindingFlags.Instance Or _
                                    BindingFlags.Static Or _
                                    BindingFlags.Public Or _
                                    BindingFlags.NonPublic

        Dim DefaultValueFunctionName As String = PropertyName & c_DefaultValueFunctionSuffix

        ' The name is matched case-insensitively, so Width_default also counts. GetMethod by name
        ' alone throws AmbiguousMatchException if that name is overloaded.
        Return Me.ManagedObject.GetType.GetMethod(DefaultValueFunctionName, bf)
    End Function

#End Region

#Region "Interface Members"

#Region "Class Members"


    Public Overrides Function ToString() As String
        ' Builds the Property-only XML on every call.
        Return XML
    End Function
#End Region

#Region " IXmlSerializable Members "


    Private Function GetSchema() As System.Xml.Schema.XmlSchema Implements System.Xml.Serialization.IXmlSerializable.GetSchema
        Return Nothing
    End Function

    Friend Sub ReadXml(ByVal reader As System.Xml.XmlReader, ByVal Flags As SetXMLFlags)
        ' Overwrite is 0, so only an exact Overwrite clears first; both merge modes keep existing
        ' entries.
        If Flags = SetXMLFlags.Overwrite Then Clear()

        Dim xr As XmlReader = reader

        ' Any root element name is accepted, since reading starts at the first prop element. The
        ' loop ends at the first node that is not a start element, normally the container's
        ' closing tag. Each branch below must therefore leave the reader on the next prop or past
        ' the last one.
        xr.ReadToFollowing(c_PropElementTag)
        Dim objVal As Object, strKey As String
        Dim objValType As Type
        Dim strTypeName As String
        Dim xmls As XmlSerializer
        Do While xr.IsStartElement
            'Get the property name
            strKey = xr(c_PropNameAttrTag)
            strTypeName = xr(c_PropTypeAttrTag)
            ' The name is the FullName that WriteXml writes. An unresolvable name stops reading
            ' with an exception, and entries read before it stay stored.
            objValType = TypeResolver.GetTypeFromName(strTypeName)
            If objValType Is Nothing Then
                Throw New Exception(String.Format("The type '{0}' is an unknown type.", strTypeName))
            End If

            Select Case True
                'Read value types 
                Case XMLFragmentSerializers.HasFragmentSerializer(objValType)
                    ' Moves from the prop start tag to its first child element. If the input ends
                    ' first, the method returns and keeps the entries already read.
                    Do
                        If Not xr.Read Then Exit Sub
                    Loop While Not xr.IsStartElement
                    ' The subtree reader keeps the fragment serializer from reading past this
                    ' value.
                    objVal = XMLFragmentSerializers.GetFragmentSerializer(objValType).Deserialize(xr.ReadSubtree)
                    xr.ReadToFollowing(c_PropElementTag)

                Case objValType Is GetType(String)
                    ' Line breaks may arrive as a single LF or as CRLF depending on the reader, so
                    ' both become CRLF. A string saved with a bare LF also comes back with CRLF.
                    objVal = xr.ReadElementContentAsString.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)

                Case objValType.IsValueType
                    ' The text is converted to the value type with no namespace resolver.
                    objVal = xr.ReadElementContentAs(objValType, Nothing)

                Case Else
                    'Read reference types
                    Do
                        If Not xr.Read Then Exit Sub
                    Loop While Not xr.IsStartElement

                    Select Case True
                        ' Nested persisted types need a public parameterless constructor. They are
                        ' read into a fresh instance with the same flags.
                        Case GetType(XMLPersistedObjectBase).IsAssignableFrom(objValType) 'use our own persistence
                            objVal = Activator.CreateInstance(objValType)
                            DirectCast(objVal, XMLPersistedObjectBase).ReadXml(xr.ReadSubtree, Flags)
                        Case Else
                            'use the general serialization routine
                            xmls = Globals.XFactory.CreateSerializer(objValType)
                            objVal = xmls.Deserialize(xr.ReadSubtree)
                    End Select
                    xr.ReadToFollowing(c_PropElementTag)
            End Select


            'Only persist XMLPersistedObjectBase objects when we have a merge or as default. Otherwise, just store the property (default value or actual value)
            If (Flags And SetXMLFlags.Merge) AndAlso TypeOf objVal Is XMLPersistedObjectBase Then
                If Me._PropertyStorage.ContainsKey(strKey) AndAlso TypeOf Me.PropertyStorage(strKey) Is XMLPersistedObjectBase Then
                    DirectCast(Me.PropertyStorage(strKey), XMLPersistedObjectBase).Merge(DirectCast(objVal, XMLPersistedObjectBase))
                Else
                    ' A persisted object with no counterpart is stored under its plain key, even
                    ' under MergeAsDefaults.
                    Me.PropertyStorage(strKey) = objVal
                End If
            Else
                ' Only plain values reach here under a merge mode. MergeAsDefaults stores them
                ' under the default key, e.g. Width becomes Width:DEFAULT, and leaves any stored
                ' value for Width untouched. Merge and Overwrite store the value itself, and a
                ' later duplicate name replaces an earlier one.
                If (Flags And SetXMLFlags.MergeAsDefaults) = SetXMLFlags.MergeAsDefaults Then
                    strKey &= c_DefaultValueSuffix
                End If

                Me.PropertyStorage(strKey) = objVal
            End If
        Loop
    End Sub

    Friend Sub ReadXml(ByVal Reader As System.Xml.XmlReader)
        ' Reading through IXmlSerializable always overwrites.
        ReadXml(Reader, SetXMLFlags.Overwrite)
    End Sub

    Private Sub IXmlSerializable_ReadXml(ByVal reader As System.Xml.XmlReader) Implements System.Xml.Serialization.IXmlSerializable.ReadXml
        reader.MoveToContent()
        Using subReader As XmlReader = reader.ReadSubtree()
            Me.ReadXml(subReader)
        End Using
        reader.Read()
    End Sub

    Friend Sub WriteXml(ByVal writer As System.Xml.XmlWriter)
        ' The IXmlSerializable path writes all kinds, including stored defaults, unlike GetXML().
        WriteXml(writer, ItemKindFlags.All)
    End Sub

    Private Sub IXmlSerializable_WriteXml(ByVal writer As System.Xml.XmlWriter) Implements System.Xml.Serialization.IXmlSerializable.WriteXml
        Me.WriteXml(writer)
    End Sub

    Friend Sub WriteXml(ByVal writer As XmlWriter, ByVal KindsToPersist As ItemKindFlags)
        Dim xw As XmlWriter = writer
        Dim objType As Type
        For Each kvp As KeyValuePair(Of String, Object) In _PropertyStorage
            If Not IsKeyItemKind(kvp.Key, KindsToPersist) Then Continue For

            ' Values are never Nothing here, because every write in this class goes through the
            ' PropertyStorage setter, which removes the key for Nothing.
            objType = kvp.Value.GetType
            Select Case True
                Case TypeOf kvp.Value Is XMLPersistedObjectBase
                    'Only save internally persisted objects that should be serialized
                    If DirectCast(kvp.Value, XMLPersistedObjectBase).ShouldSerialize(KindsToPersist) = False Then Continue For
            End Select

            xw.WriteStartElement(c_PropElementTag)
            xw.WriteAttributeString(c_PropNameAttrTag, kvp.Key)
            ' ReadXml resolves this FullName through TypeResolver.
            xw.WriteAttributeString(c_PropTypeAttrTag, objType.FullName)

            Select Case True
                ' Fragment serializers are checked before the value-type and string cases, in the
                ' same order as ReadXml, so a registered serializer also takes over for those
                ' types.
                Case XMLFragmentSerializers.HasFragmentSerializer(objType)
                    XMLFragmentSerializers.GetFragmentSerializer(objType).Serialize(writer, kvp.Value)

                Case objType.IsValueType, objType Is GetType(String)
                    xw.WriteValue(kvp.Value)

                Case TypeOf kvp.Value Is XMLPersistedObjectBase
                    ' The nested object is wrapped in an element named after its type; ReadXml
                    ' skips to this element and reads its subtree.
                    xw.WriteStartElement(kvp.Value.GetType.Name)
                    DirectCast(kvp.Value, XMLPersistedObjectBase).WriteXml(writer, KindsToPersist)
                    xw.WriteEndElement()
                Case Else
                    'Up to the serializer to add namespaces since they could change depending upon the framework invoked
                    Dim xs As XmlSerializer = Globals.XFactory.CreateSerializer(kvp.Value.GetType)
                    xs.Serialize(writer, kvp.Value)
            End Select
            xw.WriteEndElement()
        Next
    End Sub

#End Region

#Region " IEnumerable(Of KeyValuePair(Of String, Object)) Members "
    ''' <summary>
    ''' Enumerates the raw storage: :DEFAULT entries are included, and proxied values appear as
    ''' their proxy objects.
    ''' </summary>
    Public Overloads Function GetEnumerator() As IEnumerator(Of System.Collections.Generic.KeyValuePair(Of String, Object)) Implements System.Collections.Generic.IEnumerable(Of System.Collections.Generic.KeyValuePair(Of String, Object)).GetEnumerator
        Return _PropertyStorage.GetEnumerator
    End Function
#End Region

#Region " IEnumerable Members "
    Private Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return GetEnumerator()
    End Function
#End Region
#End Region

End Class
