Imports System.Reflection
Imports System.Runtime.InteropServices

' Read by AppInfo (product name, version, company, copyright).
<Assembly: AssemblyTitle("DorraNex Commercial FastPrint")>
<Assembly: AssemblyDescription("Prints a DorraNex Commercial inspection report")>
<Assembly: AssemblyCompany("SydeLia")>
<Assembly: AssemblyProduct("DorraNex Commercial")>
<Assembly: AssemblyCopyright("Copyright © {0} SydeLia")>
<Assembly: ComVisible(False)>
<Assembly: AssemblyVersion("4.0.0.0")>
<Assembly: AssemblyFileVersion("4.0.0.0")>
