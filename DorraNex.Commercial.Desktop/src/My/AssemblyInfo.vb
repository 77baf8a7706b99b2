Imports System.Reflection
Imports System.Runtime.InteropServices

' Read by AppInfo (product name, version, company, copyright) for the splash, about box and title bar.
<Assembly: AssemblyTitle("DorraNex Commercial")>
<Assembly: AssemblyDescription("Commercial inspection reports")>
<Assembly: AssemblyCompany("SydeLia")>
<Assembly: AssemblyProduct("DorraNex Commercial")>
<Assembly: AssemblyCopyright("Copyright © {0} SydeLia")>
<Assembly: ComVisible(False)>
<Assembly: AssemblyVersion("4.0.0.0")>
<Assembly: AssemblyFileVersion("4.0.0.0")>
