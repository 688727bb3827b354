Imports System.Reflection

<Assembly: AssemblyTitle("VerificaPI")>
<Assembly: AssemblyCompany("Software TorsaLor")>
<Assembly: AssemblyProduct("VerificaPI")>
<Assembly: AssemblyVersion("1.0.0.0")>
