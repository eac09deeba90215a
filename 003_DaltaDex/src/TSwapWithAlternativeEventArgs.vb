''' <summary>
''' The control asks to swap a cart line's article for one of its alternatives.
''' </summary>
Public Class TSwapWithAlternativeEventArgs
    Inherits EventArgs

    Private pvTArticle As TArticleType
    ''' <summary>
    ''' The alternative to put in the line.
    ''' </summary>
    Public Property TArticle As TArticleType
        Get
            Return pvTArticle
        End Get
        Set(value As TArticleType)
            pvTArticle = value
        End Set
    End Property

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
