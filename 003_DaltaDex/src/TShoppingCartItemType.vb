''' <summary>
''' A single cart line holding an article, an overall Quantity, and a split of that quantity into
''' normal and promo parts, with the totals computed on read. Every setter that can affect a total
''' also raises notices for both read-only total properties. The constructor runs Clear, so a new
''' item starts with Quantity 1, NormalQuantity 1 and an empty article.
''' </summary>
<Serializable()>
Public Class TShoppingCartItemType
    Inherits TBaseType

#Region "Constructor"
    Public Sub New()
        Clear()
    End Sub
#End Region

#Region "Private Variables"

    Private pvId As Long

    Private pvTArticle As TArticleType

    Private pvNormalQuantity As Int16
    Private pvPromoQuantity As Int16

    Private pvQuantity As Int16

    Private pvTotalSalesPrice As Decimal
    Private pvTotalPurchasePrice As Decimal

#End Region
#Region "Public Properties"

#Region "Observable properties"
    <Xml.Serialization.XmlIgnoreAttribute>
    Public Property Id As Long
        Get
            Id = pvId
        End Get
        Set(value As Long)
            pvId = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property NormalQuantity As Int16
        Get
            NormalQuantity = pvNormalQuantity
        End Get
        Set(value As Int16)
            pvNormalQuantity = value
            NotifyPropertyChanged()
            NotifyPropertyChanged("TotalSalesPrice")
            NotifyPropertyChanged("TotalPurchasePrice")
        End Set
    End Property
    Public Property PromoQuantity As Int16
        Get
            PromoQuantity = pvPromoQuantity
        End Get
        Set(value As Int16)
            pvPromoQuantity = value
            NotifyPropertyChanged()
            NotifyPropertyChanged("TotalSalesPrice")
            NotifyPropertyChanged("TotalPurchasePrice")
        End Set
    End Property

    Public Property Quantity() As Int16
        Get
            Quantity = pvQuantity
        End Get
        Set(ByVal value As Int16)

            pvQuantity = value

            ' When normal plus promo falls short of Quantity, the gap is added to NormalQuantity.
            ' A split that is larger than Quantity is left untouched. Example: normal 2, promo 1,
            ' and Quantity set to 5 gives normal 4. Lowering Quantity never reduces either part.
            If (NormalQuantity + PromoQuantity) < Quantity Then
                NormalQuantity = NormalQuantity + (Quantity - NormalQuantity - PromoQuantity)
            End If

            NotifyPropertyChanged()
            NotifyPropertyChanged("TotalSalesPrice")
            NotifyPropertyChanged("TotalPurchasePrice")
        End Set
    End Property

    Public Property TArticle As TArticleType
        Get
            TArticle = pvTArticle
        End Get
        Set(value As TArticleType)
            pvTArticle = value
            NotifyPropertyChanged()
            NotifyPropertyChanged("TotalSalesPrice")
            NotifyPropertyChanged("TotalPurchasePrice")
        End Set
    End Property

    <Xml.Serialization.XmlIgnore>
    Public ReadOnly Property TotalSalesPrice As Decimal
        Get
            ' The sales total uses Quantity at a single price, while the purchase total uses the
            ' normal/promo split, so the two can be based on different counts. Both totals read
            ' TArticle and need it to be non-null.
            TotalSalesPrice = Me.Quantity * TArticle.SalesPrice
        End Get
    End Property

    <Xml.Serialization.XmlIgnore>
    Public ReadOnly Property TotalPurchasePrice As Decimal
        Get
            ' Example: normal 4 at a purchase price of 10 plus promo 1 at a promo price of 8 gives
            ' 48.
            TotalPurchasePrice = NormalQuantity * TArticle.PurchasePrice + PromoQuantity * TArticle.PromoPrice
        End Get
    End Property
#End Region

#End Region


    Public Overrides Sub Clear()
        Id = 0
        NormalQuantity = 0
        PromoQuantity = 0
        ' Set after both parts are zeroed, so the Quantity setter raises NormalQuantity from 0 to
        ' 1.
        Quantity = 1
        TArticle = New TArticleType
    End Sub

    ''' <summary>
    ''' The constructor has already run Clear, so the copied parts overwrite its defaults. Quantity
    ''' is assigned after the split, so its setter tops up NormalQuantity only if the copied split
    ''' falls short of it.
    ''' </summary>
    Public Overridable Function DeepClone() As TShoppingCartItemType
        Dim RetVal As New TShoppingCartItemType

        RetVal.Id = Id
        RetVal.NormalQuantity = NormalQuantity
        RetVal.PromoQuantity = PromoQuantity
        RetVal.Quantity = Quantity

        ' The article is cloned through its own DeepClone, so the copy does not share the source's
        ' article instance.
        RetVal.TArticle = TArticle.DeepClone

        Return RetVal
    End Function

End Class
