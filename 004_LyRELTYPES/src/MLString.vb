Imports System.Threading
Imports System.Resources
Imports System.Globalization


Module MLString

  ' Put all of the country codes for this assembly here.
  Public SupportedCultures() As String = {"en", "de", "fr", "nl"}

  ' Set the root namespace here. This is required.
  Private RootNamespace As String = "LyREL_TYPES"

  ' This is the resource manager that is used to retrieve information from 
  ' the resource files.
  Private ResMgr As ResourceManager

  ''' <summary>
  ''' A module constructor runs once, before the first use of any member.
  ''' </summary>
  Sub New()
    ' Format: Rootnamespace.filename {.sub directory name . . .}
    If RootNamespace.Length > 0 Then
      ' The base name must equal the embedded resource name "LyREL_TYPES.MultiLang".
      ResMgr = New ResourceManager(RootNamespace & ".MultiLang", _
                System.Reflection.Assembly.GetExecutingAssembly())
    Else
      ResMgr = New ResourceManager("MultiLang", _
                System.Reflection.Assembly.GetExecutingAssembly())
    End If
  End Sub

  ' This routine will force the resource to a particular language.
  Sub ml_UseCulture(ByVal ci As CultureInfo)
    ' This affects only the calling thread.
    Thread.CurrentThread.CurrentUICulture = ci
  End Sub

  Function ml_string(ByVal StringID As Integer, Optional ByVal Text As String = "") As String
    ml_string = ml_resource(StringID)
  End Function

  Function ml_resource(ByVal StringID As Integer) As String
    ' For example, ID 42 gives key "_42"; invariant formatting keeps the key the same in every
    ' culture. A missing key returns Nothing.
    ml_resource = ResMgr.GetString("_" & StringID.ToString(CultureInfo.InvariantCulture))
  End Function

End Module
