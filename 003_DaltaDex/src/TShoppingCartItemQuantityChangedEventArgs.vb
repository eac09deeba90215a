''' <summary>
''' The quantity of a cart line was changed in the control.
''' </summary>
Public Class TShoppingCartItemQuantityChangedEventArgs
    Inherits EventArgs

    ''' <summary>
    ''' Nothing until set, and nothing in this class checks it for Nothing.
    ''' </summary>
    Private pvTShoppingCartItem As TShoppingCartItemType
    Public Property TShoppingCartItem As TShoppingCartItemType
        Get
            Return pvTShoppingCartItem
        End Get
        Set(value As TShoppingCartItemType)
            pvTShoppingCartItem = value
        End Set
    End Property

    ''' <summary>
    ''' Int16, so each quantity is limited to -32768 through 32767. WINMain.Jobs passes OldQuantity
    ''' before NewQuantity to TShoppingCartActiveItemQuantityChanged, the reverse of the order they
    ''' appear in here.
    ''' </summary>
    Private pvNewQuantity As Int16
    Public Property NewQuantity As Int16
        Get
            Return pvNewQuantity
        End Get
        Set(value As Int16)
            pvNewQuantity = value
        End Set
    End Property

    ''' <summary>
    ''' Both quantities stay 0 when never set.
    ''' </summary>
    Private pvOldQuantity As Int16
    Public Property OldQuantity As Int16
        Get
            Return pvOldQuantity
        End Get
        Set(value As Int16)
            pvOldQuantity = value
        End Set
    End Property

End Class
