Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices

<Assembly: AssemblyTitle("SupplyOffice_IS")>
<Assembly: AssemblyDescription("Supply Office Information System")>
<Assembly: AssemblyProduct("SupplyOffice_IS")>
<Assembly: ComVisible(False)>
<Assembly: AssemblyVersion("1.0.0.0")>
<Assembly: AssemblyFileVersion("1.0.0.0")>
<Assembly: InternalsVisibleTo("SupplyOffice_IS.Tests")>
