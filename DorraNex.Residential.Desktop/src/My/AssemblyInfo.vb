Imports System.Reflection
Imports System.Runtime.InteropServices

' Read through My.Application.Info (MainForm.SetAppInfo, About).
<Assembly: AssemblyTitle("DorraNex Residential")>
<Assembly: AssemblyDescription("Residential inspection reports")>
<Assembly: AssemblyCompany("SydeLia")>
<Assembly: AssemblyProduct("DorraNex Residential")>
<Assembly: AssemblyCopyright("Copyright © SydeLia")>
<Assembly: ComVisible(False)>
<Assembly: AssemblyVersion("5.0.0.0")>
<Assembly: AssemblyFileVersion("5.0.0.0")>
