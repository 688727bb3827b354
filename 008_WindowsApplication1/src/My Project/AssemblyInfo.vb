Imports System.Reflection

' Company, product and version decide the user's data folder (datax): recupera_lingua finds the suite's
' folder beside "Software TorsaLor".
<Assembly: AssemblyTitle("Image TorsaLor")>
<Assembly: AssemblyDescription("Image editor: effects, colours, selection, PDF image capture and print")>
<Assembly: AssemblyCompany("Software TorsaLor")>
<Assembly: AssemblyProduct("Image TorsaLor")>
<Assembly: AssemblyCopyright("Software TorsaLor")>
<Assembly: AssemblyVersion("3.0.5.0")>
<Assembly: AssemblyFileVersion("3.0.5.0")>
