Option Compare Text

Imports DorraNex.Common.Objects

Public Class Lookups

   ''' <summary>
   ''' The private constructor blocks instances, so the class only groups the shared lookup
   ''' accessors.
   ''' </summary>
   Private Sub New()
   End Sub

   Public Shared Function NarrativeTypes() As LookupList
      ' Static locals are set once, on the first call, so the path is resolved and the list is
      ' loaded once per process; later calls return the same LookupList. False lets the file be
      ' missing.
      Static sFilePath As String = Globals.AppInfo.Dirs.LookupsDir("NarrativeTypes.lookup", False).FullName
      Static ll As LookupList = LookupList.GetInstance(sFilePath, "Narrative Types")
      Return ll
   End Function

   Public Shared Function ProbableCostTypes() As LookupList
      ' Same once-only pattern as NarrativeTypes; each accessor keeps its own pair of static
      ' locals.
      Static sFilePath As String = Globals.AppInfo.Dirs.LookupsDir("ProbableCostTypes.lookup", False).FullName
      Static ll As LookupList = LookupList.GetInstance(sFilePath, "Probable Cost Types")
      Return ll
   End Function

   Public Shared Function FeeAmounts() As LookupList
      ' AppInfo() with parentheses behaves the same as AppInfo without them.
      Static sFilePath As String = Globals.AppInfo().Dirs.LookupsDir("FeeAmounts.lookup", False).FullName
      Static ll As LookupList = LookupList.GetInstance(sFilePath, "Fees")
      Return ll
   End Function

   Public Shared Function FeeTaxRates() As LookupList
      Static sFilePath As String = Globals.AppInfo().Dirs.LookupsDir("FeeTaxRates.lookup", False).FullName
      Static ll As LookupList = LookupList.GetInstance(sFilePath, "Tax Rates")
      Return ll
   End Function

   Public Shared Function Cities() As LookupList
      ' Each list's display caption is fixed here on first use and cannot change later in the
      ' process.
      Static sFilePath As String = Globals.AppInfo().Dirs.LookupsDir("Cities.lookup", False).FullName
      Static ll As LookupList = LookupList.GetInstance(sFilePath, "Cities")
      Return ll
   End Function

   Public Shared Function States() As LookupList
      Static sFilePath As String = Globals.AppInfo().Dirs.LookupsDir("States.lookup", False).FullName
      Static ll As LookupList = LookupList.GetInstance(sFilePath, "States")
      Return ll
   End Function

   Public Shared Function ZipPostalCodes() As LookupList
      ' The file name and the caption differ here; the file name has no slash.
      Static sFilePath As String = Globals.AppInfo().Dirs.LookupsDir("ZipPostalCodes.lookup", False).FullName
      Static ll As LookupList = LookupList.GetInstance(sFilePath, "Zip/Postal Codes")
      Return ll
   End Function

End Class
