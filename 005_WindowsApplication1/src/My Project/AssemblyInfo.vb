' Company, product and version make CurrentUserApplicationData (datamiox); leggi looks for the company name
' in that path to find the suite folder torsalor24 beside it.
<Assembly: System.Reflection.AssemblyTitle("Image PDF")>
<Assembly: System.Reflection.AssemblyCompany("Software TorsaLor")>
<Assembly: System.Reflection.AssemblyProduct("Image PDF")>
<Assembly: System.Reflection.AssemblyVersion("1.0.0.0")>
