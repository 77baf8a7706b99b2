Option Explicit On
Imports DorraNex.Common.Enums

Namespace Objects
   ''' <summary>
   ''' Collection of the buildings of one inspection. Items are handed out as Building objects built
   ''' over rows of a BuildingsDataSet.
   ''' </summary>
   Public Class BuildingsCollection
      Inherits Common.Objects.IVBaseItemsCollection

#Region " Constructors "
      '=======================================================================
      '	NAME:			Constructor 
      '
      ' DESCRIPTION:	Create a new instance of the class
      '-----------------------------------------------------------------------
      '	ARGUMENTS:	ParentItem			- the parent inspection
      '
      ' RETURNS:		none
      '=======================================================================
      Friend Sub New(ByVal ParentItem As Inspection)
         ' Each collection gets its own new BuildingsDataSet instance.
         MyBase.New(ParentItem, New DataSets.BuildingsDataSet, "Items")
         _SupportedAddMode = Common.Enums.SupportedAddMode.IndependentOnly
      End Sub
#End Region

#Region " Public Methods "
      '=======================================================================
      ' NAME:			IVTypeName
      '
      ' DESCRIPTION:	Get the name of this type for displaying to the user
      '=======================================================================
      Public Overrides Function IVTypeName(Optional ByVal Format As Common.Enums.IVTypeNameFormatEnum = IVTypeNameFormatEnum.Plural) As String
         Return SharedTypeName(Format)
      End Function

      '=======================================================================
      ' NAME:			SharedTypeName
      '
      ' DESCRIPTION:	Get the name of this type for displaying to the user
      '=======================================================================
      Public Shared Function SharedTypeName(Optional ByVal Format As Common.Enums.IVTypeNameFormatEnum = IVTypeNameFormatEnum.Plural) As String
         ' Choose is 1-based: Format 1 gives "Building", 2 (the default) "Buildings", 3
         ' "Building's" and 4 "Buildings". Any value outside 1 to 4 makes Choose return Nothing,
         ' so no name comes back.
         Return CStr(Choose(TypeNamePosition(Format), "Building", "Buildings", "Building's", "Buildings"))
      End Function

      '=======================================================================
      '	NAME:			Add 
      '
      ' DESCRIPTION:	Add a new Building to the collection
      '-----------------------------------------------------------------------
      '	PARAMETERS: BuildingName		- the name of the new building
      '             Position			- the position to insert at
      '-----------------------------------------------------------------------
      ' RETURNS:		Building object
      '=======================================================================
      Public Shadows Function Add(ByVal BuildingName As String, Optional ByVal Position As Integer = -1) As Building
         ' The base Add returns only the key of the new row; the typed Item(Key) then turns that
         ' key into a Building.
         Dim Key As String = MyBase.Add(BuildingName, Position)
         Return Item(Key)
      End Function

      '=======================================================================
      '	NAME:			Item 
      '
      ' DESCRIPTION:	Get a Building object from the collection
      '-----------------------------------------------------------------------
      '	ARGUMENTS:	Index				- the position of the building 
      '									  object to get
      '-----------------------------------------------------------------------
      '	RETURNS:		Building instance
      '=======================================================================
      Default Public Shadows ReadOnly Property Item(ByVal Index As Integer) As Building
         Get
            Return DirectCast(MyBase.Item(Index), Building)
         End Get
      End Property

      '=======================================================================
      '	NAME:			Item 
      '
      ' DESCRIPTION:	Get a Building object from the collection
      '-----------------------------------------------------------------------
      '	ARGUMENTS:	Key				- the key of the 
      '									  building object to get
      '-----------------------------------------------------------------------
      '	RETURNS:		Building instance
      '=======================================================================
      Default Public Shadows ReadOnly Property Item(ByVal Key As String) As Building
         Get
            Return DirectCast(MyBase.Item(Key), Building)
         End Get
      End Property

      '=======================================================================
      '	NAME:			ItemWorker 
      '
      ' DESCRIPTION:	Get a Building instance
      '-----------------------------------------------------------------------
      '	PARAMETERS: Key				- key of the requested building
      '-----------------------------------------------------------------------
      ' RETURNS:		Building instance
      '=======================================================================
      Protected Overrides Function ItemWorker(ByVal Key As String) As Common.Objects.IVBaseItem
         ' A new Building is made only when the weak reference lookup returns none for the key.
         ' Otherwise the existing instance is reused instead of building a second wrapper for the
         ' same key.
         Dim ItemRef As Building = DirectCast(ItemWeakRefs.GetExistingReference(Key), Building)
         If (ItemRef Is Nothing) Then
            ItemRef = New Building(Me, Key)
         End If
         Return ItemRef
      End Function

      '=======================================================================
      ' NAME:			RefreshData
      '
      ' DESCRIPTION:	Refresh the data table and mark rows without a
      '             selection state as selected.
      '=======================================================================
      Public Overrides Sub RefreshData()
         ' Rows are reloaded first so the defaults below are applied to the fresh data.
         MyBase.RefreshData()
         Dim DataRow As DataRow
         ' Building.Selected reads this column with CBool, which throws on DBNull. Filling in True
         ' here keeps that read from failing and treats unset rows as selected.
         For Each DataRow In DataTable.Rows
            If DataRow("Selected") Is DBNull.Value Then
               DataRow("Selected") = True
            End If
         Next
         ' Accepting changes makes the filled-in defaults part of the loaded state rather than
         ' pending edits.
         DataTable.AcceptChanges()
      End Sub
#End Region

   End Class

End Namespace
