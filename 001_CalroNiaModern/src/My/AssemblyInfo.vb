Imports System.Reflection

' The program's name, maker and version, read through My.Application.Info at the start.
<Assembly: AssemblyTitle("CalroNia Modern")>
<Assembly: AssemblyDescription("Village accounts for the VAO")>
<Assembly: AssemblyCompany("CalroNia")>
<Assembly: AssemblyProduct("CalroNia Modern")>
<Assembly: AssemblyVersion("1.0.0.0")>
' The tests reach the module's values and routines as the forms do.
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("Tests")>
