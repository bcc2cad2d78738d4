Imports System.Reflection
Imports System.Runtime.InteropServices

<Assembly: AssemblyTitle("BraneTro")>
<Assembly: AssemblyDescription("SEPA XML Editor für Überweisungen und Lastschriften")>
<Assembly: AssemblyCompany("VelvoVo Computer")>
<Assembly: AssemblyProduct("BraneTro")>
<Assembly: AssemblyCopyright("Copyright © 2014")>
<Assembly: ComVisible(False)>

<Assembly: AssemblyVersion("1.0.0.0")>
<Assembly: AssemblyFileVersion("1.0.0.0")>
