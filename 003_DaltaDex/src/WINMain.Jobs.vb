Imports System.ComponentModel
Imports DaltaDex.ENUMS
Imports Microsoft.Web.WebView2.Core

''' <summary>
''' WINMain and its view-model PBLMainExt: the window creates PBLMainExt(Me) as its DataContext,
''' starts it on Loaded (MainWindowLoadedActions), gives every job a control that calls the job's
''' entry method and handles the cart grid control's events with PBLMainExt's methods.
''' </summary>
Partial Public Class WINMain

#Region "Fields"
    ''' <summary>
    ''' WithEvents lets pvPBLMainExt_PropertyChanged handle the view-model's PropertyChanged through
    ''' a Handles clause. The field is assigned once, in New, and nothing here replaces it, so the
    ''' handler stays attached to that one instance.
    ''' </summary>
    Private WithEvents pvPBLMainExt As PBLMainExt
#End Region

#Region "Properties"
    ''' <summary>
    ''' The window's view-model.
    ''' </summary>
    Public ReadOnly Property PBLMain As PBLMainExt
        Get
            ' Returns the same instance that is the DataContext, so code holding the window
            ' reaches the view-model without casting DataContext.
            Return pvPBLMainExt
        End Get
    End Property
#End Region

#Region "Construction and start (D1)"
    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent, so the named controls already exist when PBLMainExt
        ' receives the window. DataContext is set after the view-model is built, so the XAML
        ' bindings resolve against a finished object rather than Nothing.
        pvPBLMainExt = New PBLMainExt(Me)
        DataContext = pvPBLMainExt
    End Sub

    Private Sub WINMain_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' Start-up work waits for Loaded rather than running in New, so it happens after the
        ' window and its controls are laid out.
        pvPBLMainExt.MainWindowLoadedActions()
    End Sub
#End Region

#Region "Settings and licence (D2, D3)"
    Private Sub RadButtonSettings_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonSettings.Click
        ' Opens the settings work in the view-model. The click passes nothing from the window.
        pvPBLMainExt.ModifySettings()
    End Sub

    Private Sub RadButtonLicense_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonLicense.Click
        ' Licence reading is left entirely to ReadLicenseFile. No file or path is chosen here.
        pvPBLMainExt.ReadLicenseFile()
    End Sub
#End Region

#Region "Screens (D4)"
    ''' <summary>
    ''' A single handler serves all nine screen buttons. The sender is compared by reference with
    ''' each button in turn, and the first match wins.
    ''' </summary>
    Private Sub RadButtonModus_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonModusSearch.Click,
        RadButtonModusShoppingCart.Click, RadButtonModusPrepareOrder.Click, RadButtonModusOrderOverview.Click,
        RadButtonModusDocuments.Click, RadButtonModusPriceLists.Click, RadButtonModusBatteries.Click,
        RadButtonModusInformex.Click, RadButtonModusYQService.Click

        ' A sender matched by no branch below, including RadButtonModusSearch itself, falls to
        ' Search. So a button added to the Handles list but not to this chain silently opens the
        ' search screen.
        Dim lContentModus As TContentModusEnum

        If sender Is RadButtonModusShoppingCart Then
            lContentModus = TContentModusEnum.ShoppingCart
        ElseIf sender Is RadButtonModusPrepareOrder Then
            lContentModus = TContentModusEnum.PrepareOrder
        ElseIf sender Is RadButtonModusOrderOverview Then
            lContentModus = TContentModusEnum.OrderOverview
        ElseIf sender Is RadButtonModusDocuments Then
            lContentModus = TContentModusEnum.Documents
        ElseIf sender Is RadButtonModusPriceLists Then
            lContentModus = TContentModusEnum.PriceLists
        ElseIf sender Is RadButtonModusBatteries Then
            lContentModus = TContentModusEnum.Batteries
        ElseIf sender Is RadButtonModusInformex Then
            lContentModus = TContentModusEnum.Informex
        ElseIf sender Is RadButtonModusYQService Then
            lContentModus = TContentModusEnum.YQService
        Else
            lContentModus = TContentModusEnum.Search
        End If
        ' Each click makes exactly one OpenModus call, with the chosen enum value.
        pvPBLMainExt.OpenModus(lContentModus)
    End Sub
#End Region

#Region "Shopping carts (D5)"
    Private Sub RadButtonSelectShoppingCart_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonSelectShoppingCart.Click
        ' Picking a cart to activate happens inside the view-model. No list selection is read
        ' here, unlike the buttons below.
        pvPBLMainExt.SelectShoppingCartToActivate()
    End Sub

    Private Sub RadButtonCreateShoppingCart_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonCreateShoppingCart.Click
        ' Creating a cart takes no argument from the window.
        pvPBLMainExt.CreateShoppingCart()
    End Sub

    Private Sub RadButtonActivateShoppingCart_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonActivateShoppingCart.Click
        ' TryCast gives Nothing when no cart is selected or the selected item is not a
        ' TShoppingCartType. The click then does nothing.
        Dim lTShoppingCart = TryCast(ListBoxShoppingCarts.SelectedItem, TShoppingCartType)
        If lTShoppingCart IsNot Nothing Then
            pvPBLMainExt.ActivateShoppingCart(lTShoppingCart)
        End If
    End Sub

    Private Sub RadButtonDeleteShoppingCart_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonDeleteShoppingCart.Click
        ' The same selection guard applies here, so deleting with an empty selection is a no-op
        ' rather than an error.
        Dim lTShoppingCart = TryCast(ListBoxShoppingCarts.SelectedItem, TShoppingCartType)
        If lTShoppingCart IsNot Nothing Then
            pvPBLMainExt.DeleteShoppingCart(lTShoppingCart)
        End If
    End Sub

    Private Sub RadButtonFindArticlesByCarOfShoppingCart_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonFindArticlesByCarOfShoppingCart.Click
        ' Guarded like the other cart buttons, so with no selected cart neither the screen switch
        ' nor the search happens.
        Dim lTShoppingCart = TryCast(ListBoxShoppingCarts.SelectedItem, TShoppingCartType)
        If lTShoppingCart IsNot Nothing Then
            ' The search screen is opened first: activating the cart there fills the search with
            ' its car.
            pvPBLMainExt.OpenModus(TContentModusEnum.Search)
            pvPBLMainExt.FindArticlesByCarOfShoppingCart(lTShoppingCart)
        End If
    End Sub
#End Region

#Region "Search and add articles (D6, D13)"
    ''' <summary>
    ''' The brand lists of the search and order overview screens are loaded when first opened.
    ''' </summary>
    Private Sub ComboBoxBrand_DropDownOpened(sender As Object, e As EventArgs) Handles RadComboBoxBrand.DropDownOpened, ComboBoxOrderFilterBrand.DropDownOpened
        ' Only Nothing triggers a load. An already loaded but empty TBrandCollobs is not fetched
        ' again, and because both drop-downs test the same property, after either has loaded it
        ' the other's opening loads nothing.
        If pvPBLMainExt.TBrandCollobs Is Nothing Then
            pvPBLMainExt.GetAllBrands()
        End If
    End Sub

    Private Sub RadComboBoxInformexBrand_DropDownOpened(sender As Object, e As EventArgs) Handles RadComboBoxInformexBrand.DropDownOpened
        ' Unlike the brand check, an empty list also triggers a load. Each opening therefore
        ' retries as long as GetInformexBrandsAndModels leaves the collection empty.
        If pvPBLMainExt.TInformexBrandCollObs Is Nothing OrElse pvPBLMainExt.TInformexBrandCollObs.Count = 0 Then
            pvPBLMainExt.GetInformexBrandsAndModels()
        End If
    End Sub

    Private Sub RadButtonAddArticleBySearchedArticleNumber_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonAddArticleBySearchedArticleNumber.Click
        ' No argument is passed, so the article number to add must come from PBLMainExt's own
        ' state.
        pvPBLMainExt.AddArticleBySearchedArticleNumber()
    End Sub

    Private Sub RadButtonSearchByVIN_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonSearchByVIN.Click
        ' The VIN reaches the search only through the view-model's state, since nothing is read
        ' from the window here.
        pvPBLMainExt.FindArticlesByVIN()
    End Sub

    Private Sub RadButtonSearchByModel_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonSearchByModel.Click
        ' The model search likewise gets no argument from the click.
        pvPBLMainExt.FindArticlesByMmt()
    End Sub
#End Region

#Region "Cart: prices, images, export, references, price requests (D7, D10, D11, D12, D22)"
    Private Sub RadButtonRecalculatePrices_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonRecalculatePrices.Click
        ' True is passed on every click; what it selects is decided inside
        ' RecalculatePricesOfShoppingCart.
        pvPBLMainExt.RecalculatePricesOfShoppingCart(True)
    End Sub

    Private Sub RadButtonAddImages_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonAddImages.Click
        ' Image selection and attaching both happen in the view-model.
        pvPBLMainExt.AddImagesToTshoppingCartActive()
    End Sub

    Private Sub RadButtonDeleteImage_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonDeleteImage.Click
        ' The images in the list are raw Byte arrays, and the selected array instance itself is
        ' passed on. With nothing selected, TryCast gives Nothing and no delete is asked for.
        Dim lImage = TryCast(ListBoxImages.SelectedItem, Byte())
        If lImage IsNot Nothing Then
            pvPBLMainExt.DeleteImageFromTShoppingCartActive(lImage)
        End If
    End Sub

    Private Sub RadButtonExportShoppingCartPrices_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonExportShoppingCartPrices.Click
        ' Export of the cart prices needs no argument from the window.
        pvPBLMainExt.ExportShoppingCartPrices()
    End Sub

    Private Sub RadButtonStartEditReference_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonStartEditReference.Click
        ' The reference editing buttons map one-to-one to start, cancel and save. Nothing here
        ' stops Save from being clicked without a prior Start.
        pvPBLMainExt.StartEditReference()
    End Sub

    Private Sub RadButtonCancelEditReference_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonCancelEditReference.Click
        pvPBLMainExt.CancelEditReference()
    End Sub

    Private Sub RadButtonSaveReference_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonSaveReference.Click
        pvPBLMainExt.SaveReference()
    End Sub

    Private Sub RadButtonStartEditWACSReference_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonStartEditWACSReference.Click
        ' The WACS reference buttons follow the same three-step pattern as the reference buttons
        ' above, each handled by its own method.
        pvPBLMainExt.StartEditWACSReference()
    End Sub

    Private Sub RadButtonCancelEditWACSReference_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonCancelEditWACSReference.Click
        pvPBLMainExt.CancelEditWACSReference()
    End Sub

    Private Sub RadButtonSaveWACSReference_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonSaveWACSReference.Click
        pvPBLMainExt.SaveWACSReference()
    End Sub

    Private Sub RadButtonDownloadPriceRequestTemplate_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonDownloadPriceRequestTemplate.Click
        ' The four price-request buttons are independent calls. Nothing in the window enforces an
        ' order among download, choose file, send and add to cart.
        pvPBLMainExt.DownloadPriceRequestTemplate()
    End Sub

    Private Sub RadButtonSelectPriceRequestFilePath_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonSelectPriceRequestFilePath.Click
        pvPBLMainExt.SelectPriceRequestFilePath()
    End Sub

    Private Sub RadButtonSendPriceRequest_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonSendPriceRequest.Click
        pvPBLMainExt.SendPriceRequest()
    End Sub

    Private Sub RadButtonAddPriceRequestToCart_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonAddPriceRequestToCart.Click
        pvPBLMainExt.AddPriceRequestToCart()
    End Sub
#End Region

#Region "Catalogue, YQService (D14)"
    Private Sub RadButtonListCategories_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonListCategories.Click
        ' Listing categories is the first step of the catalogue path; the selection below then
        ' feeds the later calls.
        pvPBLMainExt.ListCategories()
    End Sub

    Private Sub TreeViewCategories_SelectedItemChanged(sender As Object, e As RoutedPropertyChangedEventArgs(Of Object)) Handles TreeViewCategories.SelectedItemChanged
        ' The selected category is stored on the view-model. It becomes Nothing when the selection
        ' is cleared or is not a YQService.TRowType. ListUnits takes no argument, so the chosen
        ' category reaches the view-model only through this property.
        pvPBLMainExt.TRowCategorySelected = TryCast(e.NewValue, YQService.TRowType)
    End Sub

    Private Sub RadButtonListUnits_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonListUnits.Click
        pvPBLMainExt.ListUnits()
    End Sub

    Private Sub RadButtonListDetailCollObsByUnit_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonListDetailCollObsByUnit.Click
        ' The unit whose details are listed is not passed here, so it is taken from the
        ' view-model's state.
        pvPBLMainExt.ListDetailCollObsByUnit()
    End Sub

    Private Sub RadButtonAddYQServiceDetailToShoppingCart_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonAddYQServiceDetailToShoppingCart.Click
        ' Only a selected detail row that is a YQService.TRowType is added. An empty grid
        ' selection skips the call.
        Dim lTRow = TryCast(DataGridUnitDetails.SelectedItem, YQService.TRowType)
        If lTRow IsNot Nothing Then
            pvPBLMainExt.AddYQServiceDetailToShoppingCart(lTRow)
        End If
    End Sub

    Private Sub RadButtonPrintYQService_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonPrintYQService.Click
        ' Printing of the YQService view is done in the view-model.
        pvPBLMainExt.PrintYQService()
    End Sub
#End Region

#Region "Informex (D15)"
    Private Sub RadButtonPrintInformex_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonPrintInformex.Click
        ' Same as above for the Informex view.
        pvPBLMainExt.PrintInformex()
    End Sub
#End Region

#Region "Batteries (D17)"
    Private Sub RadButtonAddYuasaArticleToShoppingCart_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonAddYuasaArticleToShoppingCart.Click
        ' Whitespace-only input is ignored and the part number is trimmed. The web message path
        ' below applies the same rule, so both routes give AddYuasaArticleToShoppingCart a value
        ' in the same form.
        If Not String.IsNullOrWhiteSpace(TextBoxYuasaPartNumber.Text) Then
            pvPBLMainExt.AddYuasaArticleToShoppingCart(TextBoxYuasaPartNumber.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' The batteries page posts the part number of the battery chosen.
    ''' </summary>
    Private Sub WebView2Batteries_WebMessageReceived(sender As Object, e As CoreWebView2WebMessageReceivedEventArgs) Handles WebView2Batteries.WebMessageReceived
        ' The page's message is taken as a string.
        Dim lPartNumber As String = e.TryGetWebMessageAsString()
        ' A blank or whitespace message adds nothing.
        If Not String.IsNullOrWhiteSpace(lPartNumber) Then
            pvPBLMainExt.AddYuasaArticleToShoppingCart(lPartNumber.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Shows the batteries page once PBLMainExt loaded it: an address is opened, a page source is
    ''' shown as it is.
    ''' </summary>
    Private Async Sub pvPBLMainExt_PropertyChanged(sender As Object, e As PropertyChangedEventArgs) Handles pvPBLMainExt.PropertyChanged
        ' Only the WebPageSourceBatteries change is acted on. A blank value leaves the page that
        ' is currently shown.
        If e.PropertyName = "WebPageSourceBatteries" AndAlso Not String.IsNullOrWhiteSpace(pvPBLMainExt.WebPageSourceBatteries) Then
            Dim lUri As Uri = Nothing
            ' A value that parses as an absolute URI is navigated to. Anything else, such as
            ' markup beginning with "<html>", fails TryCreate and takes the string branch.
            If Uri.TryCreate(pvPBLMainExt.WebPageSourceBatteries, UriKind.Absolute, lUri) Then
                WebView2Batteries.Source = lUri
            Else
                ' NavigateToString needs an initialized CoreWebView2, which setting Source does
                ' not, so only this branch awaits it. Because the handler is Async Sub, the
                ' raising code continues before the page is shown, and exceptions surface on the
                ' UI context rather than in PBLMainExt.
                Await WebView2Batteries.EnsureCoreWebView2Async()
                WebView2Batteries.NavigateToString(pvPBLMainExt.WebPageSourceBatteries)
            End If
        End If
    End Sub
#End Region

#Region "Documents (D18)"
    Private Sub RadButtonGetRelDocarCollObs_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonGetRelDocarCollObs.Click
        ' Fetches the document list; selecting an entry below then loads one document.
        pvPBLMainExt.GetRelDocarCollObs()
    End Sub

    Private Sub RadListBoxDocuments_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles RadListBoxDocuments.SelectionChanged
        ' Each new selection loads its document. A cleared selection gives Nothing and nothing is
        ' fetched.
        Dim lTRELDOCAR = TryCast(RadListBoxDocuments.SelectedItem, LyREL_TYPES.EXT.TRELDOCARExt)
        If lTRELDOCAR IsNot Nothing Then
            pvPBLMainExt.GetRelDocarDocument(lTRELDOCAR)
        End If
    End Sub

    Private Sub RadButtonSaveTRELDOCAR_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonSaveTRELDOCAR.Click
        ' Saves the document currently selected, the same item that SelectionChanged handed to
        ' GetRelDocarDocument.
        Dim lTRELDOCAR = TryCast(RadListBoxDocuments.SelectedItem, LyREL_TYPES.EXT.TRELDOCARExt)
        If lTRELDOCAR IsNot Nothing Then
            pvPBLMainExt.SaveTRELDOCAR(lTRELDOCAR)
        End If
    End Sub
#End Region

#Region "Order overview and order (D19, D20)"
    Private Sub RadButtonRefreshOrderCollObsByDate_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonRefreshOrderCollObsByDate.Click
        ' The three refresh buttons each filter the orders a different way. Their filter values
        ' are not passed, so they come from the view-model's state.
        pvPBLMainExt.RefreshOrderCollObsByDate()
    End Sub

    Private Sub RadButtonRefreshOrderCollObsByWACSReference_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonRefreshOrderCollObsByWACSReference.Click
        pvPBLMainExt.RefreshOrderCollObsByWACSReference()
    End Sub

    Private Sub RadButtonRefreshOrderCollObsByArticleName_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonRefreshOrderCollObsByArticleName.Click
        pvPBLMainExt.RefreshOrderCollObsByArticleName()
    End Sub

    Private Sub ListViewOrders_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles ListViewOrders.SelectionChanged
        ' The selected order is not passed to GetCompleteOrderAndDetailInformation, which takes no
        ' argument. A cleared selection skips the call.
        If ListViewOrders.SelectedItem IsNot Nothing Then
            pvPBLMainExt.GetCompleteOrderAndDetailInformation()
        End If
    End Sub

    Private Sub RadButtonPlaceOrder_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonPlaceOrder.Click
        ' Placing the order works on the view-model's state; the window passes nothing.
        pvPBLMainExt.PlaceOrder()
    End Sub
#End Region

#Region "Price lists (D21)"
    Private Sub RadButtonDownloadPriceList_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonDownloadPriceList.Click
        ' Only a selected TPricelistInfoUIType is downloaded. With no selection the click does
        ' nothing.
        Dim lTPricelistInfoUI = TryCast(ListViewPriceLists.SelectedItem, TPricelistInfoUIType)
        If lTPricelistInfoUI IsNot Nothing Then
            pvPBLMainExt.DownloadPriceList(lTPricelistInfoUI)
        End If
    End Sub
#End Region

#Region "News and version (D23)"
    Private Sub RadButtonCheckForNewVersion_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonCheckForNewVersion.Click
        ' Checking for a new version is left entirely to the view-model.
        pvPBLMainExt.CheckForNewVersion()
    End Sub

    Private Sub RadButtonGetNews_Click(sender As Object, e As RoutedEventArgs) Handles RadButtonGetNews.Click
        ' Fetching news likewise takes no argument.
        pvPBLMainExt.GetNews()
    End Sub
#End Region

#Region "Cart grid control events (D8, D10, D25)"
    ''' <summary>
    ''' One handler serves all three grid controls. ByRef matches the controls' event signatures,
    ''' though nothing here writes back to e.
    ''' </summary>
    Private Sub UCRadGridViewShoppingCartItems_SwapWithAlternative(sender As Object, ByRef e As TSwapWithAlternativeEventArgs) Handles UCRadGridViewShoppingCartItems.SwapWithAlternative,
        UCRadGridViewShoppingCartItems2.SwapWithAlternative, UCRadGridViewShoppingCartItemsOrderOverview.SwapWithAlternative
        ' The alternative article comes first, then the line whose article it replaces.
        pvPBLMainExt.SwapWithAlternative(e.TArticle, e.TShoppingCartItem)
    End Sub

    Private Sub UCRadGridViewShoppingCartItems_ShoppingCartItemCollObsDelete(sender As Object, ByRef e As TShoppingCartItemCollObsDeleteEventArgs) Handles UCRadGridViewShoppingCartItems.ShoppingCartItemCollObsDelete,
        UCRadGridViewShoppingCartItems2.ShoppingCartItemCollObsDelete, UCRadGridViewShoppingCartItemsOrderOverview.ShoppingCartItemCollObsDelete
        ' The whole collection the control filled is passed on, so several lines are deleted in
        ' one call.
        pvPBLMainExt.DeleteItemCollObsFromTShoppingCartActive(e.TShoppingCartItemCollObs)
    End Sub

    Private Sub UCRadGridViewShoppingCartItems_ShoppingCartItemQuantityChanged(sender As Object, ByRef e As TShoppingCartItemQuantityChangedEventArgs) Handles UCRadGridViewShoppingCartItems.ShoppingCartItemQuantityChanged,
        UCRadGridViewShoppingCartItems2.ShoppingCartItemQuantityChanged, UCRadGridViewShoppingCartItemsOrderOverview.ShoppingCartItemQuantityChanged
        ' Both quantities are forwarded with the line, so the view-model receives the change and
        ' not only its result.
        pvPBLMainExt.TShoppingCartActiveItemQuantityChanged(e.TShoppingCartItem, e.OldQuantity, e.NewQuantity)
    End Sub

    Private Sub UCRadGridViewShoppingCartItems_ShowImageOfArticle(sender As Object, ByRef e As TArticleEventArgs) Handles UCRadGridViewShoppingCartItems.ShowImageOfArticle,
        UCRadGridViewShoppingCartItems2.ShowImageOfArticle, UCRadGridViewShoppingCartItemsOrderOverview.ShowImageOfArticle
        ' Only the article is passed, not the grid line it came from.
        pvPBLMainExt.GetImageOfSelectedArticle(e.TArticle)
    End Sub

    Private Sub UCRadGridViewShoppingCartItems_ShoppingCartItemCheckPromo(sender As Object, ByRef e As TShoppingCartItemCheckPromoEventArgs) Handles UCRadGridViewShoppingCartItems.ShoppingCartItemCheckPromo,
        UCRadGridViewShoppingCartItems2.ShoppingCartItemCheckPromo, UCRadGridViewShoppingCartItemsOrderOverview.ShoppingCartItemCheckPromo
        ' The promo check is forwarded with just the line; no quantity travels with it.
        pvPBLMainExt.TShoppingCartActiveItemPromoMaxQuantityChanged(e.TShoppingCartItem)
    End Sub

    Private Sub UCRadGridViewShoppingCartItems_ShoppingCartDescriptionChanged(sender As Object) Handles UCRadGridViewShoppingCartItems.ShoppingCartDescriptionChanged,
        UCRadGridViewShoppingCartItems2.ShoppingCartDescriptionChanged, UCRadGridViewShoppingCartItemsOrderOverview.ShoppingCartDescriptionChanged
        ' The event carries no cart or line. XmlTShoppingCartCollObsWrite takes no argument, so
        ' which description changed is not passed on.
        pvPBLMainExt.XmlTShoppingCartCollObsWrite()
    End Sub
#End Region

End Class
