Option Compare Text
Imports DorraNex.Common


''' <summary>
''' Gives shared access to the lookup lists. The private constructor stops anyone from creating
''' instances.
''' </summary>
Public Class Lookups
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Static locals are set up on the first call only. The path is resolved and the list fetched
    ''' once, and every later call from any caller gets the same LookupList object, even if the
    ''' lookup file changes afterwards. Every function below uses this same pattern.
    ''' </summary>
    Public Shared Function Floors() As Common.Objects.LookupList
        Static FloorsFile As String = AppInfo.Dirs.LookupsDir("Floors.lookup", False).FullName
        ' The name passed with the file path is written with spaces, such as "Building Styles" for
        ' BuildingStyles.lookup, so it does not always match the file name.
        Static LookupList As Common.Objects.LookupList = Common.Objects.LookupList.GetInstance(FloorsFile, "Floors")
        Return LookupList
    End Function

    '*********************************************************************************************
    Public Shared Function BuildingStyles() As Common.Objects.LookupList
        ' The variable is named for buildings, but it holds the path of BuildingStyles.lookup.
        Static BuildingsFile As String = AppInfo.Dirs.LookupsDir("BuildingStyles.lookup", False).FullName
        Static LookupList As Common.Objects.LookupList = Common.Objects.LookupList.GetInstance(BuildingsFile, "Building Styles")
        Return LookupList
    End Function

    '*********************************************************************************************
    Public Shared Function StructureOrientation() As Common.Objects.LookupList
        ' Resolved once, like the others. A later change to the lookups folder does not reach this
        ' list until the process restarts.
        Static StructureOrientationFile As String = AppInfo.Dirs.LookupsDir("StructureOrientation.lookup", False).FullName
        Static LookupList As Common.Objects.LookupList = Common.Objects.LookupList.GetInstance(StructureOrientationFile, "Structure Orientation")
        Return LookupList
    End Function

    '*********************************************************************************************
    Public Shared Function ConstructionTypes() As Common.Objects.LookupList
        Static ConstructionTypesFile As String = AppInfo.Dirs.LookupsDir("ConstructionTypes.lookup", False).FullName
        Static LookupList As Common.Objects.LookupList = Common.Objects.LookupList.GetInstance(ConstructionTypesFile, "Construction Types")
        Return LookupList
    End Function

    '*********************************************************************************************
    Public Shared Function ApproxYearBuilt() As Common.Objects.LookupList
        ' The file uses the short form ApproxYearBuilt, while the list is named "Approximate Year
        ' Built".
        Static ApproxYearBuiltFile As String = AppInfo.Dirs.LookupsDir("ApproxYearBuilt.lookup", False).FullName
        Static LookupList As Common.Objects.LookupList = Common.Objects.LookupList.GetInstance(ApproxYearBuiltFile, "Approximate Year Built")
        Return LookupList
    End Function

    '*********************************************************************************************
    Public Shared Function ApproxArea() As Common.Objects.LookupList
        ' Same short-to-long naming as the year lookup: ApproxArea.lookup becomes "Approximate
        ' Area".
        Static ApproxAreaFile As String = AppInfo.Dirs.LookupsDir("ApproxArea.lookup", False).FullName
        Static LookupList As Common.Objects.LookupList = Common.Objects.LookupList.GetInstance(ApproxAreaFile, "Approximate Area")
        Return LookupList
    End Function

    '*********************************************************************************************
    Public Shared Function WeatherConditions() As Common.Objects.LookupList
        Static WeatherConditionsFile As String = AppInfo.Dirs.LookupsDir("WeatherConditions.lookup", False).FullName
        Static LookupList As Common.Objects.LookupList = Common.Objects.LookupList.GetInstance(WeatherConditionsFile, "Weather Conditions")
        Return LookupList
    End Function

    ''' <summary>
    ''' Same one-time Static setup as the others: Temperatures.lookup is loaded into a list named
    ''' "Temperatures".
    ''' </summary>
    Public Shared Function Temperatures() As Common.Objects.LookupList
        Static TemperatureFile As String = AppInfo.Dirs.LookupsDir("Temperatures.lookup", False).FullName
        Static LookupList As Common.Objects.LookupList = Common.Objects.LookupList.GetInstance(TemperatureFile, "Temperatures")
        Return LookupList
    End Function

    '*********************************************************************************************
    Public Shared Function Humidity() As Common.Objects.LookupList
        Static HumidityFile As String = AppInfo.Dirs.LookupsDir("Humidity.lookup", False).FullName
        Static LookupList As Common.Objects.LookupList = Common.Objects.LookupList.GetInstance(HumidityFile, "Humidity")
        Return LookupList
    End Function

    '*********************************************************************************************
    Public Shared Function PresentAtInspection() As Common.Objects.LookupList
        ' The last lookup. Like the rest, its list is fetched on first use and then shared by all
        ' callers.
        Static PresentAtInspectionFile As String = AppInfo.Dirs.LookupsDir("PresentAtInspection.lookup", False).FullName
        Static LookupList As Common.Objects.LookupList = Common.Objects.LookupList.GetInstance(PresentAtInspectionFile, "Present at Inspection")
        Return LookupList
    End Function
End Class
