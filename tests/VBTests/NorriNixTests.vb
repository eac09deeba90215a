Imports NorriNix.EXT
Imports NorriNix.TYPES
Imports Xunit

''' <summary>
''' 002_NorriNix: invoice header, price info, error catalogue, rights.
''' </summary>
Public Class NorriNixTests

    ''' <summary>
    ''' Fills fields that only some struct versions carry: the user, the Peppol fields, the start
    ''' period and fldDummy_53. Each round trip below then shows which fields a version keeps.
    ''' </summary>
    Private Shared Function NewHeader() As TINVINVHD2Ext
        Dim lHeader As New TINVINVHD2Ext
        lHeader.Clear()
        lHeader.fldInvoiceId = 7
        lHeader.fldInvoiceNr = "2024-0007"
        ' Status 2 shows as "Paid" and type 1 as "Credit note".
        lHeader.fldTBL_INVST00 = 2
        lHeader.fldTBL_INVTY00 = 1
        lHeader.fldTotalExclVat = 100D
        lHeader.fldTotalDiscount = 5D
        ' 10 sets bits 2 and 8, so copies report mailed and exported but not printed or published.
        lHeader.fldFlagSet1 = 10
        lHeader.fldUserId = 42
        lHeader.fldPeppolId = New Guid("11111111-2222-3333-4444-555555555555")
        lHeader.fldPeppolStatus = "SENT"
        lHeader.fldINVStartPeriodDt = New Date(2024, 1, 1)
        lHeader.fldDummy_53 = "x"
        Return lHeader
    End Function

    ' Status and type text, and the four flags of fldFlagSet1 (bits 1, 2, 4, 8).
    <Fact>
    Public Sub InvoiceHeaderShowsStatusTypeAndFlags()
        Dim lHeader As TINVINVHD2Ext = NewHeader()
        ' 5 sets bits 1 and 4, giving printed and published, while mailed and exported stay false.
        lHeader.fldFlagSet1 = 5

        Assert.Equal("Paid", lHeader.InvoiceStatus)
        Assert.Equal("Credit note", lHeader.InvoiceType)
        Assert.True(lHeader.IsPrinted)
        Assert.False(lHeader.IsMailed)
        Assert.True(lHeader.IsPublished)
        Assert.False(lHeader.IsExported)
    End Sub

    ' FillStruct then FillType, per struct version: what a version does not carry is reset.
    <Fact>
    Public Sub UnversionedStructResetsUserAndPeppol()
        Dim lCopy As New TINVINVHD2Ext
        ' The unversioned struct keeps the id, number, totals and flag set. The user id comes back
        ' as 0, the Peppol id as Guid.Empty and both strings as empty.
        lCopy.FillType(NewHeader().FillStruct())

        Assert.Equal(7L, lCopy.fldInvoiceId)
        Assert.Equal("2024-0007", lCopy.fldInvoiceNr)
        Assert.Equal(100D, lCopy.fldTotalExclVat)
        Assert.True(lCopy.IsMailed)
        Assert.Equal(0L, lCopy.fldUserId)
        Assert.Equal(Guid.Empty, lCopy.fldPeppolId)
        Assert.Equal("", lCopy.fldPeppolStatus)
        Assert.Equal("", lCopy.fldDummy_53)
    End Sub

    <Fact>
    Public Sub V1StructKeepsUserAndResetsPeppol()
        Dim lCopy As New TINVINVHD2Ext
        ' V1 adds the user id to what the unversioned struct carries, but still has no Peppol
        ' fields.
        lCopy.FillType_V1(NewHeader().FillStruct_V1())

        Assert.Equal(42L, lCopy.fldUserId)
        Assert.Equal(Guid.Empty, lCopy.fldPeppolId)
        Assert.Equal("Credit note", lCopy.InvoiceType)
    End Sub

    <Fact>
    Public Sub V2StructKeepsPeppolAndResetsStartPeriod()
        Dim lCopy As New TINVINVHD2Ext
        ' The start date is set beforehand so the test proves FillType_V2 overwrites it with
        ' Date.MinValue rather than leaving the old value.
        lCopy.fldINVStartPeriodDt = New Date(2020, 5, 5)
        lCopy.FillType_V2(NewHeader().FillStruct_V2())

        Assert.Equal("SENT", lCopy.fldPeppolStatus)
        Assert.Equal(Date.MinValue, lCopy.fldINVStartPeriodDt)
        Assert.Equal("x", lCopy.fldDummy_53)
    End Sub

    <Fact>
    Public Sub V3StructKeepsEveryField()
        Dim lCopy As New TINVINVHD2Ext
        ' V3 also carries the start period and the Peppol id, so every field NewHeader set comes
        ' back.
        lCopy.FillType_V3(NewHeader().FillStruct_V3())

        Assert.Equal(New Date(2024, 1, 1), lCopy.fldINVStartPeriodDt)
        Assert.Equal(New Guid("11111111-2222-3333-4444-555555555555"), lCopy.fldPeppolId)
        Assert.Equal(5D, lCopy.fldTotalDiscount)
        Assert.Equal("x", lCopy.fldDummy_53)
    End Sub

    ' Each late-bound pair fills the caller's struct of its own version and reads it back as its
    ' typed twin does.
    <Fact>
    Public Sub ThriftPairsFillAndReadTheCallersStructOfEachVersion()
        Dim lCopy As New TINVINVHD2Ext
        ' The struct is held as Object. Each Thrift fill method writes into the instance passed in
        ' rather than returning a new one.
        Dim lStruct As Object = New NorriNix.STRUCT.TINVINVHD2Struct
        NewHeader().FillStructThrift(lStruct)
        ' Reading the flag set from the caller's own struct shows it was filled in place.
        Assert.Equal(10L, CType(lStruct, NorriNix.STRUCT.TINVINVHD2Struct).fldFlagSet1)
        ' lCopy is reused for all four versions, so each read must overwrite what the previous one
        ' left. The V1 read below clears the "x" this read set.
        lCopy.FillTypeThrift(lStruct)
        Assert.Equal({"2024-0007", "x", ""}, {lCopy.fldInvoiceNr, lCopy.fldDummy_53, lCopy.fldPeppolStatus})
        Assert.Equal(0L, lCopy.fldUserId)

        lStruct = New NorriNix.STRUCT.TINVINVHD2Struct_V1
        NewHeader().FillStructThrift_V1(lStruct)
        lCopy.FillTypeThrift_V1(lStruct)
        Assert.Equal(42L, lCopy.fldUserId)
        Assert.Equal({"", ""}, {lCopy.fldDummy_53, lCopy.fldPeppolStatus})

        lStruct = New NorriNix.STRUCT.TINVINVHD2Struct_V2
        NewHeader().FillStructThrift_V2(lStruct)
        lCopy.FillTypeThrift_V2(lStruct)
        Assert.Equal({"SENT", "x"}, {lCopy.fldPeppolStatus, lCopy.fldDummy_53})
        ' V2 carries the Peppol status and fldDummy_53 but no start period, which comes back as
        ' Date.MinValue.
        Assert.Equal(Date.MinValue, lCopy.fldINVStartPeriodDt)

        lStruct = New NorriNix.STRUCT.TINVINVHD2Struct_V3
        NewHeader().FillStructThrift_V3(lStruct)
        lCopy.FillTypeThrift_V3(lStruct)
        Assert.Equal(New Date(2024, 1, 1), lCopy.fldINVStartPeriodDt)
        ' IsExported comes from bit 8 of the flag set 10, so the V3 read also carries the flags.
        Assert.True(lCopy.IsExported)
    End Sub

    Private Shared Function NewPriceInfo(ByVal pName As String) As TINVArticlePriceInfoType
        Dim lInfo As New TINVArticlePriceInfoType
        lInfo.Clear()
        lInfo.flxArticleName = pName
        lInfo.flxGrossPrice = 10D
        lInfo.flxGrossPriceInclVat = 12.1D
        lInfo.flxNetPrice = 8D
        lInfo.flxPromoUID = New Guid("aaaaaaaa-bbbb-cccc-dddd-eeeeeeeeeeee")
        lInfo.flxPromoPrice = 7D
        lInfo.flxTARTArtic.fldName = pName
        Return lInfo
    End Function

    ' Price info to its struct, with its alternatives one level deep.
    <Fact>
    Public Sub PriceInfoGoesToItsStructWithAlternatives()
        Dim lInfo As TINVArticlePriceInfoType = NewPriceInfo("A1")
        lInfo.flxTINVArticlePriceInfoCollObsAlternatives.Add(NewPriceInfo("ALT1"))
        lInfo.flxTINVArticlePriceInfoCollObsAlternatives.Add(NewPriceInfo("ALT2"))

        ' FillStruct turns the alternatives collection into an array, keeping the order in which
        ' they were added.
        Dim lStruct As NorriNix.STRUCT.TYPES.TINVArticlePriceInfoStruct = lInfo.FillStruct()

        Assert.Equal("A1", lStruct.flxArticleName)
        Assert.Equal(12.1D, lStruct.flxGrossPriceInclVat)
        ' The nested article goes into the price struct's V1 article struct.
        Assert.Equal("A1", lStruct.flxTARTARTICStruct_V1.fldName)
        Assert.Equal(2, lStruct.flxTINVArticlePriceInfoAlternativesStructColl.Length)
        Assert.Equal("ALT2", lStruct.flxTINVArticlePriceInfoAlternativesStructColl(1).flxArticleName)

        ' A cleared instance sends no minimum order quantity or multiply flag of its earlier use.
        lInfo.flxMinimumOrderQuantity = 5D
        lInfo.flxMultiply = True
        ' Clear must reset both fields set just above, or the second FillStruct would still send 5
        ' and True.
        lInfo.Clear()
        Dim lCleared As NorriNix.STRUCT.TYPES.TINVArticlePriceInfoStruct = lInfo.FillStruct()
        Assert.Equal(0D, lCleared.flxMinimumOrderQuantity)
        Assert.False(lCleared.flxMultiply)
    End Sub

    <Fact>
    Public Sub V2PriceInfoCarriesPromoCodeAndImageUri()
        Dim lWithImage As TINVArticlePriceInfoType = NewPriceInfo("A1")
        lWithImage.flxTARTArtic.ImageUri = New Uri("http://127.0.0.1:8080/img/a1.png")
        Dim lColl As New TINVArticlePriceInfoCollObsType
        lColl.flxAlternativesRequestUid = "R1"
        lColl.Add(lWithImage)
        lColl.Add(NewPriceInfo("A2"))

        ' The V2 collection struct carries the collection's request UID and one price struct per
        ' item, in order.
        Dim lStruct As NorriNix.STRUCT.TYPES.TINVArticlePriceInfoCollStruct_V2 = lColl.FillStruct_V2()

        Assert.Equal("R1", lStruct.flxAlternativesRequestUid)
        Assert.Equal("http://127.0.0.1:8080/img/a1.png", lStruct.flxTINVArticlePriceInfoStructColl(0).flxImageUri)
        ' An item without an image gets an empty string, not Nothing, in the image URI field.
        Assert.Equal("", lStruct.flxTINVArticlePriceInfoStructColl(1).flxImageUri)
        ' The promo code is the PromoUID in the lowercase, hyphenated text form that Guid.ToString
        ' gives by default.
        Assert.Equal("aaaaaaaa-bbbb-cccc-dddd-eeeeeeeeeeee", lStruct.flxTINVArticlePriceInfoStructColl(0).flxPromoCode)
        Assert.Equal(7D, lStruct.flxTINVArticlePriceInfoStructColl(0).flxPromoPrice)
        ' Assert.Empty also fails on Nothing, so the alternatives array must exist even though
        ' none were added.
        Assert.Empty(lStruct.flxTINVArticlePriceInfoStructColl(0).flxTINVArticlePriceInfoAlternativesStructColl)
    End Sub

    <Fact>
    Public Sub PricingGroupInfoGoesToItsStruct()
        Dim lInfo As New TINVPricingGroupInfoType
        lInfo.Clear()
        lInfo.Brand = "BR"
        lInfo.ArticleInput = "123"
        lInfo.CalculatedPrice = 9.5D
        lInfo.TARTArtic.fldName = "BR-123"

        ' The pricing group info fills its V1 struct directly, including the nested article
        ' struct.
        Dim lStruct As NorriNix.STRUCT.TYPES.TBINVPricingGroupInfoSLTStruct_V1 = lInfo.FillTBINVPricingGroupInfoSLTStruct_V1()

        Assert.Equal("BR", lStruct.Brand)
        Assert.Equal("123", lStruct.ArticleInput)
        Assert.Equal(9.5D, lStruct.CalculatedPrice)
        Assert.Equal("BR-123", lStruct.TARTARTICStruct.fldName)
    End Sub

    ' An error code's description and help; the UnknownError entry is registered.
    <Fact>
    Public Sub ErrorCatalogueGivesDescriptionAndHelp()
        Dim lErrors As New NorriNix.TINVErrorHandling.ErrorDescription

        ' The indexer throws KeyNotFoundException for an unregistered code, so the lookup alone
        ' checks that the code is present.
        Dim lInfo = lErrors.ErrorHandlerDict(NorriNix.TINVErrorHandling.PBLLinkCustomerToSupplierPricesExt.ActivateOrder.NoOrderDetailLines)
        Assert.Equal("No order detail lines.", lInfo.ErrorDescription)
        Assert.Equal("Add order lines before the order can be activated.", lInfo.Help)

        Dim lUnknown = lErrors.ErrorHandlerDict(NorriNix.TINVErrorHandling.BINVPricingGroupInfoSLA.CalculateArticlePrice.UnknownError)
        Assert.Equal("UnknownError when calculating price", lUnknown.ErrorDescription)
        ' 27 is the total number of codes in the catalogue. Adding one means updating this count.
        Assert.Equal(27, lErrors.ErrorHandlerDict.Count)
    End Sub

    ' The six invoice rights, keyed by the constants the screens check.
    <Fact>
    Public Sub InvoiceRightsAreRegisteredUnderTheirKeys()
        Dim lRights As New TINVSecurityDescriptionType

        Assert.Equal(6, lRights.SecurityInfoDict.Count)
        ' Rights are looked up by the constants and carry both a text code and a numeric id.
        Assert.Equal("INV_RGT_CANPRINTCFG", lRights.SecurityInfoDict(NorriNix.TYPES.TCDINVSecurity.PL.MNMInvoiceOverview.CanManagePrinter).RightCd)
        Assert.Equal(101, lRights.SecurityInfoDict(NorriNix.TYPES.TCDINVSecurity.PL.MNMCategoryPriceGroups.CanEdit).RightId)
    End Sub

End Class
