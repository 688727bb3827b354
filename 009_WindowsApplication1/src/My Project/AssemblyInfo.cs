using System.Reflection;
using System.Runtime.CompilerServices;

// Company, product and version decide CurrentUserApplicationData, the folder Module1.leggi looks in
// for "Software CADvet".
[assembly: AssemblyTitle("Welvelio PDF")]
[assembly: AssemblyCompany("Software CADvet")]
[assembly: AssemblyProduct("Welvelio PDF")]
[assembly: AssemblyVersion("1.0.0.0")]
[assembly: InternalsVisibleTo("WindowsApplication1.Tests")]
