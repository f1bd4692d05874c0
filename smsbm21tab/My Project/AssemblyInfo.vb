Imports System.Reflection
Imports System.Runtime.InteropServices

' The window title is "<AssemblyProduct> USB MANAGER"; the About box shows the other attributes.
<Assembly: AssemblyTitle("smsbm21tab")>
<Assembly: AssemblyDescription("Reads, edits and writes the configuration of the TALLERIX.006 GSM relay unit over USB.")>
<Assembly: AssemblyCompany("TALLERIX")>
<Assembly: AssemblyProduct("TALLERIX")>
<Assembly: AssemblyCopyright("Copyright © TALLERIX")>
<Assembly: AssemblyTrademark("")>
<Assembly: ComVisible(False)>
<Assembly: AssemblyVersion("2.1.0.0")>
<Assembly: AssemblyFileVersion("2.1.0.0")>
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("smsbm21tab.Tests")>
