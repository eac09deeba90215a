''' <summary>
''' The control asks to check the promo of a cart line.
''' </summary>
Public Class TShoppingCartItemCheckPromoEventArgs
    Inherits EventArgs

    Private pvTShoppingCartItem As TShoppingCartItemType
    Public Property TShoppingCartItem As TShoppingCartItemType
        Get
            Return pvTShoppingCartItem
        End Get
        Set(value As TShoppingCartItemType)
            pvTShoppingCartItem = value
        End Set
    End Property

End Class
