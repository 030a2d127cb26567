Imports System
Imports System.Reflection
Imports System.Runtime.CompilerServices

' General Information about an assembly is controlled through the following
' set of attributes. Change these attribute values to modify the information
' associated with an assembly.

' Review the values of the assembly attributes

<Assembly: AssemblyTitle("DirectReminder")> 
<Assembly: AssemblyDescription("Provides reminders of scheduled events on the computer and through telephone.")> 
<Assembly: AssemblyCompany("LorsaLin")> 
<Assembly: AssemblyProduct("DirectReminder")> 
<Assembly: AssemblyCopyright("Copyright © Lorsalin Corporation")> 
<Assembly: AssemblyTrademark("")> 

' The tests reach the program's Friend members (GenerateAssemblyInfo is off, so the project's
' InternalsVisibleTo item writes no attribute).
<Assembly: InternalsVisibleTo("DirectReminder.Tests")>

' Version information for an assembly consists of the following four values:
'
'      Major Version
'      Minor Version 
'      Build Number
'      Revision
'
<Assembly: AssemblyVersion("1.0.0.0")> 
<Assembly: AssemblyFileVersion("1.0.0.0")> 
