' Builds a Description attribute whose text is looked up in My.Resources by resource name.
Imports System.ComponentModel

Friend Class ma_DescriptionAttribute
  Inherits DescriptionAttribute

  Public Sub New(ByVal ResourceName As String)
    MyBase.New(My.Resources.ResourceManager.GetString(ResourceName))
  End Sub

End Class
