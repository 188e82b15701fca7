Imports System.Reflection
Imports System.Resources
Imports System.Runtime.InteropServices

' General Information about an assembly is controlled through the following 
' set of attributes. Change these attribute values to modify the information
' associated with an assembly.

' Review the values of the assembly attributes

<Assembly: AssemblyTitle("ZaltaLor")> 
<Assembly: AssemblyDescription("")> 
<Assembly: AssemblyCompany("DorvoTor")> 
<Assembly: AssemblyProduct("ZaltaLor")> 
<Assembly: AssemblyCopyright("Copyright © DorvoTor 2006")> 
<Assembly: AssemblyTrademark("")> 

<Assembly: CLSCompliant(True)> 

'The following GUID is for the ID of the typelib if this project is exposed to COM
<Assembly: Guid("6bc20d75-4d8f-4229-b2ef-fd62a8a09ef5")> 

' Version information for an assembly consists of the following four values:
'
'      Major Version
'      Minor Version 
'      Build Number
'      Revision
'
' You can specify all the values or you can default the Build and Revision Numbers 
' by using the '*' as shown below:

<Assembly: AssemblyVersion("2.3.0.0")> 
<Assembly: NeutralResourcesLanguage("en-AU")>
