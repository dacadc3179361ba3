Imports System.Reflection
Imports System.Runtime.InteropServices

<Assembly: AssemblyTitle("BRADS")>
<Assembly: AssemblyDescription("Blast Resistant Window Anchor Design Software")>
<Assembly: AssemblyCompany("Dana Whitfield")>
<Assembly: AssemblyProduct("BRADS - Blast Resistant Window Anchor Design Software")>
<Assembly: AssemblyCopyright("Copyright © Dana Whitfield")>
<Assembly: ComVisible(False)>
<Assembly: AssemblyVersion("1.1.0.0")>
<Assembly: AssemblyFileVersion("1.1.0.0")>
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("TalsaRia.Tests")>
