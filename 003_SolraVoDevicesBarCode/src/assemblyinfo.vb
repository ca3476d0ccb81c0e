Imports System.Reflection
Imports System.Runtime.InteropServices

' General Information about an assembly is controlled through the following 
' set of attributes. Change these attribute values to modify the information
' associated with an assembly.

' Review the values of the assembly attributes

<Assembly: AssemblyTitle("Snímač čiarových kódov Alvitra")> 
<Assembly: AssemblyDescription("Namespace SolraVo.Devices.BarCode zabezpečuje obslužnú logiku voči hardvérovému zariadeniu snímača čiaroých kódov a príslušný softvér commandláčny.")> 
<Assembly: AssemblyCompany("Solletia s.r.o.")> 
<Assembly: AssemblyProduct("Solletia SolraVo.Devices.BarCode namespace")> 
<Assembly: AssemblyTrademark("Solletia")> 

'The following GUID is for the ID of the typelib if this project is exposed to COM
<Assembly: Guid("6524d63c-c8dd-4e74-afaf-a364249f2738")> 

' Version information for an assembly consists of the following four values:
'
'      Major Version
'      Minor Version 
'      Build Number
'      Revision
'
' You can specify all the values or you can default the Revision and Build Numbers 
' by using the '*' as shown below:

<Assembly: AssemblyVersion("1.0.*")>
