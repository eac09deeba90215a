' Holds one article for display and binding: every setter stores its value and then raises change
' notifications for itself and for the computed text or flag properties that read it. The
' read-only text properties turn prices, discount, stock, delivery time and the promo countdown
' into display strings, and several boolean pairs are kept opposite by their setters. The
' constructor runs Clear so each instance starts from the same defaults, FillTypeThrift copies
' names and descriptions from a TARTArticStruct, and DeepClone rebuilds a copy through the
' setters. Option Compare Text makes the = string comparisons here case-insensitive.
Option Compare Text

Imports System.ServiceModel
Imports LyART02T
Imports LyART02T.TARTArticStruct
Imports LyTRF03C_WMSExternal

''' <summary>
''' Notifications are raised by passing property names as strings, so renaming a property means
''' updating every matching string or bound views stop refreshing.
''' </summary>
<Serializable()> Public Class TArticleType
    Inherits TBaseType

#Region "Properties"


    Private pvName As String
    Public Property Name As String
        Get
            Return pvName
        End Get
        Set(value As String)
            pvName = value
            NotifyPropertyChanged("Name")
        End Set
    End Property


    Private pvBrand As String
    Public Property Brand As String
        Get
            Return pvBrand
        End Get
        Set(value As String)
            pvBrand = value
            NotifyPropertyChanged("Brand")
        End Set
    End Property

    Private pvDescription1 As String
    Public Property Description1 As String
        Get
            Return pvDescription1
        End Get
        Set(value As String)
            pvDescription1 = value
            NotifyPropertyChanged("Description1")
        End Set
    End Property
    Private pvDescription2 As String
    Public Property Description2 As String
        Get
            Return pvDescription2
        End Get
        Set(value As String)
            pvDescription2 = value
            NotifyPropertyChanged("Description2")
        End Set
    End Property
    Private pvDescription3 As String
    Public Property Description3 As String
        Get
            Return pvDescription3
        End Get
        Set(value As String)
            pvDescription3 = value
            NotifyPropertyChanged("Description3")
        End Set
    End Property

    Private pvPurchasePrice As Decimal
    Public Property PurchasePrice As Decimal
        Get
            Return pvPurchasePrice
        End Get
        Set(value As Decimal)
            pvPurchasePrice = value
            NotifyPropertyChanged("PurchasePrice")
            ' The display text is refreshed together with the raw price because PurchasePriceText
            ' is computed from it on every read.
            NotifyPropertyChanged("PurchasePriceText")
        End Set
    End Property


    <Xml.Serialization.XmlIgnore()>
    Public ReadOnly Property PurchasePriceText As String
        Get
            Dim tmpResult As String = String.Empty
            ' Zero or negative prices show "On demand"; otherwise the currency symbol is prefixed
            ' and two decimals are forced, e.g. 12.5 with Currency "GBP" gives "£12.50", with the
            ' decimal separator following the current culture.
            Select Case True
                Case (PurchasePrice <= 0)
                    tmpResult = "On demand"
                Case Else
                    tmpResult = CurrencyText & Format(PurchasePrice, "0.00")
            End Select
            Return tmpResult
        End Get
    End Property

    Private pvDiscount As Decimal
    Public Property Discount As Decimal
        Get
            Return pvDiscount
        End Get
        Set(value As Decimal)
            pvDiscount = value
            NotifyPropertyChanged("Discount")
            NotifyPropertyChanged("DiscountText")
            ' SalesPriceText is included because a discount of 100 or more blanks the sales price
            ' text.
            NotifyPropertyChanged("SalesPriceText")
        End Set
    End Property
    ''' <summary>
    ''' XmlSerializer calls ShouldSerializeDiscount and leaves the Discount element out when it
    ''' returns False. Because deserialization builds the object through the constructor, which runs
    ''' Clear, a saved discount of 150 comes back as 0.
    ''' </summary>
    Public Function ShouldSerializeDiscount() As Boolean
        Dim tmpResult As Boolean = True
        If (Me.Discount >= 100) Then
            tmpResult = False
        End If
        Return tmpResult
    End Function


    <Xml.Serialization.XmlIgnore()>
    Public ReadOnly Property DiscountText As String
        Get
            Dim tmpResult As String = String.Empty
            Select Case True
                ' The first matching Case wins: a discount of 100 or more, or of 0 or less, shows
                ' nothing; 12.5 shows "12.50 %".
                Case (Discount >= 100), (Discount <= 0)
                    tmpResult = ""
                Case Else
                    tmpResult = Format(Discount, "0.00") & " %"
            End Select
            Return tmpResult
        End Get
    End Property

    Private pvSalesPrice As Decimal
    Public Property SalesPrice As Decimal
        Get
            Return pvSalesPrice
        End Get
        Set(value As Decimal)
            pvSalesPrice = value
            NotifyPropertyChanged("SalesPrice")
            NotifyPropertyChanged("SalesPriceText")
            NotifyPropertyChanged("DiscountText")
        End Set
    End Property
    Private pvCurrency As String
    Public Property Currency As String
        Get
            Return pvCurrency
        End Get
        Set(value As String)
            pvCurrency = value
            NotifyPropertyChanged("Currency")
            NotifyPropertyChanged("CurrencyText")
            NotifyPropertyChanged("PurchasePriceText")
            ' The setter refreshes CurrencyText and the price texts that prefix the symbol.
            NotifyPropertyChanged("SalesPriceText")
        End Set
    End Property

    Public ReadOnly Property CurrencyText As String
        Get
            ' The comparison is case-insensitive under Option Compare Text, so "gbp" also gives £;
            ' every other value, including the empty string set by Clear, gives €.
            If (Currency = "GBP") Then
                Return "£"
            Else
                Return "€"
            End If
        End Get
    End Property


    ''' <summary>
    ''' Keyed on Discount rather than on SalesPrice, so the sales price is left out of the XML
    ''' exactly when SalesPriceText would be blank for a full discount.
    ''' </summary>
    Public Function ShouldSerializeSalesPrice() As Boolean
        Dim tmpResult As Boolean = True
        If (Me.Discount >= 100) Then
            tmpResult = False
        End If
        Return tmpResult
    End Function



    <Xml.Serialization.XmlIgnore()>
    Public ReadOnly Property SalesPriceText As String
        Get
            Dim tmpResult As String = String.Empty
            ' Case order matters: the discount check comes first, so Discount 100 with SalesPrice
            ' 20 gives ""; then 0 gives "On demand", 20 gives the symbol plus "20.00", and a
            ' negative price falls to the empty Else.
            Select Case True
                Case (Discount >= 100)
                    tmpResult = ""
                Case (SalesPrice = 0)
                    tmpResult = "On demand"
                Case (SalesPrice > 0)
                    tmpResult = CurrencyText & Format(SalesPrice, "0.00")
                Case Else
                    tmpResult = ""
            End Select
            Return tmpResult
        End Get
    End Property

    Private pvScrapValue As Decimal
    Public Property ScrapValue As Decimal
        Get
            Return pvScrapValue
        End Get
        Set(value As Decimal)
            pvScrapValue = value
            NotifyPropertyChanged("ScrapValue")
            NotifyPropertyChanged("ScrapValueText")
        End Set
    End Property
    <Xml.Serialization.XmlIgnore()>
    Public ReadOnly Property ScrapValueText As String
        Get
            Dim tmpResult As String = String.Empty
            Select Case True
                ' Only positive scrap values are shown; 0 or less leaves the text empty.
                Case (ScrapValue > 0)
                    tmpResult = CurrencyText & Format(ScrapValue, "0.00")
            End Select
            Return tmpResult
        End Get
    End Property

    Private pvMinimumOrderQuantity As Decimal
    Public Property MinimumOrderQuantity As Decimal
        Get
            Return pvMinimumOrderQuantity
        End Get
        Set(value As Decimal)
            pvMinimumOrderQuantity = value
            NotifyPropertyChanged("MinimumOrderQuantity")
        End Set
    End Property


    Private pvMultiply As Boolean
    Public Property Multiply As Boolean
        Get
            Return pvMultiply
        End Get
        Set(value As Boolean)
            pvMultiply = value
            NotifyPropertyChanged("Multiply")
            NotifyPropertyChanged("ShowMultiplyText")
            NotifyPropertyChanged("MultiplyText")
            NotifyPropertyChanged("SmallChangeValue")
            ' Multiply changes the step values and whether the multiple hint is shown, so all of
            ' them are notified here.
            NotifyPropertyChanged("LargeChangeValue")
        End Set
    End Property

    Private pvIsUnavailable As Boolean
    Public Property IsUnavailable As Boolean
        Get
            Return pvIsUnavailable
        End Get
        Set(value As Boolean)
            pvIsUnavailable = value
            NotifyPropertyChanged("IsUnavailable")
        End Set
    End Property

    Public ReadOnly Property ShowMultiplyText As Boolean
        Get
            Dim tmpResult As Boolean = False
            ' With the Clear defaults (Multiply True, quantity 1) this is False; a minimum of 6
            ' with Multiply on makes it True, while 0 or 1 never needs the hint.
            If Me.Multiply AndAlso Me.MinimumOrderQuantity <> 0 AndAlso Me.MinimumOrderQuantity <> 1 Then
                tmpResult = True
            End If
            Return tmpResult
        End Get
    End Property

    Public ReadOnly Property MultiplyText As String
        Get
            ' The decimal is inserted with String.Format, e.g. a minimum of 6 gives "Quantity has
            ' to be a multiple of 6".
            Return String.Format("Quantity has to be a multiple of {0}", Me.MinimumOrderQuantity)
        End Get
    End Property

    Public ReadOnly Property SmallChangeValue As Decimal
        Get
            Dim lvResult As Decimal = 1
            ' The step is 1 unless Multiply is on, in which case it is the minimum order quantity,
            ' e.g. 6; with Multiply on and a minimum of 0 the step becomes 0.
            If Me.Multiply Then lvResult = Me.MinimumOrderQuantity
            Return lvResult
        End Get

    End Property

    Public ReadOnly Property LargeChangeValue As Decimal
        Get
            ' Always ten small steps, so a minimum of 6 with Multiply on gives 60.
            Return Me.SmallChangeValue * 10
        End Get
    End Property


    Private pvQuantityLocalStock As Decimal
    ''' <summary>
    ''' The stock quantities are excluded from XML, so after deserialization they hold the 0 set by
    ''' Clear until assigned again.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()>
    Public Property QuantityLocalStock As Decimal
        Get
            Return pvQuantityLocalStock
        End Get
        Set(value As Decimal)
            pvQuantityLocalStock = value
            NotifyPropertyChanged("QuantityLocalStock")
            NotifyPropertyChanged("QuantityLocalStockText")
        End Set
    End Property

    Public ReadOnly Property QuantityLocalStockText As String
        Get
            Dim tmpResult As String = String.Empty
            Select Case True
                ' Zero or negative stock shows as an empty string rather than "0".
                Case QuantityLocalStock > 0
                    tmpResult = QuantityLocalStock.ToString
            End Select
            Return tmpResult
        End Get
    End Property

    Private pvQuantityCentralStock As Decimal
    <Xml.Serialization.XmlIgnore()>
    Public Property QuantityCentralStock As Decimal
        Get
            Return pvQuantityCentralStock
        End Get
        Set(value As Decimal)
            pvQuantityCentralStock = value
            NotifyPropertyChanged("QuantityCentralStock")
            NotifyPropertyChanged("QuantityCentralStockText")
        End Set
    End Property

    Public ReadOnly Property QuantityCentralStockText As String
        Get
            Dim tmpResult As String = String.Empty
            Select Case True
                ' Same rule as local stock: only positive quantities are shown.
                Case QuantityCentralStock > 0
                    tmpResult = QuantityCentralStock.ToString
            End Select
            Return tmpResult
        End Get
    End Property

    Private pvQuantitySupplierStock As Decimal
    <Xml.Serialization.XmlIgnore()>
    Public Property QuantitySupplierStock As Decimal
        Get
            Return pvQuantitySupplierStock
        End Get
        Set(value As Decimal)
            pvQuantitySupplierStock = value
            NotifyPropertyChanged("QuantitySupplierStock")
            NotifyPropertyChanged("QuantitySupplierStockText")
            NotifyPropertyChanged("EstimatedDeliveryTimeText")
        End Set
    End Property

    Public ReadOnly Property QuantitySupplierStockText As String
        Get
            Dim tmpResult As String = String.Empty
            ' A positive quantity is shown even if the supplier check flag is False; otherwise the
            ' flag chooses between the No_stock and Unknown resource strings.
            Select Case True
                Case QuantitySupplierStock > 0
                    tmpResult = QuantitySupplierStock.ToString
                Case StockCheckedWithSupplier
                    tmpResult = My.Resources.Resources.No_stock
                Case Else
                    tmpResult = My.Resources.Resources.Unknown
            End Select
            Return tmpResult
        End Get
    End Property

    Private pvStockCheckedWithSupplier As Boolean
    <Xml.Serialization.XmlIgnore()>
    Public Property StockCheckedWithSupplier As Boolean
        Get
            Return pvStockCheckedWithSupplier
        End Get
        Set(value As Boolean)
            pvStockCheckedWithSupplier = value
            NotifyPropertyChanged("StockCheckedWithSupplier")
            NotifyPropertyChanged("QuantitySupplierStockText")
            ' Both texts are notified because the supplier stock text switches on this flag.
            NotifyPropertyChanged("EstimatedDeliveryTimeText")
        End Set
    End Property

    Private pvEstimatedDeliveryTime As String
    <Xml.Serialization.XmlIgnore()>
    Public Property EstimatedDeliveryTime As String
        Get
            Return pvEstimatedDeliveryTime
        End Get
        Set(value As String)
            pvEstimatedDeliveryTime = value
            NotifyPropertyChanged("EstimatedDeliveryTime")
            NotifyPropertyChanged("EstimatedDeliveryTimeText")
        End Set
    End Property

    Public ReadOnly Property EstimatedDeliveryTimeText As String
        Get
            Dim tmpResult As String = String.Empty
            Dim tmpCount As Integer = 0
            Dim tmpString As String = String.Empty
            ' Text is produced only when a purchase price is set and the value is not Nothing;
            ' StartsWith here is a method call, so unlike the = comparisons it is case-sensitive
            ' and "wd-3" does not match.
            If Me.PurchasePrice > 0 AndAlso Me.EstimatedDeliveryTime IsNot Nothing Then
                If Me.EstimatedDeliveryTime.StartsWith("WD-") Then
                    Dim tmpSplit As String() = Me.EstimatedDeliveryTime.Split("-"c)
                    ' Exactly two parts are required, so "WD-3" passes while "WD-2-3" yields an
                    ' empty text.
                    If tmpSplit IsNot Nothing AndAlso tmpSplit.Length = 2 Then
                        ' CInt throws an InvalidCastException for a non-numeric part such as
                        ' "WD-x".
                        tmpCount = CInt(tmpSplit(1))
                        If tmpCount = 1 Then tmpString = My.Resources.Resources.working_day Else tmpString = My.Resources.Resources.working_days
                        ' "WD-1" takes the singular resource and "WD-3" gives "3 " plus the plural
                        ' resource.
                        tmpResult = tmpCount & " " & tmpString
                    End If
                End If
            End If
            Return tmpResult
        End Get
    End Property

    ''' <summary>
    ''' Held as a reference; DeepClone copies the reference, so original and clone point at the same
    ''' instance.
    ''' </summary>
    Private pvLastRepla As TArticleType
    Public Property LastRepla As TArticleType
        Get
            Return pvLastRepla
        End Get
        Set(value As TArticleType)
            pvLastRepla = value
            NotifyPropertyChanged("LastRepla")
        End Set
    End Property

    ''' <summary>
    ''' Clear assigns a new empty collection, so HasAlters is False after a reset rather than
    ''' relying on a Nothing check.
    ''' </summary>
    Private pvAlters As TArticleCollObsType
    Public Property Alters As TArticleCollObsType
        Get
            Return pvAlters
        End Get
        Set(value As TArticleCollObsType)
            pvAlters = value
            NotifyPropertyChanged("Alters")
        End Set
    End Property

    Private pvImageUrl As String
    Public Property ImageUrl As String
        Get
            Return pvImageUrl
        End Get
        Set(value As String)
            pvImageUrl = value
            NotifyPropertyChanged("ImageUrl")
            ' HasImageUrl is derived from the URL here: Nothing, empty or whitespace give False.
            ' HasImageUrl also has a public setter, so a direct assignment holds only until
            ' ImageUrl is set again.
            If String.IsNullOrWhiteSpace(Me.ImageUrl) Then
                Me.HasImageUrl = False
            Else
                Me.HasImageUrl = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' Clear and DeepClone do not touch this property, so a new instance and a clone both start
    ''' with Nothing.
    ''' </summary>
    Private pvImageByteArraySource As Byte()
    Public Property ImageByteArraySource As Byte()
        Get
            Return pvImageByteArraySource
        End Get
        Set(value As Byte())
            pvImageByteArraySource = value
            NotifyPropertyChanged("ImageByteArraySource")
        End Set
    End Property

    Private pvHasImageUrl As Boolean
    Public Property HasImageUrl As Boolean
        Get
            Return pvHasImageUrl
        End Get
        Set(value As Boolean)
            pvHasImageUrl = value
            NotifyPropertyChanged("HasImageUrl")
            NotifyPropertyChanged("HasNoImageUrl")
        End Set
    End Property

    Public ReadOnly Property HasNoImageUrl As Boolean
        Get
            ' Computed on each read; the HasImageUrl setter raises its notification.
            Return Not Me.HasImageUrl
        End Get
    End Property

    Private pvArticleExistsForAPF As Boolean
    Public Property ArticleExistsForAPF As Boolean
        Get
            Return pvArticleExistsForAPF
        End Get
        Set(value As Boolean)
            pvArticleExistsForAPF = value
            NotifyPropertyChanged("ArticleExistsForAPF")
            ' The negated flag is pushed into its pair here; setting NotArticleExistsForAPF
            ' directly does not update this property, so the pair stays opposite only when this
            ' side is assigned.
            NotArticleExistsForAPF = Not ArticleExistsForAPF
        End Set
    End Property

    Private pvNotArticleExistsForAPF As Boolean
    Public Property NotArticleExistsForAPF As Boolean
        Get
            Return pvNotArticleExistsForAPF
        End Get
        Set(value As Boolean)
            pvNotArticleExistsForAPF = value
            NotifyPropertyChanged("NotArticleExistsForAPF")
        End Set
    End Property

    Private pvHasPurchasePrice As Boolean
    Public Property HasPurchasePrice As Boolean
        Get
            Return pvHasPurchasePrice
        End Get
        Set(value As Boolean)
            pvHasPurchasePrice = value
            NotifyPropertyChanged("HasPurchasePrice")
            ' Same pairing rule as ArticleExistsForAPF: assigning this side keeps
            ' NotHasPurchasePrice opposite, the other direction is not linked.
            NotHasPurchasePrice = Not HasPurchasePrice
        End Set
    End Property

    Private pvNotHasPurchasePrice As Boolean
    Public Property NotHasPurchasePrice As Boolean
        Get
            Return pvNotHasPurchasePrice
        End Get
        Set(value As Boolean)
            pvNotHasPurchasePrice = value
            NotifyPropertyChanged("NotHasPurchasePrice")
        End Set
    End Property

    Private pvHasSalesPrice As Boolean
    Public Property HasSalesPrice As Boolean
        Get
            Return pvHasSalesPrice
        End Get
        Set(value As Boolean)
            pvHasSalesPrice = value
            NotifyPropertyChanged("HasSalesPrice")
            ' Same pairing rule: NotHasSalesPrice follows this flag only when this side is set.
            NotHasSalesPrice = Not HasSalesPrice
        End Set
    End Property

    Private pvNotHasSalesPrice As Boolean
    Public Property NotHasSalesPrice As Boolean
        Get
            Return pvNotHasSalesPrice
        End Get
        Set(value As Boolean)
            pvNotHasSalesPrice = value
            NotifyPropertyChanged("NotHasSalesPrice")
        End Set
    End Property

    Private pvHasValidatedPrice As Boolean
    <Xml.Serialization.XmlIgnore()>
    Public Property HasValidatedPrice As Boolean
        Get
            Return pvHasValidatedPrice
        End Get
        Set(value As Boolean)
            pvHasValidatedPrice = value
            NotifyPropertyChanged("HasValidatedPrice")
        End Set
    End Property


    Private pvIsAlter As Boolean
    Public Property IsAlter As Boolean
        Get
            Return pvIsAlter
        End Get
        Set(value As Boolean)
            pvIsAlter = value
            NotifyPropertyChanged("IsAlter")
            ' Setting True forces IsNotAlter to False, whose setter acts only on True, so the two
            ' setters do not loop; setting False leaves IsNotAlter unchanged, so both can end up
            ' False.
            If Me.IsAlter Then
                Me.IsNotAlter = False
            End If
        End Set
    End Property

    Private pvIsNotAlter As Boolean
    Public Property IsNotAlter As Boolean
        Get
            Return pvIsNotAlter
        End Get
        Set(value As Boolean)
            pvIsNotAlter = value
            NotifyPropertyChanged("IsNotAlter")
            ' Mirror of IsAlter: only a True value clears the other flag.
            If Me.IsNotAlter Then
                Me.IsAlter = False
            End If
        End Set
    End Property

    Public ReadOnly Property HasAlters As Boolean
        Get
            ' The Nothing check comes first through AndAlso, so a missing collection reads as
            ' False instead of throwing.
            Return Me.Alters IsNot Nothing AndAlso Me.Alters.Count > 0
        End Get
    End Property

    Private pvPromoUID As Guid
    Public Property PromoUID As Guid
        Get
            Return pvPromoUID
        End Get
        Set(value As Guid)
            pvPromoUID = value
            NotifyPropertyChanged("IsReservedPromo")
            ' IsReservedPromo is computed from PromoUID, so it is notified alongside it.
            NotifyPropertyChanged("PromoUID")
        End Set
    End Property

    Private pvPromoDurationLeft As Integer
    Public Property PromoDurationLeft As Integer
        Get
            Return pvPromoDurationLeft
        End Get
        Set(value As Integer)
            pvPromoDurationLeft = value
            NotifyPropertyChanged("PromoDurationLeft")
            NotifyPropertyChanged("PromoDurationLeftText")
            NotifyPropertyChanged("PromoDurationExpired")
        End Set
    End Property

    Public ReadOnly Property PromoDurationLeftText As String
        Get
            Dim tmpResult As String = String.Empty
            If Me.PromoDurationLeft > 0 Then
                Dim tmpVal As Integer = Me.PromoDurationLeft
                ' The count is split into whole sixties and a two-digit remainder, e.g. 125 gives
                ' "Promo expires in 2:05"; 0 or less gives an empty text.
                tmpResult = "Promo expires in " & Math.Floor(tmpVal / 60) & ":" & (tmpVal Mod 60).ToString("D2")
            End If
            Return tmpResult
        End Get
    End Property

    Public ReadOnly Property PromoDurationExpired As Boolean
        Get
            ' Expired means a promo is reserved (non-empty Guid) and the count is exactly 0; a
            ' negative count such as -1 does not count as expired, and with no reservation 0 is
            ' not expired either.
            Return Me.PromoDurationLeft = 0 AndAlso Me.PromoUID <> Guid.Empty
        End Get
    End Property

    Private pvPromoMaxQuantity As Decimal
    Public Property PromoMaxQuantity As Decimal
        Get
            Return pvPromoMaxQuantity
        End Get
        Set(value As Decimal)
            pvPromoMaxQuantity = value
            NotifyPropertyChanged("PromoMaxQuantity")
        End Set
    End Property

    Private pvPromoPrice As Decimal
    Public Property PromoPrice As Decimal
        Get
            Return pvPromoPrice
        End Get
        Set(value As Decimal)
            pvPromoPrice = value
            NotifyPropertyChanged("HasPromoPrice")
            NotifyPropertyChanged("PromoPrice")
            NotifyPropertyChanged("PromoPriceText")
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()>
    Public ReadOnly Property PromoPriceText As String
        Get
            Dim tmpResult As String = String.Empty
            ' Non-positive promo prices show nothing, the same condition HasPromoPrice uses.
            If Me.PromoPrice > 0 Then tmpResult = CurrencyText & Format(Me.PromoPrice, "0.00")
            Return tmpResult
        End Get
    End Property

    <Xml.Serialization.XmlIgnore()>
    Public ReadOnly Property HasPromoPrice As Boolean
        Get
            Return (Me.PromoPrice > 0)
        End Get
    End Property

    <Xml.Serialization.XmlIgnore()>
    Public ReadOnly Property IsReservedPromo As Boolean
        Get
            Return (Me.PromoUID <> Guid.Empty)
        End Get
    End Property

#End Region

#Region "Methods"

    Public Sub New()
        ' Every instance, including one built by XmlSerializer before it applies elements, starts
        ' from the Clear defaults.
        Clear()
    End Sub

    ''' <summary>
    ''' Values are assigned through the setters, so each one raises notifications and the derived
    ''' pairs update as a side effect: ArticleExistsForAPF = False already makes
    ''' NotArticleExistsForAPF True, and IsAlter = False followed by IsNotAlter = True leaves the
    ''' alternative flags opposite. IsUnavailable and ImageByteArraySource are not reset here.
    ''' </summary>
    Public Overrides Sub Clear()
        Alters = New TArticleCollObsType
        ArticleExistsForAPF = False
        Brand = String.Empty
        Currency = String.Empty
        Description1 = String.Empty
        Description2 = String.Empty
        Description3 = String.Empty
        Discount = 0
        EstimatedDeliveryTime = String.Empty
        HasImageUrl = False
        HasPurchasePrice = False
        HasSalesPrice = False
        HasValidatedPrice = False
        ImageUrl = String.Empty
        IsAlter = False
        IsNotAlter = True
        LastRepla = Nothing
        MinimumOrderQuantity = 1
        Multiply = True
        Name = String.Empty
        NotArticleExistsForAPF = True
        NotHasPurchasePrice = True
        NotHasSalesPrice = True
        PromoDurationLeft = 0
        PromoMaxQuantity = 0
        PromoPrice = 0
        PromoUID = Guid.Empty
        PurchasePrice = 0
        QuantityCentralStock = 0
        QuantityLocalStock = 0
        QuantitySupplierStock = 0
        SalesPrice = 0
        ScrapValue = 0
        StockCheckedWithSupplier = False

    End Sub

    Public Sub FillTypeThrift(pTARTArticStruct As TARTArticStruct)
        ' Only the name and the three descriptions are copied from the struct fields; prices,
        ' stock and flags keep whatever they held before the call.
        Me.Name = pTARTArticStruct.FldName
        Me.Description1 = pTARTArticStruct.FldDescription1
        Me.Description2 = pTARTArticStruct.FldDescription2
        Me.Description3 = pTARTArticStruct.FldDescription3
    End Sub

    ''' <summary>
    ''' Builds a new instance, so it starts from the Clear defaults, and then copies each value
    ''' through the setters, raising notifications on the clone as it is filled.
    ''' </summary>
    Public Overridable Overloads Function DeepClone() As TArticleType
        Dim tmpClone As New TArticleType
        tmpClone.ArticleExistsForAPF = Me.ArticleExistsForAPF
        tmpClone.NotArticleExistsForAPF = Me.NotArticleExistsForAPF
        tmpClone.Name = Me.Name
        tmpClone.Description1 = Me.Description1
        tmpClone.Description2 = Me.Description2
        tmpClone.Description3 = Me.Description3
        tmpClone.IsUnavailable = Me.IsUnavailable

        tmpClone.Currency = Me.Currency
        tmpClone.PurchasePrice = Me.PurchasePrice
        tmpClone.HasPurchasePrice = Me.HasPurchasePrice
        tmpClone.HasValidatedPrice = Me.HasValidatedPrice
        ' The negated flags are copied after their positive partners, so the clone keeps each pair
        ' exactly as the source has it even where the setters alone would produce something else.
        tmpClone.NotHasPurchasePrice = Me.NotHasPurchasePrice
        tmpClone.ScrapValue = Me.ScrapValue

        tmpClone.MinimumOrderQuantity = Me.MinimumOrderQuantity
        tmpClone.Multiply = Me.Multiply
        tmpClone.PromoUID = Me.PromoUID
        tmpClone.PromoDurationLeft = Me.PromoDurationLeft
        tmpClone.PromoMaxQuantity = Me.PromoMaxQuantity
        tmpClone.PromoPrice = Me.PromoPrice

        tmpClone.QuantityLocalStock = Me.QuantityLocalStock
        tmpClone.QuantityCentralStock = Me.QuantityCentralStock
        tmpClone.QuantitySupplierStock = Me.QuantitySupplierStock
        tmpClone.StockCheckedWithSupplier = Me.StockCheckedWithSupplier
        tmpClone.EstimatedDeliveryTime = Me.EstimatedDeliveryTime
        tmpClone.Discount = Me.Discount
        tmpClone.SalesPrice = Me.SalesPrice
        tmpClone.HasSalesPrice = Me.HasSalesPrice
        tmpClone.NotHasSalesPrice = Me.NotHasSalesPrice

        tmpClone.LastRepla = Me.LastRepla
        ' The alternatives collection is cloned when present so edits to the clone's list do not
        ' reach the source; a Nothing collection stays Nothing.
        If Me.Alters IsNot Nothing Then
            tmpClone.Alters = Me.Alters.DeepClone()
        Else
            tmpClone.Alters = Me.Alters
        End If

        tmpClone.IsAlter = Me.IsAlter
        ' Copying IsAlter first and IsNotAlter second reproduces every combination, including both
        ' False, since only a True value clears the partner.
        tmpClone.IsNotAlter = Me.IsNotAlter
        tmpClone.Brand = Me.Brand
        ' Copied last, and its setter recomputes HasImageUrl from the URL instead of copying the
        ' flag.
        tmpClone.ImageUrl = Me.ImageUrl
        Return tmpClone
    End Function

#End Region
End Class
