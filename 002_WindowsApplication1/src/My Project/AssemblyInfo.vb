Imports System.Reflection

<Assembly: AssemblyTitle("Import PDF - Text")>
<Assembly: AssemblyCompany("Software TorsaLor")>
<Assembly: AssemblyProduct("Import PDF - Text")>
<Assembly: AssemblyVersion("1.0.0.0")>
