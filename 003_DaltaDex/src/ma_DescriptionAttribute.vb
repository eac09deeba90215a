Imports System.ComponentModel

Friend Class ma_DescriptionAttribute
    Inherits DescriptionAttribute
    ''' <summary>
    ''' Looks up ResourceName in the project's resources and uses that string as the description.
    ''' </summary>
    Public Sub New(ResourceName As String)
        MyBase.New(My.Resources.ResourceManager.GetString(ResourceName))
    End Sub
End Class
