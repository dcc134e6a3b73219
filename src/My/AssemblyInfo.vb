Imports System.Reflection
Imports System.Runtime.InteropServices

<Assembly: AssemblyTitle("ELLEVIO")>
<Assembly: AssemblyProduct("ELLEVIO")>
<Assembly: AssemblyVersion("1.0.0.0")>
<Assembly: AssemblyFileVersion("1.0.0.0")>
<Assembly: Guid("6f1b2c8e-4d3a-4e7b-9a51-3c2d8e7f1a60")>
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("ELLEVIO.Tests")>
