Namespace TYPES
    ''' <summary>
    ''' Base of a module's category descriptions.
    ''' </summary>
    Public Class MNMCategoryDescriptionType

        Public Sub New()
        End Sub

    End Class
End Namespace
