Imports System.Reflection

' The build part of the file version is the licence version the program reads (LicenseVersion "6",
' Licenses/V6): ValidateLicense compares a licence's MajorVersion with it.
<Assembly: AssemblyTitle("DaltaDex")>
<Assembly: AssemblyProduct("DaltaDex")>
<Assembly: AssemblyVersion("1.0.6.0")>
<Assembly: AssemblyFileVersion("1.0.6.0")>
