Imports System.Reflection

<Assembly: AssemblyTitle("IVA")>
<Assembly: AssemblyCompany("IVA")>
<Assembly: AssemblyProduct("IVA")>
<Assembly: AssemblyVersion("1.0.0.0")>
