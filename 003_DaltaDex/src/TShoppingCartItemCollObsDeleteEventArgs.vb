''' <summary>
''' The control asks to delete these cart lines.
''' </summary>
Public Class TShoppingCartItemCollObsDeleteEventArgs
    Inherits EventArgs

    Private pvTShoppingCartItemCollObs As New TShoppingCartItemCollObsType
    ''' <summary>
    ''' Starts empty; the control adds the lines to delete.
    ''' </summary>
    Public Property TShoppingCartItemCollObs As TShoppingCartItemCollObsType
        Get
            Return pvTShoppingCartItemCollObs
        End Get
        Set(value As TShoppingCartItemCollObsType)
            pvTShoppingCartItemCollObs = value
        End Set
    End Property

End Class
