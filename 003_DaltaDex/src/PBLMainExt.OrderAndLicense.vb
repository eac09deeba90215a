' Places the active shopping cart as an external order and loads and checks license files. Option
' Compare Text makes = and <> on strings ignore case here, though String methods such as Contains
' keep their own rules. PlaceOrder validates the cart, blocks a second send of the same cart
' through TShoppingCartsInProcessDictionary and TOrderedIdsCollObs, builds a header with property
' values and numbered detail lines, sends it through Thrift03Client, and only after a confirmed
' order uploads the cart images by FTP. The LoadLicense handler runs ValidateLicense before
' copying the file into place, then closes the license windows and recalculates cart prices.
' ValidateLicense sets RelUid and loads TRELCompa, and PlaceOrder later sends that company UID
' with the order.
Option Compare Text

#Region "Imports"

Imports Telerik.Windows.Data
Imports System.Collections.ObjectModel
Imports LyBAS_TYPES.ENUMS.TLanguageEnum
Imports LyBAS_TYPES.TYPES
Imports System.ServiceModel
Imports BTRF03ServiceSL
Imports System.Windows
Imports System.Windows.Input
Imports LyMNM_TYPES.ENUMS.TContentModusEnum
Imports LyBAS_TYPES.ENUMS
Imports LyMNM_TYPES.ENUMS
Imports LyBAS_TYPES
Imports LyPRP_TYPES
Imports LyPRP_TYPES.EXT
Imports LyREL_TYPES
Imports DaltaDex.ENUMS
Imports System.IO
Imports System.Net
Imports System.Windows.Resources
Imports System.ComponentModel
Imports System.Reflection

#End Region 'Imports

Partial Public Class PBLMainExt
    Inherits PBLMainBase

#Region "Constructors"

#Region "Interface"

#End Region 'Interface

#End Region 'Constructors

#Region "Methods"


#Region "EventHandlers"

#End Region 'EventHandlers

#Region "Interface"

    ''' <summary>
    ''' Returns 0 when the order was accepted and the cart was deleted and the view switched back to
    ''' search. Returns -100 for an empty or invalid reference, a duplicate send or a missing server
    ''' reply, -101 for an empty cart, an on-demand article under article-name search or a too-early
    ''' delivery date, the server's own code on rejection, and -1 on an unexpected exception. After
    ''' a successful send, the result of DeleteShoppingCart or OpenModus replaces the 0.
    ''' </summary>
    Public Function PlaceOrder() As Int16

        ' Each step stores a marker here before it runs, so a logged exception carries the
        ' position of the step that failed.
        Dim lErrorInProc As String = "?.?"
        Dim lReturnCode As Int16

        Dim lExternalOrderStruct As TORD_ExternalOrdersStruct_V4
        Dim lExternalOrderStructStored As TORD_ExternalOrdersStruct_V4
        Dim lTExternalOrderDetailsStruct As TExternalOrderDetailsStruct_V4

        Dim lPosition As Int64
        Dim lImgsPath As String = String.Empty 'The path on server
        Dim lTExternalOrderTPRPPRPVAStruct As TPRPPRPVAStruct
        Dim lTPRPPrpvaExt As TPRPPrpvaExt
        Dim lKeyString As String = String.Empty
        Dim lUploadFolderPath As String = String.Empty
        Dim lOrderImgName As String = String.Empty
        Dim lOrderImgPath As String = String.Empty
        Dim lFtpRequest As FtpWebRequest = Nothing
        Dim lFtpResponse As FtpWebResponse = Nothing
        Dim lFileStream As Stream = Nothing
        Dim hasInvalidArticles As Boolean
        ' Holds copies of the image byte arrays taken while the order is built. The FTP upload
        ' reads from here because TShoppingCartActive may be set to Nothing before the upload
        ' starts.
        Dim lOrderImgsBytes As ObservableCollection(Of Byte())
        ' True only while this call owns the in-process dictionary entry. The Catch uses it so a
        ' failing call never removes an entry that another call added.
        Dim lAddedInProcess As Boolean
        Dim lOrderPlaced As Boolean

        Try
            ' The Finally block resets the cursor on every exit, including the early validation
            ' returns below.
            Mouse.OverrideCursor = Cursors.Wait

            '---lOrderImgsBytes---
            lOrderImgsBytes = New ObservableCollection(Of Byte())
            '-------

            lErrorInProc = "1.0"

            If String.IsNullOrWhiteSpace(TShoppingCartActive.OrderReference) Then
                UpdateStatusBarMessage(My.Resources.Resources.Order_reference_cannot_be_empt, ENUMS.TStatusBarMessageTypeEnum.Validation, 0)
                Return -100
            End If

            ' The reference is checked against file name characters because it is sent as the
            ' order Tag and is echoed in the image-attach error message.
            If ContainsInvalidFileNameChars(TShoppingCartActive.OrderReference) Then
                UpdateStatusBarMessage(My.Resources.Resources.Reference_contains_invalid_cha, ENUMS.TStatusBarMessageTypeEnum.Validation, 0)
                Return -100
            End If

            ' The count check applies only when the collection exists; an empty collection is
            ' rejected with -101.
            If TShoppingCartActive.TShoppingCartItemCollObs IsNot Nothing AndAlso TShoppingCartActive.TShoppingCartItemCollObs.Count <= 0 Then
                UpdateStatusBarMessage(My.Resources.Resources.You_need_at_least_1_item_in_yo, ENUMS.TStatusBarMessageTypeEnum.Validation, 0)
                Return -101
            End If

            If TShoppingCartActive.TSearchMethod = ENUMS.TSearchMethodEnum.ArticleName AndAlso TShoppingCartActive.TShoppingCartItemCollObs.ContainsPurchaseOnDemand Then
                UpdateStatusBarMessage(My.Resources.Resources.You_can_t_order_an_on_demand_a, ENUMS.TStatusBarMessageTypeEnum.Validation, 0)
                Return -101
            End If

            ' Only the date part is compared, so the time of day on PrefferedDeliveryDate makes no
            ' difference.
            If TShoppingCartActive.PrefferedDeliveryDate.Date < Tomorrow Then
                UpdateStatusBarMessage(My.Resources.Resources.Preffered_delivery_date_is_not, ENUMS.TStatusBarMessageTypeEnum.Validation, 0)
                Return -101
            End If

            'We want to set the waitingcursor when we click the completeorderbutton
            'This button will disable itsselt to prevent the user clicking 2 times
            'Once the order returns the button will enable itself again
            'However when you click the button it takes a while for it to change to a waitingcursor
            'This gives the user oppertunity to click the button 2 times
            'So we close it after executing it 1 time by adding the orderId to the dictionary
            lErrorInProc = "2.0"
            ' A cart Id already in the dictionary means another call is still sending it.
            ' lReturnCode becomes -100, and because every later step is gated on lReturnCode = 0,
            ' this call only shows the message and returns.
            If TShoppingCartsInProcessDictionary.ContainsKey(TShoppingCartActive.Id) Then
                lReturnCode = -100
                MessageBox.Show("You already ordered this shoppingcart or attempted to send it again.", "Order status", MessageBoxButton.OK, MessageBoxImage.Error)
            Else
                lErrorInProc = "2.1"
                TShoppingCartsInProcessDictionary.Add(TShoppingCartActive.Id, TShoppingCartActive)
                lAddedInProcess = True
            End If

            ' Reached with 0 only when this call added the dictionary entry just above.
            If lReturnCode = 0 Then
                lErrorInProc = "3.0"
                lExternalOrderStruct = New TORD_ExternalOrdersStruct_V4
                lExternalOrderStruct.TExternalOrderHeaderStruct = New TExternalOrderHeaderStruct_V4
                'The order is normal
                lExternalOrderStruct.TExternalOrderHeaderStruct.File = String.Empty
                lExternalOrderStruct.TExternalOrderHeaderStruct.Licenseplate = TShoppingCartActive.LicensePlate
                lExternalOrderStruct.TExternalOrderHeaderStruct.Make = TShoppingCartActive.Brand
                lExternalOrderStruct.TExternalOrderHeaderStruct.Model = TShoppingCartActive.Model
                ' Both dates go to the server as OLE Automation doubles. OrderDate is today's
                ' date, not the delivery date the user chose.
                lExternalOrderStruct.TExternalOrderHeaderStruct.OrderDate = Today.ToOADate
                lExternalOrderStruct.TExternalOrderHeaderStruct.PreferredSupplyDate = TShoppingCartActive.PrefferedDeliveryDate.ToOADate
                lExternalOrderStruct.TExternalOrderHeaderStruct.Remark = TShoppingCartActive.Comment
                lExternalOrderStruct.TExternalOrderHeaderStruct.SearchMethod = TShoppingCartActive.TSearchMethod.ToString
                lExternalOrderStruct.TExternalOrderHeaderStruct.Tag = TShoppingCartActive.OrderReference
                lExternalOrderStruct.TExternalOrderHeaderStruct.VIN = TShoppingCartActive.Vin

                ' The delivery relation pointer is copied from TRELRelationInfo, not from the
                ' cart.
                lExternalOrderStruct.TExternalOrderHeaderStruct.DeliveryRELPointerTable = TRELRelationInfo.PointerTableCd
                lExternalOrderStruct.TExternalOrderHeaderStruct.DeliveryRELPointerCd = TRELRelationInfo.PointerCd
                lExternalOrderStruct.TExternalOrderHeaderStruct.DeliveryRELPointerId = TRELRelationInfo.PointerId

                'Images
                If TShoppingCartActive.Images IsNot Nothing AndAlso TShoppingCartActive.Images.Count > 0 Then
                    ' HasIncomingImages is read again after the send to decide whether the FTP
                    ' upload runs. It stays False when the cart has no images.
                    lExternalOrderStruct.TExternalOrderHeaderStruct.HasIncomingImages = True
                    lOrderImgsBytes = New ObservableCollection(Of Byte())
                    For Each bytes As Byte() In TShoppingCartActive.Images
                        lOrderImgsBytes.Add(bytes)
                    Next bytes
                End If
                lErrorInProc = "3.1"
                ' The header carries its own property list. It starts empty and gets the search
                ' platform entry and, when present, the WACS reference.
                lExternalOrderStruct.TExternalOrderTPRPPRPVAStructColl = New TPRPPRPVAStructColl
                lExternalOrderStruct.TExternalOrderTPRPPRPVAStructColl.TGLBReturn = New TGLBReturnStruct
                lExternalOrderStruct.TExternalOrderTPRPPRPVAStructColl.TPRPPRPVAStructColl_ = New List(Of TPRPPRPVAStruct)

                ' Always true here because the outer block already required 0; this adds the
                ' search platform property to every order.
                If lReturnCode = 0 Then
                    lErrorInProc = "3.2"
                    lTPRPPrpvaExt = New TPRPPrpvaExt
                    lTPRPPrpvaExt.fldPRPPR_ID = 300010
                    lTPRPPrpvaExt.DataType = "Short"
                    lTPRPPrpvaExt.ValueObject = TShoppingCartActive.TARTSearchPlatform
                    lErrorInProc = "3.3"
                    lTExternalOrderTPRPPRPVAStruct = New TPRPPRPVAStruct
                    lTExternalOrderTPRPPRPVAStruct.FldDummy200 = ""
                    ' FldLongValue and FldValue are copied from the TPRPPrpvaExt whose DataType
                    ' and ValueObject were set just above. The pointer fields are left as empty
                    ' strings.
                    lTExternalOrderTPRPPRPVAStruct.FldLongValue = lTPRPPrpvaExt.fldLongValue
                    lTExternalOrderTPRPPRPVAStruct.FldPointerCd = ""
                    lTExternalOrderTPRPPRPVAStruct.FldPointerTable = ""
                    lTExternalOrderTPRPPRPVAStruct.FldPRPPR_ID = lTPRPPrpvaExt.fldPRPPR_ID
                    lTExternalOrderTPRPPRPVAStruct.FldValue = lTPRPPrpvaExt.fldValue
                    lTExternalOrderTPRPPRPVAStruct.TGLBReturn = New TGLBReturnStruct
                    lErrorInProc = "3.4"
                    lExternalOrderStruct.TExternalOrderTPRPPRPVAStructColl.TPRPPRPVAStructColl_.Add(lTExternalOrderTPRPPRPVAStruct)

                End If

                ' The WACS reference property is added only when the cart has a non-blank
                ' reference, so the header can carry one or two properties.
                If lReturnCode = 0 AndAlso Not String.IsNullOrWhiteSpace(TShoppingCartActive.WACSReference) Then
                    lErrorInProc = "3.2"
                    lTPRPPrpvaExt = New TPRPPrpvaExt
                    lTPRPPrpvaExt.fldPRPPR_ID = 300007
                    ' NameOf(System.String) gives the literal "String" as the data type name.
                    lTPRPPrpvaExt.DataType = NameOf(System.String)
                    lTPRPPrpvaExt.ValueObject = TShoppingCartActive.WACSReference
                    lErrorInProc = "3.3"
                    lTExternalOrderTPRPPRPVAStruct = New TPRPPRPVAStruct
                    lTExternalOrderTPRPPRPVAStruct.FldPRPPR_ID = lTPRPPrpvaExt.fldPRPPR_ID
                    lTExternalOrderTPRPPRPVAStruct.FldLongValue = lTPRPPrpvaExt.fldLongValue
                    lTExternalOrderTPRPPRPVAStruct.FldValue = lTPRPPrpvaExt.fldValue
                    lTExternalOrderTPRPPRPVAStruct.FldDummy200 = ""
                    lTExternalOrderTPRPPRPVAStruct.FldPointerCd = ""
                    lTExternalOrderTPRPPRPVAStruct.FldPointerTable = ""
                    lTExternalOrderTPRPPRPVAStruct.TGLBReturn = New TGLBReturnStruct
                    lErrorInProc = "3.4"
                    lExternalOrderStruct.TExternalOrderTPRPPRPVAStructColl.TPRPPRPVAStructColl_.Add(lTExternalOrderTPRPPRPVAStruct)

                End If

                'Add the orderdetailstructs
                lExternalOrderStruct.TExternalOrderDetailsStructColl = New List(Of TExternalOrderDetailsStruct_V4)
                ' Positions are numbered from 1 across the whole order and grow by one for every
                ' line added, including scrap lines. For example, article A1 with NormalQuantity
                ' 2, PromoQuantity 1 and ScrapValue 5 gives position 1 A1 x2, position 2 A1*S x2
                ' at 5, position 3 A1 x1 with the promo property, and position 4 A1*S x1.
                lPosition = 1
                For Each item As TShoppingCartItemType In TShoppingCartActive.TShoppingCartItemCollObs
                    ' Normal and promo quantities of one cart item become separate lines. An item
                    ' with both quantities at 0 adds nothing.
                    If item.NormalQuantity > 0 Then
                        lErrorInProc = "3.5"
                        'Add normal amount
                        lTExternalOrderDetailsStruct = New TExternalOrderDetailsStruct_V4
                        lTExternalOrderDetailsStruct.ArticleNumber = item.TArticle.Name
                        lTExternalOrderDetailsStruct.Comment = String.Empty
                        lTExternalOrderDetailsStruct.CustomerPurchasePrice = Convert.ToDouble(item.TArticle.PurchasePrice)
                        lTExternalOrderDetailsStruct.Description = item.TArticle.Description2
                        lTExternalOrderDetailsStruct.EndCustomerGrossPrice = Convert.ToDouble(item.TArticle.SalesPrice)
                        ' For an alternative article, the first entry in Alters is reported as the
                        ' original article number.
                        If item.TArticle.IsAlter Then
                            lTExternalOrderDetailsStruct.OriginalArticleNumber = item.TArticle.Alters(0).Name
                        Else
                            lTExternalOrderDetailsStruct.OriginalArticleNumber = String.Empty
                        End If
                        lTExternalOrderDetailsStruct.Position = lPosition
                        lTExternalOrderDetailsStruct.Quantity = item.NormalQuantity
                        lTExternalOrderDetailsStruct.TExternalOrderTPRPPRPVAStructColl = New TPRPPRPVAStructColl
                        lTExternalOrderDetailsStruct.TExternalOrderTPRPPRPVAStructColl.TGLBReturn = New TGLBReturnStruct
                        lTExternalOrderDetailsStruct.TExternalOrderTPRPPRPVAStructColl.TPRPPRPVAStructColl_ = New List(Of TPRPPRPVAStruct)
                        lExternalOrderStruct.TExternalOrderDetailsStructColl.Add(lTExternalOrderDetailsStruct)
                        lPosition = lPosition + 1

                        'When the articleNumber => UseScrap flag is shoon we add scrap as an artilce to the order where articleNumber becomes articleNumer*S
                        lErrorInProc = "3.6"
                        ' A positive ScrapValue adds a second line right after the article line.
                        ' It has the article name plus "*S", the same quantity, and ScrapValue as
                        ' both purchase and gross price.
                        If item.TArticle.ScrapValue > 0 Then
                            lErrorInProc = "3.7"
                            lTExternalOrderDetailsStruct = New TExternalOrderDetailsStruct_V4
                            lTExternalOrderDetailsStruct.ArticleNumber = item.TArticle.Name & "*S"
                            lTExternalOrderDetailsStruct.Comment = String.Empty
                            lTExternalOrderDetailsStruct.CustomerPurchasePrice = Convert.ToDouble(item.TArticle.ScrapValue)
                            lTExternalOrderDetailsStruct.Description = String.Empty
                            lTExternalOrderDetailsStruct.EndCustomerGrossPrice = Convert.ToDouble(item.TArticle.ScrapValue)
                            If item.TArticle.IsAlter Then
                                lTExternalOrderDetailsStruct.OriginalArticleNumber = item.TArticle.Alters(0).Name
                            Else
                                lTExternalOrderDetailsStruct.OriginalArticleNumber = String.Empty
                            End If
                            lTExternalOrderDetailsStruct.Position = lPosition
                            lTExternalOrderDetailsStruct.Quantity = item.NormalQuantity
                            lTExternalOrderDetailsStruct.TExternalOrderTPRPPRPVAStructColl = New TPRPPRPVAStructColl
                            lTExternalOrderDetailsStruct.TExternalOrderTPRPPRPVAStructColl.TGLBReturn = New TGLBReturnStruct
                            lTExternalOrderDetailsStruct.TExternalOrderTPRPPRPVAStructColl.TPRPPRPVAStructColl_ = New List(Of TPRPPRPVAStruct)
                            lErrorInProc = "3.8"
                            lExternalOrderStruct.TExternalOrderDetailsStructColl.Add(lTExternalOrderDetailsStruct)
                            lPosition = lPosition + 1
                            lErrorInProc = "3.9"
                        End If
                    End If

                    ' The promo line repeats the normal line's prices and description but uses
                    ' PromoQuantity. Only this line gets the promo UID property, which lets the
                    ' server tell the two lines apart.
                    If item.PromoQuantity > 0 Then
                        lErrorInProc = "3.5"
                        'Add promo amount
                        lTExternalOrderDetailsStruct = New TExternalOrderDetailsStruct_V4
                        lTExternalOrderDetailsStruct.ArticleNumber = item.TArticle.Name
                        lTExternalOrderDetailsStruct.Comment = String.Empty
                        lTExternalOrderDetailsStruct.CustomerPurchasePrice = Convert.ToDouble(item.TArticle.PurchasePrice)
                        lTExternalOrderDetailsStruct.Description = item.TArticle.Description2
                        lTExternalOrderDetailsStruct.EndCustomerGrossPrice = Convert.ToDouble(item.TArticle.SalesPrice)
                        If item.TArticle.IsAlter Then
                            lTExternalOrderDetailsStruct.OriginalArticleNumber = item.TArticle.Alters(0).Name
                        Else
                            lTExternalOrderDetailsStruct.OriginalArticleNumber = String.Empty
                        End If
                        lTExternalOrderDetailsStruct.Position = lPosition
                        lTExternalOrderDetailsStruct.Quantity = item.PromoQuantity
                        lTExternalOrderDetailsStruct.TExternalOrderTPRPPRPVAStructColl = New TPRPPRPVAStructColl
                        lTExternalOrderDetailsStruct.TExternalOrderTPRPPRPVAStructColl.TGLBReturn = New TGLBReturnStruct
                        lTExternalOrderDetailsStruct.TExternalOrderTPRPPRPVAStructColl.TPRPPRPVAStructColl_ = New List(Of TPRPPRPVAStruct)

                        'Add Promo UID Property
                        lTPRPPrpvaExt = New TPRPPrpvaExt
                        lTPRPPrpvaExt.fldPRPPR_ID = 300102
                        lTPRPPrpvaExt.DataType = NameOf(System.String)
                        ' The "B" format writes the Guid in braces with hyphens, so the property
                        ' value is a string.
                        lTPRPPrpvaExt.ValueObject = item.TArticle.PromoUID.ToString("B")
                        lErrorInProc = "3.3"
                        lTExternalOrderTPRPPRPVAStruct = New TPRPPRPVAStruct
                        lTExternalOrderTPRPPRPVAStruct.FldPRPPR_ID = lTPRPPrpvaExt.fldPRPPR_ID
                        lTExternalOrderTPRPPRPVAStruct.FldLongValue = lTPRPPrpvaExt.fldLongValue
                        lTExternalOrderTPRPPRPVAStruct.FldValue = lTPRPPrpvaExt.fldValue
                        lTExternalOrderTPRPPRPVAStruct.FldDummy200 = ""
                        lTExternalOrderTPRPPRPVAStruct.FldPointerCd = ""
                        lTExternalOrderTPRPPRPVAStruct.FldPointerTable = ""
                        lTExternalOrderTPRPPRPVAStruct.TGLBReturn = New TGLBReturnStruct
                        lTExternalOrderDetailsStruct.TExternalOrderTPRPPRPVAStructColl.TPRPPRPVAStructColl_.Add(lTExternalOrderTPRPPRPVAStruct)
                        lExternalOrderStruct.TExternalOrderDetailsStructColl.Add(lTExternalOrderDetailsStruct)
                        lPosition = lPosition + 1

                        'When the articleNumber => UseScrap flag is shoon we add scrap as an artilce to the order where articleNumber becomes articleNumer*S
                        lErrorInProc = "3.6"
                        If item.TArticle.ScrapValue > 0 Then
                            lErrorInProc = "3.7"
                            lTExternalOrderDetailsStruct = New TExternalOrderDetailsStruct_V4
                            lTExternalOrderDetailsStruct.ArticleNumber = item.TArticle.Name & "*S"
                            lTExternalOrderDetailsStruct.Comment = String.Empty
                            lTExternalOrderDetailsStruct.CustomerPurchasePrice = Convert.ToDouble(item.TArticle.ScrapValue)
                            lTExternalOrderDetailsStruct.Description = String.Empty
                            lTExternalOrderDetailsStruct.EndCustomerGrossPrice = Convert.ToDouble(item.TArticle.ScrapValue)
                            If item.TArticle.IsAlter Then
                                lTExternalOrderDetailsStruct.OriginalArticleNumber = item.TArticle.Alters(0).Name
                            Else
                                lTExternalOrderDetailsStruct.OriginalArticleNumber = String.Empty
                            End If
                            lTExternalOrderDetailsStruct.Position = lPosition
                            lTExternalOrderDetailsStruct.Quantity = item.PromoQuantity
                            lTExternalOrderDetailsStruct.TExternalOrderTPRPPRPVAStructColl = New TPRPPRPVAStructColl
                            lTExternalOrderDetailsStruct.TExternalOrderTPRPPRPVAStructColl.TGLBReturn = New TGLBReturnStruct
                            lTExternalOrderDetailsStruct.TExternalOrderTPRPPRPVAStructColl.TPRPPRPVAStructColl_ = New List(Of TPRPPRPVAStruct)
                            lErrorInProc = "3.2"
                            lErrorInProc = "3.8"
                            lExternalOrderStruct.TExternalOrderDetailsStructColl.Add(lTExternalOrderDetailsStruct)
                            lPosition = lPosition + 1
                            lErrorInProc = "3.9"
                        End If

                    End If
                Next

                ' A fresh return struct is attached before sending; the reply is read from the
                ' struct the server returns, not from this one.
                lExternalOrderStruct.TGLBReturn = New TGLBReturnStruct

                '----------------
                'Order has been created and is sended to the server
                lErrorInProc = "3.12"
                lExternalOrderStructStored = New TORD_ExternalOrdersStruct_V4
                UpdateStatusBarMessage(My.Resources.Resources.Sending_order, ENUMS.TStatusBarMessageTypeEnum.Info, 0)

                ' A cart that succeeded earlier in this session is in TOrderedIdsCollObs. It is
                ' refused even after its in-process entry was removed.
                If Not TOrderedIdsCollObs.Contains(TShoppingCartActive.Id) Then
                    lErrorInProc = "3.13"
                    ' The first argument joins the company UID and two flags as 0 or 1 with "|".
                    ' For example, OverruleHidePrices True and a non-alpha-scale cart give
                    ' "<RELUid>|1|0".
                    lExternalOrderStructStored = Thrift03Client.ORD00_SendOrder_V5(TRELCompa.fldRELUid & "|" & CStr(Convert.ToInt32(OverruleHidePrices)) & "|" & CStr(Convert.ToInt32(TShoppingCartActive.IsAlphaScaleOrder)), lExternalOrderStruct)

                    ' A missing reply or a reply without TGLBReturn counts as failure (-100).
                    If lExternalOrderStructStored IsNot Nothing AndAlso lExternalOrderStructStored.TGLBReturn IsNot Nothing Then
                        lErrorInProc = "3.14"

                        lReturnCode = lExternalOrderStructStored.TGLBReturn.ReturnCode
                        ' The reply message is matched against the localized reservation text. A
                        ' match marks the failure as expired promotions rather than a general send
                        ' failure.
                        If lExternalOrderStructStored.TGLBReturn.Message.Contains(My.Resources.Resources.Reservation_has_expired_or_has) Then
                            hasInvalidArticles = True
                        End If
                    Else
                        lReturnCode = -100
                    End If
                Else
                    lReturnCode = -100
                    MessageBox.Show(My.Resources.Resources.You_already_ordered_this_shopp, My.Resources.Resources.Order_status, MessageBoxButton.OK, MessageBoxImage.Error)
                End If

                lErrorInProc = "3.15"
                ' The entry is removed whatever the send returned, so a failed cart can be sent
                ' again. An exception thrown before this point has the entry removed in Catch.
                TShoppingCartsInProcessDictionary.Remove(TShoppingCartActive.Id)
                lAddedInProcess = False

                ' Only a 0 from the server records the cart Id as ordered and goes on to cleanup
                ' and image upload.
                If lReturnCode = 0 Then
                    lErrorInProc = "4.0"
                    TOrderedIdsCollObs.Add(TShoppingCartActive.Id)
                    lOrderPlaced = True

                    If ShowPopupOnSuccesfullOrder Then
                        lErrorInProc = "4.1"
                        MessageBox.Show(My.Resources.Resources.Order_was_received_succesfully)
                    End If
                    UpdateStatusBarMessage(My.Resources.Resources.Order_was_received_succesfully, ENUMS.TStatusBarMessageTypeEnum.Info, 0)

                    lErrorInProc = "4.4"
                    If lReturnCode = 0 Then
                        lErrorInProc = "4.5"
                        ' DeleteShoppingCart runs with the cart still active. The active cart is
                        ' cleared only after deletion returns 0, so a failed delete leaves the
                        ' cart in place.
                        lReturnCode = DeleteShoppingCart(TShoppingCartActive)

                        If lReturnCode = 0 Then
                            lErrorInProc = "4.6"
                            'We remove the CurrentShoppingCart so the UI changes back to search and no shoppingcart is active
                            TShoppingCartActive = Nothing
                        End If
                    End If

                    If lReturnCode = 0 Then
                        lErrorInProc = "4.7"
                        ' Switching back to search runs only after a successful delete, and its
                        ' result becomes the method's return value.
                        lReturnCode = OpenModus(ENUMS.TContentModusEnum.Search)
                    End If

                Else
                    ' On rejection, expired promotions make the cart recalculate its prices so the
                    ' user can resend with current values. Any other rejection only shows the
                    ' failure message.
                    If hasInvalidArticles = False Then
                        UpdateStatusBarMessage(My.Resources.Resources.Failed_to_send_order, ENUMS.TStatusBarMessageTypeEnum.Errorr, 0)
                    Else
                        UpdateStatusBarMessage(My.Resources.Resources.Some_promo_s_are_no_longer_ava, ENUMS.TStatusBarMessageTypeEnum.Errorr, 0)
                        RecalculatePricesOfShoppingCart(False)
                    End If


                End If

                ' Images are uploaded only for a confirmed order, because the file names need the
                ' server's TOrderId. lOrderPlaced stays True even if deletion or the mode switch
                ' later returned non-zero.
                If lOrderPlaced AndAlso Not hasInvalidArticles Then

                    ' This inner Try keeps upload errors away from the outer Catch. A failed
                    ' upload is logged and shown, but the order stays placed, the return code is
                    ' unchanged and no error popup appears.
                    Try
                        lErrorInProc = "5.0"
                        'Add images 
                        If lExternalOrderStruct.TExternalOrderHeaderStruct.HasIncomingImages Then
                            lErrorInProc = "5.1"
                            'Get the path on the server for the images folder for a company
                            lImgsPath = Thrift03Client.WIU00_GetFtpPathForOrderImages(TRELCompa.fldRELUid)

                            ' An empty or Nothing server path skips the upload and shows the
                            ' attach-failure message with the order's Tag.
                            If lImgsPath IsNot Nothing AndAlso lImgsPath.ToString <> String.Empty Then
                                lErrorInProc = "5.2"
                                For Index = 0 To lOrderImgsBytes.Count - 1
                                    lErrorInProc = "5.3"
                                    UpdateStatusBarMessage(String.Format(My.Resources.Resources.IS_Attaching_images_to_order_0, Index + 1, lOrderImgsBytes.Count), ENUMS.TStatusBarMessageTypeEnum.Info, 0)
                                    lErrorInProc = "5.4"
                                    ' Names are built from the sales category, the server order
                                    ' id, a 1-based index and the total count, with no extension.
                                    ' For example, category 7, order 1234 and three images give
                                    ' 7_1234_1_3, 7_1234_2_3 and 7_1234_3_3.
                                    lOrderImgName = $"{SalesCategoryId}_{lExternalOrderStructStored.TOrderId}_{Index + 1}_{lOrderImgsBytes.Count}"
                                    lOrderImgPath = Path.Combine(lImgsPath, lOrderImgName)
                                    lFtpRequest = CType(WebRequest.Create(lOrderImgPath), FtpWebRequest)
                                    lFtpRequest.Method = WebRequestMethods.Ftp.UploadFile
                                    ' UsePassive False selects active-mode FTP, in which the
                                    ' server opens the data connection back to this client.
                                    lFtpRequest.UsePassive = False
                                    'Reads and write the stream into the folder on the server
                                    Using lImageMemoryStream As Stream = New System.IO.MemoryStream(lOrderImgsBytes(Index))
                                        lErrorInProc = "5.5"
                                        ' A new request and request stream are made for every
                                        ' image. The memory stream is copied into it in full.
                                        lFileStream = lFtpRequest.GetRequestStream()
                                        lImageMemoryStream.CopyTo(lFileStream)
                                        lErrorInProc = "5.6"
                                    End Using
                                    ' The request stream is disposed after each image so that it
                                    ' does not carry over to the next one. If an exception leaves
                                    ' it open, the outer Finally disposes it.
                                    If lFileStream IsNot Nothing Then
                                        lErrorInProc = "5.7"
                                        lFileStream.Dispose()
                                        lFileStream = Nothing
                                        lErrorInProc = "5.8"
                                    End If
                                Next
                                ' lReturnCode here reflects the delete and mode switch, so the
                                ' success text appears only when those also returned 0.
                                If lReturnCode = 0 Then
                                    lErrorInProc = "5.9"
                                    UpdateStatusBarMessage(My.Resources.Resources.Successfully_attached_images_t, ENUMS.TStatusBarMessageTypeEnum.Info, 0)
                                End If
                            Else
                                UpdateStatusBarMessage(String.Format(My.Resources.Resources.IS_Failed_to_attach_images_to_, lExternalOrderStructStored.TExternalOrderHeaderStruct.Tag), ENUMS.TStatusBarMessageTypeEnum.Errorr, 0)
                            End If
                        End If
                    Catch ex As Exception
                        ' Uses the Tag from the server's stored struct, which was sent as the
                        ' order reference.
                        UpdateStatusBarMessage(String.Format(My.Resources.Resources.IS_Failed_to_attach_images_to_, lExternalOrderStructStored.TExternalOrderHeaderStruct.Tag), ENUMS.TStatusBarMessageTypeEnum.Errorr, 0)

                        TLog = New LyBAS_TYPES.TYPES.TLogType
                        TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                        TLog.ClassName = Me.GetType.FullName
                        TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
                        TLog.Exception = ex
                        ' Each Catch logs a fixed Guid, which tells the log entries of the image
                        ' upload apart from the other failure points.
                        TLog.UniqueLocation = New Guid("{182BC1E5-8649-43B7-BBF0-25E3AA4A40F9}")
                        TLog.FriendlyCode = lReturnCode
                        TLog.Message = "Exception occurred"
                        TLog.Position = lErrorInProc
                        TLogCollObs.Add(TLog)

                    End Try
                End If
            End If
        Catch ex As Exception
            ' Any exception outside the image upload lands here, including failures while building
            ' detail lines or sending the order.
            MessageBox.Show(My.Resources.Resources.Something_went_wrong_please_co)

            TLog = New LyBAS_TYPES.TYPES.TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{195A0F62-63C5-4F76-8D29-529341BD6C15}")
            TLog.FriendlyCode = lReturnCode
            TLog.Message = "Exception occurred"
            TLog.Position = lErrorInProc
            TLogCollObs.Add(TLog)

            ' The dictionary entry is removed only if this call added it and had not yet removed
            ' it, so the cart can be sent again after the error.
            If lAddedInProcess Then
                TShoppingCartsInProcessDictionary.Remove(TShoppingCartActive.Id)
            End If

            lReturnCode = -1
        Finally
            ' lFileStream is disposed here as well, for the case where an exception interrupted
            ' the upload between GetRequestStream and the per-image dispose.
            Mouse.OverrideCursor = Nothing
            If lFileStream IsNot Nothing Then
                lFileStream.Dispose()
                lFileStream = Nothing
            End If

        End Try

        Return lReturnCode
    End Function

#End Region 'Interface

#End Region 'Methods

#Region "Functions"
#Region "EventHandlers"

    ''' <summary>
    ''' Handles the LoadLicense event of both WINLicense and WINSettings, but acts only when the
    ''' sender is a WINLicense; any other sender is ignored. e.FilePath is the file the user picked,
    ''' which is validated before it replaces the stored license.
    ''' </summary>
    Private Sub WINLicense_LoadLicense(sender As Object, e As TLoadLicenseEventArgs) Handles WINLicense.LoadLicense, WINSettings.LoadLicense
        Dim lErrorInProc As String = "?.?"
        Dim lReturnCode As Int16

        Dim WINLic As WINLicense = Nothing
        Try
            lErrorInProc = "1.0"
            If TypeOf (sender) Is WINLicense Then
                lErrorInProc = "1.1"
                WINLic = CType(sender, WINLicense)

                'Create the folders for storing the license structure when a new install is done and non exists
                If System.IO.Directory.Exists(DirectoryPathLicense) = False Then
                    lErrorInProc = "1.2"
                    System.IO.Directory.CreateDirectory(DirectoryPathLicense)
                    lErrorInProc = "1.3"
                End If

                ' Validation comes before the copy so an invalid file never overwrites the stored
                ' license.
                lReturnCode = ValidateLicense(e.FilePath)

                If lReturnCode = 0 Then
                    lErrorInProc = "1.4"
                    ' The overwrite flag is True, so a valid file replaces any existing license at
                    ' FilePathLicense.
                    System.IO.File.Copy(e.FilePath, FilePathLicense, True)

                    lErrorInProc = "1.5"
                    ' Each check is nested so that Close runs only on an existing window that is
                    ' open and reports it can close.
                    If Me.WINLicense IsNot Nothing Then
                        If Me.WINLicense.IsOpen Then
                            If Me.WINLicense.CanClose Then
                                lErrorInProc = "1.6"
                                Me.WINLicense.Close()
                            End If
                        End If
                    End If

                    If WINSettings IsNot Nothing Then
                        If WINSettings.IsOpen Then
                            lErrorInProc = "1.7"
                            ' ReadLicenseFile runs after the copy, so it runs with the new license
                            ' in place. Its result decides whether prices are recalculated below.
                            lReturnCode = Me.ReadLicenseFile()

                            Me.WINSettings.CloseWINLicense()

                            WINSettings.Close()
                            lErrorInProc = "1.9"

                        End If
                    End If
                Else
                    UpdateStatusBarMessage(My.Resources.Resources.Invalid_license_file, ENUMS.TStatusBarMessageTypeEnum.Errorr, 0)
                End If

                ' When WINSettings is not open, lReturnCode is still the 0 from validation, so
                ' prices are recalculated after every successful load.
                If lReturnCode = 0 Then
                    lReturnCode = RecalculatePricesOfShoppingCart(False)
                End If
            End If
        Catch ex As Exception
            TLog = New LyBAS_TYPES.TYPES.TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{3FB964AC-3F4E-4281-9CFE-DE7E9D460D86}")
            TLog.FriendlyCode = lReturnCode
            TLog.Message = "Exception occurred"
            TLog.Position = lErrorInProc
            TLogCollObs.Add(TLog)

            lReturnCode = -1
        End Try

    End Sub
    ''' <summary>
    ''' Checks a license file in three steps that stop at the first failure. The RelationUID must
    ''' resolve to a company with a name and UID, MajorVersion must match the build part of the file
    ''' version, and DeviceUID must equal "DaltaDex". Returns 0 only when all pass and -1
    ''' otherwise. A non-zero InitializeThrift result is returned unchanged.
    ''' </summary>
    Public Function ValidateLicense(ByVal pFilePath As String) As Int16

        Dim lErrorInProc As String = "?.?"
        Dim lReturnCode As Int16

        Dim lSearcher As Management.ManagementObjectSearcher
        Dim lQuery As New Management.SelectQuery("Win32_BaseBoard")

        lSearcher = New Management.ManagementObjectSearcher(lQuery)
        Dim lProcessorId As String = String.Empty
        Dim lMainBoardId As String = String.Empty
        Dim lPCName As String = String.Empty
        Dim lValue As String = String.Empty
        Try
            lErrorInProc = "1.0"
            ' Thrift must initialize before the company lookup; a non-zero result skips all three
            ' checks.
            lReturnCode = Me.InitializeThrift
            If lReturnCode = 0 Then
                lErrorInProc = "2.0"
                ' lValue is shared by all three reads, so each read overwrites the value of the
                ' previous key.
                lReturnCode = LicenseFunctions.GetLicenseKeyValue(pFilePath,
                                                                  NameOf(LyAppCodes.LyORD00L),
                                                                  NameOf(LySections.REL),
                                                                  "RelationUID",
                                                                  lValue)
                If lReturnCode = 0 AndAlso Not String.IsNullOrWhiteSpace(lValue) Then
                    lErrorInProc = "2.1"
                    ' RelUid and the company loaded by GetCompany stay set even if a later check
                    ' fails, so a rejected file can still change the current company.
                    Me.RelUid = lValue
                    lReturnCode = Me.GetCompany
                    ' The company counts as valid only when GetCompany returns 0 and the loaded
                    ' TRELCompa has both a non-blank name and UID.
                    If lReturnCode = 0 AndAlso
                       TRELCompa IsNot Nothing AndAlso
                       Not String.IsNullOrWhiteSpace(TRELCompa.fldName) AndAlso
                       Not String.IsNullOrWhiteSpace(TRELCompa.fldRELUid) Then
                        lErrorInProc = "2.2"
                        UpdateStatusBarMessage(My.Resources.Resources.Company_validated, ENUMS.TStatusBarMessageTypeEnum.Info, 0)
                    Else
                        lReturnCode = -1
                    End If
                Else
                    lReturnCode = -1
                End If
            End If

            If lReturnCode = 0 Then
                lErrorInProc = "3.0"
                lReturnCode = LicenseFunctions.GetLicenseKeyValue(pFilePath,
                                                                  NameOf(LyAppCodes.LyORD00L),
                                                                  NameOf(LySections.WIUSE),
                                                                  "MajorVersion",
                                                                  lValue)

                If lReturnCode = 0 Then
                    lErrorInProc = "3.1"
                    If CInt(lValue) <> FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileBuildPart Then
                        lReturnCode = -1
                        MessageBox.Show(My.Resources.Resources.Selected_license_is_no_longer_)
                    End If
                End If
            End If

            If lReturnCode = 0 Then
                lErrorInProc = "4.0"
                lReturnCode = LicenseFunctions.GetLicenseKeyValue(pFilePath,
                                                                  NameOf(LyAppCodes.LyORD00L),
                                                                  NameOf(LySections.WIUSE),
                                                                  "DeviceUID",
                                                                  lValue)
                ' A failed read of DeviceUID shows the invalid-license message, while a value that
                ' was read but differs shows the different-product message.
                If lReturnCode = 0 Then
                    lErrorInProc = "4.1"
                    ' Under Option Compare Text this = ignores case, so a DeviceUID of
                    ' "daltadex" is accepted as well.
                    If lValue = "DaltaDex" Then
                        lErrorInProc = "4.2"
                        UpdateStatusBarMessage(My.Resources.Resources.License_validated, ENUMS.TStatusBarMessageTypeEnum.Info, 0)
                    Else
                        lReturnCode = -1
                        MessageBox.Show(My.Resources.Resources.This_license_is_for_a_differen)
                    End If
                Else
                    lReturnCode = -1
                    MessageBox.Show(My.Resources.Resources.Invalid_license)
                End If
            End If
        Catch ex1 As Thrift.Transport.TTransportException
            MessageBox.Show(My.Resources.Resources.Outgoing_communication_is_bloc)
            CloseApplication()
        Catch ex As Exception
            TLog = New LyBAS_TYPES.TYPES.TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{1D5D581C-693B-474C-8B9E-7C458C14D11B}")
            TLog.FriendlyCode = lReturnCode
            TLog.Message = "Exception occurred"
            TLog.Position = lErrorInProc
            TLogCollObs.Add(TLog)

            lReturnCode = -1
        End Try

        Return lReturnCode
    End Function

#End Region 'EventHandlers

#End Region 'Functions

End Class
