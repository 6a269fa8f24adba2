Imports System.Reflection
Imports System.Runtime.InteropServices

' General Information about an assembly is controlled through the following 
' set of attributes. Change these attribute values to modify the information
' associated with an assembly.

' Review the values of the assembly attributes

<Assembly: AssemblyTitle("EngageAPI")> 
<Assembly: AssemblyDescription("API to support Engage, the building energy compliance assistant application.")> 
<Assembly: AssemblyCompany("Example Research Group")> 
<Assembly: AssemblyProduct("EngageAPI")> 
<Assembly: AssemblyCopyright("Copyright © 2008 Example Research Group")> 
<Assembly: AssemblyTrademark("")> 
<Assembly: CLSCompliant(True)> 

'The following GUID is for the ID of the typelib if this project is exposed to COM
<Assembly: Guid("c2b852d8-42f9-11dd-9fe7-001e8c9d109c")> 

' Version information for an assembly consists of the following four values:
'
'      Major Version
'      Minor Version 
'      Build Number
'      Revision
'
' You can specify all the values or you can default the Build and Revision Numbers 
' by using the '*' as shown below:

<Assembly: AssemblyVersion("1.0.1.*")> 
