Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports DaltaDex
Imports DaltaDex.ENUMS
Imports Xunit

''' <summary>
''' The cart model rules of 003_DaltaDex (totals, minimal delivery date, on-demand counts,
''' DeepClone, the carts' XML form, the article's price text and steps), reached through the DaltaDex
''' assembly.
''' </summary>
Public Class CartModelTests

    ''' <summary>
    ''' Sets only the article fields the tests read. NormalQuantity, PromoQuantity and PromoPrice
    ''' stay at their defaults unless a test sets them afterwards.
    ''' </summary>
    Private Shared Function NewItem(pName As String, pSalesPrice As Decimal, pPurchasePrice As Decimal, pQuantity As Int16,
                                    Optional pCurrency As String = "EUR", Optional pDelivery As String = "") As TShoppingCartItemType
        Dim lItem As New TShoppingCartItemType
        lItem.TArticle.Name = pName
        lItem.TArticle.SalesPrice = pSalesPrice
        lItem.TArticle.PurchasePrice = pPurchasePrice
        lItem.TArticle.Currency = pCurrency
        lItem.TArticle.EstimatedDeliveryTime = pDelivery
        lItem.Quantity = pQuantity
        Return lItem
    End Function

    <Fact>
    Public Sub TotalsSumTheLinesAndTheLastLineGivesTheCurrency()
        Dim lItem1 = NewItem("AB-1", 10D, 6D, 2)
        Dim lItem2 = NewItem("AB-2", 2.5D, 1D, 4, "GBP")
        lItem2.TArticle.PromoPrice = 0.5D
        lItem2.NormalQuantity = 2
        lItem2.PromoQuantity = 2
        Dim lCart As New TShoppingCartType

        lCart.TShoppingCartItemCollObs = New TShoppingCartItemCollObsType(New List(Of TShoppingCartItemType) From {lItem1, lItem2})

        ' The expected sales total is 2 × 10 + 4 × 2.5 = 30. The second line's promo price and
        ' split quantities do not change it.
        Assert.Equal(30D, lCart.TotalSalesPrice)
        ' The expected purchase total is 2 × 6 = 12 for the first line. The second line adds 2 × 1
        ' at the purchase price and 2 × 0.5 at the promo price, giving 15 in all.
        Assert.Equal(15D, lCart.TotalPurchasePrice)
        ' The first line is EUR and the last is GBP, and the cart takes the last line's currency.
        ' CurrencyText turns GBP into character 163, the pound sign.
        Assert.Equal("GBP", lCart.Currency)
        Assert.Equal(ChrW(163), lCart.CurrencyText)
    End Sub

    <Fact>
    Public Sub MinimalDeliveryDateIsTheLatestLineDateAndMovesThePreferredDate()
        ' Counts forward from today to the sixth weekday, skipping only Saturdays and Sundays.
        ' That is the date the "wd-6" line is expected to give.
        Dim lExpected As Date = Today
        Dim lWorkingDays As Integer = 0
        While lWorkingDays < 6
            lExpected = lExpected.AddDays(1)
            If lExpected.DayOfWeek <> DayOfWeek.Saturday AndAlso lExpected.DayOfWeek <> DayOfWeek.Sunday Then lWorkingDays += 1
        End While
        Dim lCart As New TShoppingCartType
        lCart.TShoppingCartItemCollObs.Add(NewItem("AB-1", 1D, 1D, 1, pDelivery:="wd-6"))
        lCart.TShoppingCartItemCollObs.Add(NewItem("AB-2", 1D, 1D, 1, pDelivery:="D-3"))
        lCart.TShoppingCartItemCollObs.Add(NewItem("AB-3", 1D, 1D, 1, pDelivery:="unknown"))

        ' The result is expected to be the latest of the lines' dates, here the one from "wd-6".
        ' The preferred date is expected to move to that same day.
        lCart.DefineMinimalDeliveryDate()

        Assert.Equal(lExpected, lCart.MinimalDeliveryDate)
        Assert.Equal(lExpected, lCart.PrefferedDeliveryDate)
    End Sub

    <Fact>
    Public Sub OnDemandCountsFollowAddReplaceAndRemove()
        Dim lItems As New TShoppingCartItemCollObsType
        Dim lOnDemand = NewItem("AB-2", 0D, 0D, 1)
        lItems.Add(NewItem("AB-1", 10D, 6D, 1))
        lItems.Add(lOnDemand)
        ' AB-2 has both prices at 0, so it counts once in each on-demand count. AB-1, priced 10
        ' and 6, counts in neither.
        Assert.Equal(1, lItems.PurchaseOnDemandCount)
        Assert.Equal(1, lItems.SalesOnDemandCount)
        Assert.True(lItems.ContainsPurchaseOnDemand)

        ' Replacing through the indexer must update the counts. The new line has sales price 0 but
        ' purchase price 5, so the sales count rises to 2 and the purchase count stays at 1.
        lItems(0) = NewItem("AB-3", 0D, 5D, 1)
        Assert.Equal(2, lItems.SalesOnDemandCount)
        Assert.Equal(1, lItems.PurchaseOnDemandCount)

        ' Removing the same instance that was added takes its contribution off both counts.
        lItems.Remove(lOnDemand)
        Assert.Equal(1, lItems.SalesOnDemandCount)
        Assert.Equal(0, lItems.PurchaseOnDemandCount)
        Assert.False(lItems.ContainsPurchaseOnDemand)
        Assert.True(lItems.NotContainsPurchaseOnDemand)
    End Sub

    <Fact>
    Public Sub DeepCloneCopiesLinesArticlesAndAlternativesIntoNewObjects()
        Dim lItem = NewItem("AB-1", 10D, 6D, 5, "GBP")
        lItem.TArticle.IsUnavailable = True
        lItem.NormalQuantity = 3
        lItem.PromoQuantity = 2
        lItem.TArticle.PromoPrice = 4D
        lItem.TArticle.Alters.Add(New TArticleType With {.Name = "AB-9"})
        Dim lItems As New TShoppingCartItemCollObsType
        lItems.Add(lItem)

        Dim lClone = DirectCast(lItems.DeepClone(), TShoppingCartItemCollObsType)

        Dim lCloneItem = lClone(0)
        Assert.NotSame(lItem, lCloneItem)
        Assert.NotSame(lItem.TArticle, lCloneItem.TArticle)
        ' The clone keeps all three quantities. 26 is 3 × 6 at the purchase price plus 2 × 4 at
        ' the promo price.
        Assert.Equal({5S, 3S, 2S}, {lCloneItem.Quantity, lCloneItem.NormalQuantity, lCloneItem.PromoQuantity})
        Assert.Equal(26D, lCloneItem.TotalPurchasePrice)
        Assert.Equal(ChrW(163), lCloneItem.TArticle.CurrencyText)
        Assert.True(lCloneItem.TArticle.IsUnavailable)
        Assert.Equal("AB-9", lCloneItem.TArticle.Alters(0).Name)
        ' Alternatives are copied into new objects too, so editing a clone's alternative cannot
        ' change the source article.
        Assert.NotSame(lItem.TArticle.Alters(0), lCloneItem.TArticle.Alters(0))
    End Sub

    <Fact>
    Public Sub CartsXmlIsWrittenAndReadBackUnderShoppingCarts()
        Dim lCart As New TShoppingCartType
        lCart.Reference = "REF-1"
        Assert.Equal("REF-1", lCart.OrderReference)
        lCart.TSearchMethod = TSearchMethodEnum.VIN
        lCart.Vin = "WVW1234"
        lCart.IsActive = True
        lCart.TShoppingCartItemCollObs.Add(NewItem("AB-1", 10D, 6D, 2, pDelivery:="D-2"))
        Dim lCarts As New TShoppingCartCollObsType
        lCarts.Add(lCart)
        Dim lXml As New StringWriter
        Dim lSettings As New XmlWriterSettings
        lSettings.Indent = True

        ' The writer is flushed when the Using block disposes it. Reading the StringWriter before
        ' that could give incomplete XML.
        Using lXmlWriter = XmlWriter.Create(lXml, lSettings)
            Dim lWriteSerializer As New XmlSerializer(lCarts.GetType)
            lWriteSerializer.Serialize(lXmlWriter, lCarts)
        End Using
        Dim lReadSerializer As New XmlSerializer(lCarts.GetType)
        Dim lRead As TShoppingCartCollObsType
        Using lXmlReader = XmlReader.Create(New StringReader(lXml.ToString))
            ' CanDeserialize checks that the reader stands on the root element this serializer
            ' expects before Deserialize reads it.
            Assert.True(lReadSerializer.CanDeserialize(lXmlReader))
            lRead = CType(lReadSerializer.Deserialize(lXmlReader), TShoppingCartCollObsType)
        End Using

        Assert.Equal("ShoppingCarts", XDocumentRoot(lXml.ToString))
        Dim lReadCart = Assert.Single(lRead)
        Assert.Equal({"REF-1", "WVW1234"}, {lReadCart.Reference, lReadCart.Vin})
        Assert.Equal(TSearchMethodEnum.VIN, lReadCart.TSearchMethod)
        Assert.True(lReadCart.IsActive)
        Dim lReadItem = Assert.Single(lReadCart.TShoppingCartItemCollObs)
        Assert.Equal("AB-1", lReadItem.TArticle.Name)
        Assert.Equal(2S, lReadItem.Quantity)
        ' 20 is the quantity 2 times the sales price 10, so both survive the round trip.
        Assert.Equal(20D, lReadItem.TotalSalesPrice)
        ' Stock and delivery estimates are not written: they are asked again after loading.
        Assert.Equal(String.Empty, lReadItem.TArticle.EstimatedDeliveryTime)
    End Sub

    <Fact>
    Public Sub ArticlePriceTextStepAndPromoExpiryFollowTheirRules()
        ' A sales price of 0 shows as "On demand", and then both the price and the discount are
        ' serialized.
        Dim lArticle As New TArticleType With {.SalesPrice = 0D, .MinimumOrderQuantity = 5D, .Multiply = True}
        Assert.Equal("On demand", lArticle.SalesPriceText)
        Assert.True(lArticle.ShouldSerializeSalesPrice())
        Assert.True(lArticle.ShouldSerializeDiscount())

        ' With a price of 12.5 and a discount of 100, the price text is empty and neither value is
        ' serialized.
        lArticle.SalesPrice = 12.5D
        lArticle.Discount = 100D
        Assert.Equal(String.Empty, lArticle.SalesPriceText)
        Assert.False(lArticle.ShouldSerializeSalesPrice())
        Assert.False(lArticle.ShouldSerializeDiscount())

        ' SmallChangeValue is the minimum order quantity 5 while Multiply is set, and 1 once it is
        ' cleared.
        Assert.Equal(5D, lArticle.SmallChangeValue)
        lArticle.Multiply = False
        Assert.Equal(1D, lArticle.SmallChangeValue)

        ' Without a PromoUID the promo never expires. With one and no duration left it is expired,
        ' and setting 30 left makes it current again.
        Assert.False(lArticle.PromoDurationExpired)
        lArticle.PromoUID = New Guid("aaaaaaaa-bbbb-cccc-dddd-eeeeeeeeeeee")
        Assert.True(lArticle.PromoDurationExpired)
        lArticle.PromoDurationLeft = 30
        Assert.False(lArticle.PromoDurationExpired)
    End Sub

    ''' <summary>
    ''' Loads the written text as a DOM document and returns its root element's name.
    ''' </summary>
    Private Shared Function XDocumentRoot(pXml As String) As String
        Dim lDocument As New XmlDocument
        lDocument.LoadXml(pXml)
        Return lDocument.DocumentElement.Name
    End Function

End Class
