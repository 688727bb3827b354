Imports System.Reflection

<Assembly: AssemblyTitle("PLUS PDF")>
<Assembly: AssemblyCompany("Enterprise")>
<Assembly: AssemblyProduct("PLUS PDF")>
<Assembly: AssemblyVersion("1.0.0.0")>
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("PLUSPDF.Tests")>
