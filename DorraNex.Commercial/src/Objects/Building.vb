Option Explicit On
Namespace Objects

   ''' <summary>
   ''' One building of an inspection. Its details live as text columns in its data row, and each
   ''' setter writes the column and saves at once.
   ''' </summary>
   Public Class Building
      Inherits Common.Objects.IVNoteBasedItem

#Region " Constructors "
      '=======================================================================
      '	NAME:			Constructor 
      '
      ' DESCRIPTION:	Create a new instance of the class
      '-----------------------------------------------------------------------
      '	PARAMETERS: ContainingCollection	- the owning buildings collection
      '             Key					- the key of the building
      '-----------------------------------------------------------------------
      ' RETURNS:		none
      '=======================================================================
      Friend Sub New(ByVal ContainingCollection As BuildingsCollection, ByVal Key As String)
         MyBase.New(ContainingCollection, Key)
         _SupportedEditMode = Common.Enums.SupportedEditMode.IndependentOnly
         _SupportedDeleteMode = Common.Enums.SupportedDeleteMode.RequireEmpty
         ' The address is bound to this building's Address, City, State and Zip columns. It is
         ' created once here and the Address setter copies into it, so the getter always returns
         ' this same instance.
         _Address = New Common.Objects.Address(Me, "Address", "City", "State", "Zip")
      End Sub
#End Region

#Region " Public Properties "
      '------------------------------------------------------------------------
      '	NAME:			Inspection 
      '
      ' DESCRIPTION:	Reference to the parent inspection of this Building
      '-----------------------------------------------------------------------
      '	RETURNS:		Inspection instance
      '------------------------------------------------------------------------
      Public ReadOnly Property Inspection() As Inspection
         Get
            ' Same result as Parent. DirectCast throws InvalidCastException if the parent is not
            ' an Inspection.
            Return DirectCast(ParentWorker(), Inspection)
         End Get
      End Property

      '------------------------------------------------------------------------
      '	NAME:			Parent 
      '
      ' DESCRIPTION:	Reference to the parent inspection of this Building
      '-----------------------------------------------------------------------
      '	RETURNS:		Inspection instance
      '------------------------------------------------------------------------
      Public ReadOnly Property Parent() As Inspection
         Get
            Return DirectCast(ParentWorker(), Inspection)
         End Get
      End Property


      '------------------------------------------------------------------------
      '	NAME:		ContainingCollection 
      '
      ' DESCRIPTION:	Get a reference to the buildings collection that owns
      '               the instance
      '------------------------------------------------------------------------
      Public Shadows Function ContainingCollection() As BuildingsCollection
         Return DirectCast(MyBase.ContainingCollection, BuildingsCollection)
      End Function


      '=======================================================================
      ' NAME:			Units
      '
      ' DESCRIPTION:	The units in this building
      '=======================================================================
      Public ReadOnly Property Units() As UnitsCollection
         Get
            ' A Static local in an instance property is kept per instance and set up on the first
            ' read, so each building creates its units collection lazily and only once.
            Static _Units As New UnitsCollection(Me)
            Return _Units
         End Get
      End Property


      '------------------------------------------------------------------------
      ' NAME:			Address
      '
      ' DESCRIPTION:	Address used for this Building
      '------------------------------------------------------------------------
      Public Property Address() As Common.Objects.Address
         Get
            Return _Address
         End Get
         Set(ByVal Value As Common.Objects.Address)
            ' Copies into the existing address rather than replacing it, so references taken from
            ' the getter stay current, then saves.
            _Address.CopyFrom(Value)
            Save(False)
         End Set
      End Property
      Private _Address As Common.Objects.Address

      '=======================================================================
      ' NAME:		  Inspectors
      '
      ' DESCRIPTION:	Get or set the name of the inspector of record for this 
      '             building
      '=======================================================================
      Public Property Inspectors() As String
         Get
            ' Appending String.Empty turns a DBNull column into an empty string, so these string
            ' getters never return DBNull. Every text property below uses the same pattern.
            Return DataRow("inspectors") & String.Empty
         End Get
         Set(ByVal Value As String)
            DataRow("inspectors") = Value
            Save(False)
         End Set
      End Property


      '=======================================================================
      ' NAME:			Floors
      '
      ' DESCRIPTION:	Get or set the floors
      '=======================================================================
      Public Property Floors() As String
         Get
            Return DataRow("floors") & String.Empty
         End Get
         Set(ByVal Value As String)
            DataRow("floors") = Value
            Save(False)
         End Set
      End Property


      '=======================================================================
      ' NAME:			Style
      '
      ' DESCRIPTION:	Get or set the style
      '=======================================================================
      Public Property Style() As String
         Get
            Return DataRow("style") & String.Empty
         End Get
         Set(ByVal Value As String)
            DataRow("style") = Value
            Save(False)
         End Set
      End Property


      '=======================================================================
      ' NAME:		  StructureOrientation
      '
      ' DESCRIPTION:	Get or set the orientation
      '=======================================================================
      Public Property StructureOrientation() As String
         Get
            Return DataRow("structure_orientation") & String.Empty
         End Get
         Set(ByVal Value As String)
            DataRow("structure_orientation") = Value
            Save(False)
         End Set
      End Property


      '=======================================================================
      ' NAME:		  ConstructionType
      '
      ' DESCRIPTION:	Get or set the construction type
      '=======================================================================
      Public Property ConstructionType() As String
         Get
            Return DataRow("construction_type") & String.Empty
         End Get
         Set(ByVal Value As String)
            DataRow("construction_type") = Value
            Save(False)
         End Set
      End Property


      '=======================================================================
      ' NAME:			ApproxYearBuilt
      '
      ' DESCRIPTION:	Get or set approximate year built
      '=======================================================================
      Public Property ApproxYearBuilt() As String
         Get
            Return DataRow("approx_year_built") & String.Empty
         End Get
         Set(ByVal Value As String)
            ' Kept as free text; nothing checks that it is a year, so a value such as "about 1950"
            ' is stored as given.
            DataRow("approx_year_built") = Value
            Save(False)
         End Set
      End Property


      '=======================================================================
      ' NAME:			ApproxArea
      '
      ' DESCRIPTION:	Get or set approximate area
      '=======================================================================
      Public Property ApproxArea() As String
         Get
            Return DataRow("approx_area") & String.Empty
         End Get
         Set(ByVal Value As String)
            DataRow("approx_area") = Value
            Save(False)
         End Set
      End Property


      '=======================================================================
      ' NAME:		  WeatherConditions
      '
      ' DESCRIPTION:	The weather conditions when the file was collected
      '=======================================================================
      Public Property WeatherConditions() As String
         Get
            Return DataRow("weather_conditions") & String.Empty
         End Get
         Set(ByVal Value As String)
            DataRow("weather_conditions") = Value
            Save(False)
         End Set
      End Property


      '=======================================================================
      ' NAME:		  Temperature
      '
      ' DESCRIPTION:	The temperature when the file was collected
      '=======================================================================
      Public Property Temperature() As String
         Get
            ' Temperature and humidity are also plain text, with no numeric check and no unit.
            Return DataRow("temperature") & String.Empty
         End Get
         Set(ByVal Value As String)
            DataRow("temperature") = Value
            Save(False)
         End Set
      End Property


      '=======================================================================
      ' NAME:		  Humidity
      '
      ' DESCRIPTION:	The humidity when the file was collected
      '=======================================================================
      Public Property Humidity() As String
         Get
            Return DataRow("humidity") & String.Empty
         End Get
         Set(ByVal Value As String)
            DataRow("humidity") = Value
            Save(False)
         End Set
      End Property

      '=======================================================================
      '	NAME:		  PictureFileName
      '
      ' DESCRIPTION:	Get the filename of the picture for the building
      '=======================================================================
      Public ReadOnly Property PictureFileName() As String
         Get
            ' The Static value is worked out on the first read and then kept for the life of this
            ' building, so later changes to Directory are not reflected.
            Static _BuildingPicture As String = BriroZo.IO.GetFileInDir(Directory, "Building.jpg", False).ToString
            Return _BuildingPicture
         End Get
      End Property

      '=======================================================================
      ' NAME:		  Selected
      '
      ' DESCRIPTION:	Get or Set the selected status of the building
      '=======================================================================
      Public Property Selected() As Boolean
         Get
            ' CBool throws on a DBNull value. BuildingsCollection.RefreshData fills null values
            ' with True, so rows loaded through it can be read.
            Return CBool(DataRow("Selected"))
         End Get
         Set(ByVal Value As Boolean)
            DataRow("Selected") = Value
            Save(False)
         End Set
      End Property

      '=======================================================================
      ' NAME:			HeirarchyLevel
      '
      ' DESCRIPTION:	Get the level within the hierarchy where the item belongs
      '=======================================================================
      Public Overrides ReadOnly Property HeirarchyLevel() As System.Enum
         Get
            ' Buildings have no place in the hierarchy. Every read throws, so generic code must
            ' not ask a Building for this level.
            Throw New System.Exception("'LibraryLevel' is not supported for objects of type " & IVTypeName(Common.Enums.IVTypeNameFormatEnum.SingleWordCap))
         End Get
      End Property
#End Region

   End Class

End Namespace
