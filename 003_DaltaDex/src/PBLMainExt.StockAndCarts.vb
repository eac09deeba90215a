' Manages the shopping carts held in TShoppingCartCollObs: it creates a cart from a typed
' reference or from a selection dialog, activates one cart, deletes one, and fetches stock figures
' for the active cart's articles from a Thrift HTTP service. ActivateShoppingCart is the hub. Both
' creation paths end in it, and it flags exactly one cart active, saves the collection with
' XmlTShoppingCartCollObsWrite, and recalculates prices. It then starts GetStockInformation on a
' background task and switches the content mode. Every method returns a Short: 0 for success, -100
' for failed validation or a cancelled dialog, and -1 after an exception is logged to TLogCollObs.
' Option Compare Text makes the = operator on strings ignore case here, but the collection
' Contains calls still use default equality.
Option Compare Text

Imports System.Collections.ObjectModel
Imports System.Windows
Imports System.Windows.Input

Imports LyBAS01W.LyMTR_BaspraWS
Imports LyBAS01W.LyRPT_BaspraWS
Imports Telerik.Windows.Controls
Imports System.Threading
Imports System.Windows.Threading
Imports Telerik.Windows.Controls.GridView
Imports LyREL00T.Thrift.Utils
Imports LyREL00T.Thrift
Imports LyART02T.Thrift.Utils
Imports LyART02T.Thrift
Imports DaltaDex.ENUMS
Imports Thrift
Imports Thrift.Protocol
Imports Thrift.Transport
Imports System.Windows.Media.Media3D
Imports LyINV00T.Thrift.Utils
Imports LyINV00T.Thrift
Imports LyTRF03C_WMSExternal
Imports DaltaDex.EXT

Partial Public Class PBLMainExt
    Inherits PBLMainBase

#Region "Aangepast 19-06-2016: TShoppingCart"

    'Validatie
    Private Function GetStockInformation(pArticleNames As ObservableCollection(Of String)) As Short
        ' Position marker advanced step by step and written to TLog.Position, so a logged
        ' exception shows the last step reached.
        Dim myMethodName As String = "?.?"

        ' Starts at 0 and is overwritten for each article, so the value returned reflects the last
        ' article queried, or -1 if any exception escapes to the outer handler.
        Dim myRes As Short

        ' Declared outside the Try so the Finally block can dispose whatever was created before a
        ' failure.
        Dim myTHttpClient As THttpClient = Nothing
        Dim myProtocol As TProtocol = Nothing
        Dim myClient As BTRF03ServiceSL.Client = Nothing

        Try

            myMethodName = "1.0"
            Dim pTWMSStockInformationStruct As New TWMSStockInformationStruct_V2

            myMethodName = "1.1"
            ' Builds its own HTTP transport and binary protocol, separate from Me.Thrift03Client,
            ' which DeleteShoppingCart uses. All three objects are disposed in Finally.
            myTHttpClient = New THttpClient(New Uri(Thrift03HttpClientUri))
            myProtocol = New TBinaryProtocol(myTHttpClient)

            ' The transport is opened before the client is built on it, and before any service
            ' call.
            myTHttpClient.Open()
            myClient = New BTRF03ServiceSL.Client(myProtocol)

            myMethodName = "1.2"
            Dim ReturnMessage As String = String.Empty
            ' One service call per name. A failure for one article is logged inside the loop, and
            ' the loop moves on to the next name.
            For Each xArticleName In pArticleNames

                myMethodName = "1.3"
                Try
                    pTWMSStockInformationStruct = myClient.WMS01_GetStockInformationByArticleName_V3(Me.TRELCompa.fldRELUid, xArticleName)
                    myRes = pTWMSStockInformationStruct.TGLBReturn.ReturnCode
                    ReturnMessage = pTWMSStockInformationStruct.TGLBReturn.Message
                    ' Records each queried name once in RequestSupplierStockArticleCollObs; names
                    ' already present are left alone.
                    If RequestSupplierStockArticleCollObs.Contains(xArticleName) Then

                    Else
                        RequestSupplierStockArticleCollObs.Add(xArticleName)
                    End If

                Catch ex As Exception
                    ' Inner handler with its own location GUID, so per-article failures are told
                    ' apart from connection failures logged by the outer handler.
                    TLog = New TLogType()
                    TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName().Name
                    TLog.ClassName = Me.GetType.FullName
                    TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod().Name
                    TLog.Exception = ex
                    TLog.UniqueLocation = New Guid("{EE34020F-6D4B-4FFF-BDCB-2D644EE20450}")
                    TLog.FriendlyCode = myRes
                    TLog.Message = "Exception occurred"
                    TLog.Position = myMethodName
                    TLogCollObs.Add(TLog)

                    ' Setting -1 makes the check below fail, so the cart keeps its old stock
                    ' figures for this article.
                    myRes = -1
                End Try

                ' Cart items are changed only when the service returned 0 and an active cart with
                ' items exists. When started from ActivateShoppingCart, this runs on a thread-pool
                ' task.
                If myRes = 0 AndAlso Me.TShoppingCartActive IsNot Nothing AndAlso Me.TShoppingCartActive.TShoppingCartItemCollObs IsNot Nothing Then

                    myMethodName = "1.4"

                    ' Every cart item whose article name matches gets the figures. The same name
                    ' is also matched among each item's alternatives, so an article listed in both
                    ' places is updated in both.
                    For Each xTShoppingCartItem As TShoppingCartItemType In Me.TShoppingCartActive.TShoppingCartItemCollObs
                        myMethodName = "1.5"
                        If xTShoppingCartItem.TArticle.Name = xArticleName Then
                            myMethodName = "1.6"
                            xTShoppingCartItem.TArticle.QuantityLocalStock = pTWMSStockInformationStruct.LocalStock
                            xTShoppingCartItem.TArticle.QuantityCentralStock = pTWMSStockInformationStruct.CentralStock
                            xTShoppingCartItem.TArticle.EstimatedDeliveryTime = pTWMSStockInformationStruct.EstimatedDeliveryTime
                            xTShoppingCartItem.TArticle.StockCheckedWithSupplier = pTWMSStockInformationStruct.CheckedWithSupplier
                        End If

                        If xTShoppingCartItem.TArticle.Alters IsNot Nothing Then
                            myMethodName = "1.7"
                            For Each xItem In xTShoppingCartItem.TArticle.Alters

                                myMethodName = "1.8"
                                If xItem.Name = xArticleName Then
                                    myMethodName = "1.9"
                                    xItem.QuantityLocalStock = pTWMSStockInformationStruct.LocalStock
                                    xItem.QuantityCentralStock = pTWMSStockInformationStruct.CentralStock
                                    xItem.EstimatedDeliveryTime = pTWMSStockInformationStruct.EstimatedDeliveryTime
                                    xItem.StockCheckedWithSupplier = pTWMSStockInformationStruct.CheckedWithSupplier
                                End If
                            Next
                            ' After each queried article, every item's alternatives are replaced
                            ' by a re-sorted collection. It puts the highest local stock first,
                            ' then the highest central stock, then the highest supplier stock.
                            ' Example: A(local 0, central 5) and B(local 2, central 0) sort as B,
                            ' A. The next article's pass walks the new collection.
                            xTShoppingCartItem.TArticle.Alters = New TArticleCollObsType(xTShoppingCartItem.TArticle.Alters.OrderByDescending(Function(lItem) lItem.QuantityLocalStock).ThenByDescending(Function(lItem) lItem.QuantityCentralStock).ThenByDescending(Function(lItem) lItem.QuantitySupplierStock))
                        End If

                    Next

                End If

            Next


        Catch ex As Exception
            TLog = New TLogType()
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName().Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{96DF1A1A-E3F1-4D23-9CD2-6F2D5E085BC9}")
            TLog.FriendlyCode = myRes
            TLog.Message = "Exception occurred"
            TLog.Position = myMethodName
            TLogCollObs.Add(TLog)

            ' Reached on failures outside the per-article handler, such as opening the transport;
            ' the method then returns -1.
            myRes = -1
        Finally
            ' Releases the client, transport and protocol in turn, each only if it was created.
            If myClient IsNot Nothing Then
                myClient.Dispose()
                myClient = Nothing
            End If
            If myTHttpClient IsNot Nothing Then
                myTHttpClient.Dispose()
                myTHttpClient = Nothing
            End If
            If myProtocol IsNot Nothing Then
                myProtocol.Dispose()
                myProtocol = Nothing
            End If
        End Try

        Return myRes

    End Function

    ''' <summary>
    ''' Shadows hides the base class member of the same name. It validates
    ''' TShoppingCartToAddReference, adds a new cart, and activates it.
    ''' </summary>
    Public Shadows Function CreateShoppingCart() As Short
        Dim myMethodName As String = "?.?"

        Dim myRes As Short

        Dim myTShoppingCart As TShoppingCartType = Nothing

        Try
            myMethodName = "1.0"
            ' An empty or whitespace reference is cleared and flagged as invalid. A reference with
            ' characters that ContainsInvalidFileNameChars reports is also rejected. Both cases
            ' set -100 and show a validation message.
            If String.IsNullOrWhiteSpace(Me.TShoppingCartToAddReference) Then
                Me.TShoppingCartToAddReference = String.Empty
                Me.NotValidReferenceMessage = My.Resources.Reference_can_not_be_empty
                Me.IsNotValidTShoppingCartToAddReference = True
                UpdateStatusBarMessage(Me.NotValidReferenceMessage, TStatusBarMessageTypeEnum.Validation, 0)
                myRes = -100
            ElseIf ContainsInvalidFileNameChars(Me.TShoppingCartToAddReference) Then
                Me.NotValidReferenceMessage = My.Resources.Reference_contains_invalid_cha
                Me.IsNotValidTShoppingCartToAddReference = True
                UpdateStatusBarMessage(Me.NotValidReferenceMessage, TStatusBarMessageTypeEnum.Validation, 0)
                myRes = -100
            End If

            ' myRes is still 0 only when both validation checks passed.
            If myRes = 0 Then
                myMethodName = "2.0"
                myTShoppingCart = New TShoppingCartType
                ' The stored reference is trimmed, so "  Order7 " becomes "Order7".
                myTShoppingCart.Reference = Me.TShoppingCartToAddReference.Trim
                myTShoppingCart.TSearchMethod = TSearchMethodEnum.ArticleName
                ' New carts from this path always use ArticleName search on the Thrift platform.
                ' SelectShoppingCartToActivate instead copies LastTSearchMethod.
                myTShoppingCart.TARTSearchPlatform = BriteVex.ENUMS.AUTOMOTIVE.TARTSearchPlatformEnum.Thrift

                ' Ids come from incrementing MaxShoppingCartId: with a maximum of 4, the new cart
                ' gets 5 and the maximum becomes 5.
                Me.MaxShoppingCartId = Me.MaxShoppingCartId + 1
                myTShoppingCart.Id = Me.MaxShoppingCartId

                ' The collection is not saved here; ActivateShoppingCart writes it out.
                Me.TShoppingCartCollObs.Add(myTShoppingCart)

                ' This check always passes at this point, because the outer block already required
                ' myRes = 0.
                If myRes = 0 Then
                    myMethodName = "2.1"
                    myRes = ActivateShoppingCart(myTShoppingCart)
                    If myRes = 0 Then
                        myMethodName = "2.2"
                    End If
                    ' The input is reset and the status bar shows Ready whatever
                    ' ActivateShoppingCart returned; its result is still what this method returns.
                    Me.TShoppingCartToAddReference = String.Empty
                    Me.IsValidTShoppingCartToAddReference = True

                    UpdateStatusBarMessage(My.Resources.Ready, TStatusBarMessageTypeEnum.Info, 0.000000)
                    myMethodName = "2.3"
                End If

            End If

        Catch ex As Exception
            TLog = New TLogType()
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName().Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{608F8E87-1977-4588-BCE3-7FFB5940CFA4}")
            TLog.FriendlyCode = myRes
            TLog.Message = "Exception occurred"
            TLog.Position = myMethodName
            TLogCollObs.Add(TLog)

            myRes = -1
        End Try

        Return myRes

    End Function

    Public Shadows Function SelectShoppingCartToActivate() As Short
        Dim myMethodName As String = "?.?"

        Dim myRes As Short

        Dim myTShoppingCart As TShoppingCartType

        Dim myTrackShoppingCartWindow As TrackShoppingCartWindow
        Dim myOldCursor As Cursor = Nothing

        Try

            myTrackShoppingCartWindow = New TrackShoppingCartWindow
            ' The dialog gets a new collection holding only carts whose search method equals
            ' LastTSearchMethod, so filtering leaves TShoppingCartCollObs intact.
            myTrackShoppingCartWindow.TShoppingCartCollObs = New TShoppingCartCollObsType((From s As TShoppingCartType In Me.TShoppingCartCollObs Where s.TSearchMethod = Me.LastTSearchMethod).ToList)
            ' Owning the dialog by the window that holds WINMain keeps it modal over the main
            ' window.
            myTrackShoppingCartWindow.Owner = Window.GetWindow(Me.WINMain)

            myMethodName = "1.1"
            ' Any override cursor, such as a busy cursor, is cleared while the dialog is open so
            ' the user sees the normal pointer. It is restored after ShowDialog returns.
            myOldCursor = Mouse.OverrideCursor
            Mouse.OverrideCursor = Nothing
            myTrackShoppingCartWindow.ShowDialog()
            Mouse.OverrideCursor = myOldCursor


            myMethodName = "1.2"
            ' DialogResult is a nullable Boolean: False or Nothing both fall to the Else branch
            ' and give -100.
            If myTrackShoppingCartWindow.DialogResult = True Then
                myMethodName = "1.3"
                ' The new-cart branch needs a non-empty reference. Unlike CreateShoppingCart, the
                ' reference is neither trimmed nor checked for invalid characters.
                If myTrackShoppingCartWindow.IsActivateNewShoppingCart = True AndAlso myTrackShoppingCartWindow.ShoppingCartReference.Length > 0 Then
                    myMethodName = "1.4"
                    myTShoppingCart = New TShoppingCartType()

                    Me.MaxShoppingCartId = Me.MaxShoppingCartId + 1
                    myTShoppingCart.Id = Me.MaxShoppingCartId
                    myTShoppingCart.Reference = myTrackShoppingCartWindow.ShoppingCartReference
                    myTShoppingCart.TSearchMethod = Me.LastTSearchMethod
                    myMethodName = "1.5"
                    Me.TShoppingCartCollObs.Add(myTShoppingCart)
                    myMethodName = "1.6"
                    ' The collection is saved here before activation, and ActivateShoppingCart
                    ' saves it again. A failed write skips activation and returns the write's
                    ' code.
                    myRes = XmlTShoppingCartCollObsWrite()
                    If myRes = 0 Then
                        myMethodName = "1.7"
                        myRes = Me.ActivateShoppingCart(myTShoppingCart)
                        If myRes = 0 Then
                            myMethodName = "1.8"
                        End If
                    End If
                ElseIf myTrackShoppingCartWindow.IsActivateExistingShoppingCart = True AndAlso Not IsNothing(myTrackShoppingCartWindow.TShoppingCart) Then
                    ' Existing-cart branch. If the dialog returns True but neither branch applies,
                    ' the method returns 0 and changes nothing.
                    myMethodName = "2.1"
                    myRes = Me.ActivateShoppingCart(myTrackShoppingCartWindow.TShoppingCart)
                    If myRes = 0 Then
                        myMethodName = "2.2"
                    End If
                End If
            Else
                myRes = -100
            End If

        Catch ex As Exception
            TLog = New TLogType()
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName().Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{F75DDFC2-2A4C-4856-B25E-5057E65CCA62}")
            TLog.FriendlyCode = myRes
            TLog.Message = "Exception occurred"
            TLog.Position = myMethodName
            TLogCollObs.Add(TLog)

            myRes = -1
        End Try

        Return myRes

    End Function

    'Activeren
    Public Function ActivateShoppingCart(pTShoppingCart As TShoppingCartType) As Int16
        ' Makes pTShoppingCart the active cart and persists the change. It refreshes prices and
        ' starts a stock lookup, then picks the search tab or mode to match the cart.
        Dim myMethodName As String = "?.?"

        Dim myRes As Short

        Dim myGetStockInformationDoWorkEventArgs As GetStockInformationDoWorkEventArgs
        Try

            myMethodName = "1.0"
            ' Collects the distinct article names whose stock will be looked up.
            myGetStockInformationDoWorkEventArgs = New GetStockInformationDoWorkEventArgs
            If Not IsNothing(pTShoppingCart) Then
                myMethodName = "1.1"
                Me.TShoppingCartActive = pTShoppingCart
                ' Item notifications stay suppressed while the cart is prepared. Finally switches
                ' them back on for whichever cart is then active, even after a failure.
                Me.TShoppingCartActive.TShoppingCartItemCollObs.SupressNotification = True

                myMethodName = "1.2"
                ' The cart for which Equals matches the active cart is flagged active and every
                ' other cart is cleared, so one flag at most is set.
                For Each xTShoppingCart As TShoppingCartType In Me.TShoppingCartCollObs
                    If Not xTShoppingCart.Equals(Me.TShoppingCartActive) Then
                        xTShoppingCart.IsActive = False
                    Else
                        xTShoppingCart.IsActive = True
                    End If
                Next


                myMethodName = "1.3"
                ' The collection is saved before prices are touched. A non-zero write result skips
                ' price recalculation, the stock lookup and the mode switch, and that code is
                ' returned.
                myRes = XmlTShoppingCartCollObsWrite()
                If myRes = 0 Then
                    myMethodName = "1.4"

                    myRes = Me.RecalculatePricesOfShoppingCart(False)

                    If myRes = 0 Then
                        ' Names are gathered from items and their alternatives, each once, and
                        ' only when the purchase price is above 0. Example: item X (price 10) with
                        ' alternatives Y (price 0) and X gives just [X].
                        For Each xItem As TShoppingCartItemType In Me.TShoppingCartActive.TShoppingCartItemCollObs
                            If Not myGetStockInformationDoWorkEventArgs.ArticleNames.Contains(xItem.TArticle.Name) Then
                                If xItem.TArticle.PurchasePrice > 0 Then 'Aangepast: 2013-09-30
                                    myGetStockInformationDoWorkEventArgs.ArticleNames.Add(xItem.TArticle.Name)
                                End If
                            End If
                            For Each xAlter As TArticleType In xItem.TArticle.Alters
                                If Not myGetStockInformationDoWorkEventArgs.ArticleNames.Contains(xAlter.Name) Then
                                    If xAlter.PurchasePrice > 0 Then
                                        myGetStockInformationDoWorkEventArgs.ArticleNames.Add(xAlter.Name)
                                    End If
                                End If
                            Next

                        Next
                        ' Fire-and-forget: the task is not awaited and its Short result is
                        ' discarded. Stock figures arrive later from a worker thread, after this
                        ' method has already returned.
                        System.Threading.Tasks.Task.Run(Sub() Me.GetStockInformation(myGetStockInformationDoWorkEventArgs.ArticleNames))
                    End If


                    ' Select Case True runs the first case that holds. License-plate carts always
                    ' open ShoppingCart mode. Otherwise YQService and Informex modes switch to
                    ' Search, Search mode selects a tab by the cart's search method, and any other
                    ' mode just shows Ready.
                    Select Case True
                        Case Me.TShoppingCartActive.TSearchMethod = TSearchMethodEnum.LicensePlate
                            myRes = Me.OpenModus(TContentModusEnum.ShoppingCart)

                        Case Me.TcontentModus = TContentModusEnum.YQService
                            myRes = Me.OpenModus(TContentModusEnum.Search)

                        Case Me.TcontentModus = TContentModusEnum.Informex
                            myRes = Me.OpenModus(TContentModusEnum.Search)

                        Case Me.TcontentModus = TContentModusEnum.Search
                            Select Case Me.TShoppingCartActive.TSearchMethod
                                Case TSearchMethodEnum.VIN
                                    ' The cart's VIN is copied into the search field before the
                                    ' VIN tab is shown.
                                    Me.SearchVIN = Me.TShoppingCartActive.Vin
                                    Me.WINMain.RadTabControlSearch.SelectedItem = Me.WINMain.RadTabItemVIN

                                Case TSearchMethodEnum.ArticleName
                                    Me.WINMain.RadTabControlSearch.SelectedItem = Me.WINMain.RadTabItemArticleCode

                                Case TSearchMethodEnum.Mmt
                                    ' Informex brands are loaded only when the list is missing or
                                    ' empty. A non-zero load result skips the brand and model
                                    ' lookup.
                                    If Me.TInformexBrandCollObs Is Nothing OrElse Me.TInformexBrandCollObs.Count = 0 Then
                                        myRes = Me.GetInformexBrandsAndModels()
                                    End If

                                    If myRes = 0 Then
                                        ' Brand and model are matched by name with ToUpper on both
                                        ' sides. SingleOrDefault gives Nothing when there is no
                                        ' match and throws when two names match, which lands in
                                        ' the handler with -1.
                                        Me.SearchTInformexBrand = (From lItem As TInformexBrandType In Me.TInformexBrandCollObs Where lItem.Name.ToUpper = Me.TShoppingCartActive.Brand.ToUpper).SingleOrDefault
                                        If Not Me.SearchTInformexBrand Is Nothing Then
                                            Me.SearchTInformexModel = (From lItem As TInformexModelType In Me.SearchTInformexBrand.Models Where lItem.Name.ToUpper = Me.TShoppingCartActive.Model.ToUpper).SingleOrDefault
                                            If Not Me.SearchTInformexModel Is Nothing Then

                                            End If
                                        End If
                                    End If
                                    ' The model tab is selected even when no brand or model was
                                    ' found.
                                    Me.WINMain.RadTabControlSearch.SelectedItem = Me.WINMain.RadTabItemModel
                            End Select

                        Case Else
                            UpdateStatusBarMessage(My.Resources.Ready, TStatusBarMessageTypeEnum.Info, 0)

                    End Select

                End If

            Else
                myMethodName = "2.1"
                ' A Nothing cart gives -100 and leaves the active cart and the collection
                ' unchanged.
                myRes = -100
            End If

        Catch ex As Exception
            TLog = New TLogType()
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName().Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{2F47CA2E-F10C-4091-9615-515000617AEC}")
            TLog.FriendlyCode = myRes
            TLog.Message = "Exception occurred"
            TLog.Position = myMethodName
            TLogCollObs.Add(TLog)

            myRes = -1
        Finally

            ' Guarded because TShoppingCartActive can still be Nothing if the argument was Nothing
            ' and no cart was active before.
            If Not Me.TShoppingCartActive Is Nothing Then
                Me.TShoppingCartActive.TShoppingCartItemCollObs.SupressNotification = False
            End If
        End Try

        Return myRes

    End Function

    ''' <summary>
    ''' Removes the cart and clears the active cart if it was this one. It saves the collection,
    ''' then releases promotion reservations for the cart's items through Me.Thrift03Client.
    ''' </summary>
    Public Function DeleteShoppingCart(pTShoppingCart As TShoppingCartType) As Short
        Dim myMethodName As String = "?.?"

        Dim myRes As Short

        Dim myTGLBReturnStruct As New TGLBReturnStruct
        Try

            myMethodName = "1.0"
            Me.TShoppingCartCollObs.Remove(pTShoppingCart)

            myMethodName = "1.2"
            ' Equals is called on the argument, so a Nothing argument throws here and the method
            ' returns -1.
            If pTShoppingCart.Equals(Me.TShoppingCartActive) Then
                myMethodName = "2.1"
                Me.TShoppingCartActive = Nothing
                myMethodName = "2.2"
            End If

            ' The returned status is this write's result unless an exception follows. The
            ' structures returned by the release calls below are stored but never change myRes.
            myRes = XmlTShoppingCartCollObsWrite()

            myMethodName = "1.3"
            For Each xTShoppingCartItemType In pTShoppingCart.TShoppingCartItemCollObs
                ' For a Guid, Nothing compares as the empty Guid, so only items with a non-empty
                ' PromoUID are released. The "B" format passes it in braces.
                If Not xTShoppingCartItemType.TArticle.PromoUID = Nothing Then
                    myTGLBReturnStruct = Me.Thrift03Client.WIU00_PPSetReleaseReserved_V0(Me.TRELCompa.fldRELUid, xTShoppingCartItemType.TArticle.PromoUID.ToString("B"))
                End If
            Next


        Catch ex As Exception
            TLog = New TLogType()
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName().Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{68EEED2C-A9A4-4742-9122-60047B4CB18E}")
            TLog.FriendlyCode = myRes
            TLog.Message = "Exception occurred"
            TLog.Position = myMethodName
            TLogCollObs.Add(TLog)

            myRes = -1
        End Try

        Return myRes

    End Function

#End Region

End Class
