' Keeps the active shopping cart's prices, references and images in step with the server and with
' a local XML file. Repricing sends the whole cart in one call, writes each matched result onto
' the article or onto the article at Alters(0), prunes and adds alternatives, corrects quantities
' and reserves promo quantities before totals are recomputed. Reference edits go through a buffer,
' are validated, applied and persisted by XmlTShoppingCartCollObsWrite, and are rolled back if
' that write fails. Methods return a Short code and log exceptions to TLogCollObs instead of
' rethrowing. Option Compare Text makes = and <> string comparisons ignore case.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.IO.Packaging
Imports Telerik.Windows.Documents.Spreadsheet.Model
Imports Telerik.Windows.Documents.Spreadsheet.FormatProviders.OpenXml.Xlsx
Imports Telerik.Windows.Documents.Spreadsheet.Utilities

Imports System.Management
Imports System.IO
Imports System.Windows
Imports System.Windows.Input
Imports System.Collections.ObjectModel
Imports System.Security.Cryptography
Imports System.Xml
Imports System.Xml.Serialization
Imports System.ComponentModel.DataAnnotations

Imports Telerik.Windows.Controls
Imports Telerik.Windows.Controls.FixedDocumentViewers
Imports Telerik.Windows.Data

Imports DaltaDex.ENUMS
Imports DaltaDex.MSG
Imports DaltaDex.LYFN_0001

Imports BTRF03ServiceSL


Partial Public Class PBLMainExt
    Inherits PBLMainBase

    ' #############################################
    ' SHOPPINGCART FUNCTIONS
    ' #############################################

    Public Function RecalculatePricesOfShoppingCart(pSearchNewAlternatives As Boolean) As Short
        ' Prices the whole active cart in one server round trip and then reconciles the reply item
        ' by item. Returns the server's return code, 0 when there is no active cart or it has no
        ' items, or -1 after logging an exception. Changes already applied to earlier items stay
        ' in place if an exception interrupts a later one.
        Dim vActualArticle As TArticleType = Nothing
        Dim vActualAlternative As TArticleType = Nothing
        ' Progress marker advanced as the method runs; the Catch copies it into the log entry so
        ' the last step reached can be found.
        Dim vPosition As String = "?.?"
        Dim vReturnCode As Short
        Dim vTINVArticlePriceInfoCollStruct As TINVArticlePriceInfoCollStruct_V2 = Nothing
        Dim vTINVArticlePriceInfoStruct As TINVArticlePriceInfoStruct_V2
        Dim vTINVArticlePriceInfoCollItemStruct As TINVArticlePriceInfoCollItemStruct_V2
        ' Remainder of the quantity divided by the minimum order quantity, used to round a
        ' quantity up to the next whole multiple.
        Dim vModulo As Decimal
        Dim vTWMSPPReservedStruct As TWMSPPReservedStruct

        Try
            vPosition = "1.0"

            ' The wait cursor covers the pricing call and every per-item reservation call; the
            ' Finally block clears it on every exit path, including exceptions.
            Mouse.OverrideCursor = Cursors.Wait

            ' Add all TShoppingCartItems to Thrift collection
            If TShoppingCartActive IsNot Nothing AndAlso TShoppingCartActive.TShoppingCartItemCollObs IsNot Nothing Then
                If TShoppingCartActive.TShoppingCartItemCollObs.Count > 0 Then
                    vTINVArticlePriceInfoCollStruct = New TINVArticlePriceInfoCollStruct_V2
                    vTINVArticlePriceInfoCollStruct.FlxTGLBReturn = New TGLBReturnStruct
                    vTINVArticlePriceInfoCollStruct.FlxTINVArticlePriceInfoStructColl = New List(Of TINVArticlePriceInfoStruct_V2)

                    ' Only add the top level ShoppingCartItems, not the alternatives.
                    For Each vTShoppingCartItem In TShoppingCartActive.TShoppingCartItemCollObs
                        ' A cart item whose article is an alternative is priced through the
                        ' article at Alters(0), so the request carries that article and its
                        ' alternative list rather than the alternative itself; the second pass
                        ' makes the same choice so its lookup finds the entry built here.
                        If vTShoppingCartItem.TArticle.IsAlter Then
                            vActualArticle = vTShoppingCartItem.TArticle.Alters(0)
                        Else
                            vActualArticle = vTShoppingCartItem.TArticle
                        End If

                        vTINVArticlePriceInfoStruct = New TINVArticlePriceInfoStruct_V2
                        vTINVArticlePriceInfoStruct.FlxTGLBReturn = New TGLBReturnStruct
                        vTINVArticlePriceInfoStruct.FlxTINVArticlePriceInfoAlternativesStructColl = New List(Of TINVArticlePriceInfoCollItemStruct_V2)
                        vTINVArticlePriceInfoStruct.FlxArticleName = vActualArticle.Name
                        vTINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1 = New TARTARTICStruct_V1
                        vTINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.TGLBReturn = New TGLBReturnStruct
                        vTINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldName = vActualArticle.Name
                        ' PromoUID is sent in braces format, and the reply is matched on both the
                        ' name and this string, upper-cased on both sides, so two cart items with
                        ' the same name but different promotions are matched separately.
                        vTINVArticlePriceInfoStruct.FlxPromoCode = vActualArticle.PromoUID.ToString("B")

                        ' Every alternative currently attached is sent, so the reply can price
                        ' each one and the second pass can drop those it no longer returns.
                        For Each vAlternative In vActualArticle.Alters
                            vTINVArticlePriceInfoCollItemStruct = New TINVArticlePriceInfoCollItemStruct_V2
                            vTINVArticlePriceInfoCollItemStruct.FlxArticleName = vAlternative.Name
                            vTINVArticlePriceInfoCollItemStruct.FlxTGLBReturn = New TGLBReturnStruct
                            vTINVArticlePriceInfoCollItemStruct.FlxTARTARTICStruct_V1 = New TARTARTICStruct_V1
                            vTINVArticlePriceInfoCollItemStruct.FlxTARTARTICStruct_V1.FldName = vAlternative.Name
                            vTINVArticlePriceInfoCollItemStruct.FlxPromoCode = vAlternative.PromoUID.ToString("B")
                            vTINVArticlePriceInfoCollItemStruct.FlxTARTARTICStruct_V1.TGLBReturn = New TGLBReturnStruct
                            vTINVArticlePriceInfoStruct.FlxTINVArticlePriceInfoAlternativesStructColl.Add(vTINVArticlePriceInfoCollItemStruct)
                        Next

                        vTINVArticlePriceInfoCollStruct.FlxTINVArticlePriceInfoStructColl.Add(vTINVArticlePriceInfoStruct)
                    Next

                    ' One call covers the whole cart. The request object is replaced by the reply,
                    ' and only the collection-level return code decides whether any result is
                    ' applied.
                    vTINVArticlePriceInfoCollStruct = Thrift03Client.WIU00_CalculateArticlePricesInclAlternatives_V2(TRELCompa.fldRELUid, ActiveCurrency, pSearchNewAlternatives, TShoppingCartActive.IsAlphaScaleOrder, String.Empty, String.Empty, vTINVArticlePriceInfoCollStruct)
                    vReturnCode = vTINVArticlePriceInfoCollStruct.FlxTGLBReturn.ReturnCode

                    ' Walk the options
                    If vReturnCode = 0 Then

                        ' Second pass over the same cart items, choosing the article exactly as
                        ' the first pass did.
                        For Each vTShoppingCartItemType In TShoppingCartActive.TShoppingCartItemCollObs

                            If vTShoppingCartItemType.TArticle.IsAlter Then
                                vActualArticle = vTShoppingCartItemType.TArticle.Alters(0)
                            Else
                                vActualArticle = vTShoppingCartItemType.TArticle
                            End If

                            ' Search the correct one from the collection
                            vTINVArticlePriceInfoStruct = vTINVArticlePriceInfoCollStruct.FlxTINVArticlePriceInfoStructColl.FirstOrDefault(Function(pItem) pItem.FlxArticleName = vActualArticle.Name AndAlso pItem.FlxPromoCode.ToUpper.Equals(vActualArticle.PromoUID.ToString("B").ToUpper))
                            If vTINVArticlePriceInfoStruct IsNot Nothing Then

                                ' ArticleExistsForAPF is only ever set here, for articles the
                                ' reply contains; it is not cleared for articles the reply lacks.
                                vActualArticle.ArticleExistsForAPF = True

                                ' If BaseArticleId is filled and is different from article Name then change Name
                                If vTINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldName <> String.Empty AndAlso vTINVArticlePriceInfoStruct.FlxArticleName <> vTINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldName Then
                                    vActualArticle.Name = vTINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldName
                                    vActualArticle.Description2 = $"({vTINVArticlePriceInfoStruct.FlxArticleName}) {vActualArticle.Description2}"
                                End If

                                ' Articles marked as unavailable in Description2 cannot be ordered.
                                If vTINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldDescription2.ToUpper = "UNAVAILABLE" Then
                                    vActualArticle.IsUnavailable = True
                                    vActualArticle.Description2 = My.Resources.Resources.Unavailable_cannot_be_ordered
                                End If

                                vActualArticle.Discount = vTINVArticlePriceInfoStruct.FlxDiscount
                                vActualArticle.MinimumOrderQuantity = vTINVArticlePriceInfoStruct.FlxMinimumOrderQuantity
                                vActualArticle.Multiply = vTINVArticlePriceInfoStruct.FlxMultiply
                                vActualArticle.PurchasePrice = vTINVArticlePriceInfoStruct.FlxCalculatedPrice
                                vActualArticle.SalesPrice = vTINVArticlePriceInfoStruct.FlxGrossPrice
                                vActualArticle.ScrapValue = vTINVArticlePriceInfoStruct.FlxScrapValue
                                vActualArticle.PromoDurationLeft = vTINVArticlePriceInfoStruct.FlxPromoDurationLeft
                                vActualArticle.PromoMaxQuantity = vTINVArticlePriceInfoStruct.FlxPromoMaxQuantity
                                vActualArticle.PromoPrice = vTINVArticlePriceInfoStruct.FlxPromoPrice

                                vActualArticle.Currency = ActiveCurrency
                                vActualArticle.HasValidatedPrice = True

                                ' Walk the options
                                If vActualArticle.Alters.Count > 0 Then
                                    ' Walks backwards because entries are removed inside the loop;
                                    ' removing index i leaves indexes 0 to i-1 where they were, so
                                    ' no alternative is skipped.
                                    For vCounter As Integer = vActualArticle.Alters.Count - 1 To 0 Step -1
                                        vActualAlternative = vActualArticle.Alters(vCounter)

                                        ' Alternatives are matched by name and PromoUID in the same way
                                        ' as the top-level article.
                                        vTINVArticlePriceInfoCollItemStruct = vTINVArticlePriceInfoStruct.FlxTINVArticlePriceInfoAlternativesStructColl.FirstOrDefault(Function(pItem) pItem.FlxArticleName = vActualAlternative.Name AndAlso pItem.FlxPromoCode.ToUpper.Equals(vActualAlternative.PromoUID.ToString("B").ToUpper))
                                        If vTINVArticlePriceInfoCollItemStruct IsNot Nothing Then
                                            ' An alternative stays only if the reply has an entry
                                            ' for it with a calculated price above zero; a missing
                                            ' entry, or a price of zero or less, removes it from
                                            ' Alters.
                                            If vTINVArticlePriceInfoCollItemStruct.FlxCalculatedPrice > 0 Then
                                                vActualAlternative.SalesPrice = vTINVArticlePriceInfoCollItemStruct.FlxGrossPrice
                                                vActualAlternative.Discount = vTINVArticlePriceInfoCollItemStruct.FlxDiscount
                                                vActualAlternative.PurchasePrice = vTINVArticlePriceInfoCollItemStruct.FlxCalculatedPrice
                                                vActualAlternative.ScrapValue = vTINVArticlePriceInfoCollItemStruct.FlxScrapValue
                                                vActualAlternative.PromoDurationLeft = vTINVArticlePriceInfoCollItemStruct.FlxPromoDurationLeft
                                                vActualAlternative.PromoMaxQuantity = vTINVArticlePriceInfoCollItemStruct.FlxPromoMaxQuantity
                                                vActualAlternative.PromoPrice = vTINVArticlePriceInfoCollItemStruct.FlxPromoPrice

                                                vActualAlternative.Currency = ActiveCurrency
                                                vActualAlternative.HasValidatedPrice = True
                                                vActualAlternative.IsAlter = True

                                                ' When the cart item holds an alternative, the cart
                                                ' item's own TArticle is updated from the entry in
                                                ' Alters(0).Alters whose name matches, ignoring
                                                ' case. The promo fields are not copied on this
                                                ' path.
                                                If vTShoppingCartItemType.TArticle.IsAlter Then
                                                    ' Since the TArticle itself is an Alternative, the SalesPrice, PurchasePrice and ScrapValue have to be updated as well.
                                                    If vActualAlternative.Name = vTShoppingCartItemType.TArticle.Name Then
                                                        vTShoppingCartItemType.TArticle.SalesPrice = vActualAlternative.SalesPrice
                                                        vTShoppingCartItemType.TArticle.Discount = vActualAlternative.Discount
                                                        vTShoppingCartItemType.TArticle.PurchasePrice = vActualAlternative.PurchasePrice
                                                        vTShoppingCartItemType.TArticle.ScrapValue = vActualAlternative.ScrapValue
                                                        vTShoppingCartItemType.TArticle.Currency = ActiveCurrency
                                                        vTShoppingCartItemType.TArticle.HasValidatedPrice = True
                                                    End If
                                                End If
                                            Else
                                                vActualArticle.Alters.Remove(vActualAlternative)
                                            End If
                                        Else
                                            vActualArticle.Alters.Remove(vActualAlternative)
                                        End If
                                    Next
                                End If

                                For Each vTINVArticlePriceInfoCollItemStruct In vTINVArticlePriceInfoStruct.FlxTINVArticlePriceInfoAlternativesStructColl
                                    vPosition = "6.0"

                                    ' New alternatives are found by name here, ignoring case
                                    ' under Option Compare Text, while the loop above matches
                                    ' by name and PromoUID. Only descriptions and price fields are
                                    ' filled in, and PromoUID is not set here.
                                    If Not vActualArticle.Alters.Any(Function(pItem) pItem.Name = vTINVArticlePriceInfoCollItemStruct.FlxTARTARTICStruct_V1.FldName) Then
                                        ' Example: the reply lists X with a calculated price of 12
                                        ' and Alters has no X, so a new alternative X is appended
                                        ' with that price; an unknown entry priced 0 is ignored.
                                        ' IsAlter is not set on these new entries, unlike the
                                        ' updated ones above.
                                        If vTINVArticlePriceInfoCollItemStruct.FlxCalculatedPrice > 0 Then
                                            vPosition = "6.1"

                                            Dim vAlter As TArticleType = New TArticleType
                                            vAlter.Name = vTINVArticlePriceInfoCollItemStruct.FlxTARTARTICStruct_V1.FldName
                                            vAlter.Description1 = vTINVArticlePriceInfoCollItemStruct.FlxTARTARTICStruct_V1.FldDescription1
                                            vAlter.Description2 = vTINVArticlePriceInfoCollItemStruct.FlxTARTARTICStruct_V1.FldDescription2
                                            vAlter.Description3 = vTINVArticlePriceInfoCollItemStruct.FlxTARTARTICStruct_V1.FldDescription3
                                            vAlter.PurchasePrice = vTINVArticlePriceInfoCollItemStruct.FlxCalculatedPrice
                                            vAlter.SalesPrice = vTINVArticlePriceInfoCollItemStruct.FlxGrossPrice
                                            vAlter.Currency = ActiveCurrency
                                            vAlter.Discount = vTINVArticlePriceInfoCollItemStruct.FlxDiscount
                                            vAlter.ScrapValue = vTINVArticlePriceInfoCollItemStruct.FlxScrapValue
                                            vAlter.HasValidatedPrice = True

                                            vPosition = "6.2"
                                            vActualArticle.Alters.Add(vAlter)

                                            vPosition = "6.3"
                                        End If
                                    End If
                                Next

                                ' Test if the TShoppingCartItem.Article must be replaced, in case it is an alternative.
                                If vTShoppingCartItemType.TArticle.IsAlter Then
                                    ' The alternative held by the cart item is kept only while an
                                    ' alternative with the same PromoUID is still under Alters(0).
                                    ' If the pruning above removed it, the cart item switches to
                                    ' the priced article itself, which the quantity and promo
                                    ' steps below then use.
                                    If Not vTShoppingCartItemType.TArticle.Alters(0).Alters.Any(Function(pItem) pItem.PromoUID = vTShoppingCartItemType.TArticle.PromoUID) Then
                                        ' Replacing the ShoppingCartItem which is being treated as an alternative, will force the PromoCode to be the BaseArticleId
                                        If vTShoppingCartItemType.TArticle.IsAlter Then
                                            vTShoppingCartItemType.TArticle = vActualArticle
                                        End If
                                    End If
                                End If

                                ' Fix the quantity if needed
                                If vTShoppingCartItemType.Quantity < vTShoppingCartItemType.TArticle.MinimumOrderQuantity Then
                                    vTShoppingCartItemType.Quantity = vTShoppingCartItemType.TArticle.MinimumOrderQuantity
                                Else
                                    If vTShoppingCartItemType.TArticle.Multiply Then
                                        vModulo = vTShoppingCartItemType.Quantity Mod vTShoppingCartItemType.TArticle.MinimumOrderQuantity

                                        ' vActualArticle.Multiply cannot be based on vActualArticle.MinimumOrderQuantity = 0. PriceComputer checks for that. So ignore this case.
                                        ' See PriceComputer ArticlePriceLessQuantityArticles procedure for more info on that.
                                        If vModulo <> 0 Then
                                            vTShoppingCartItemType.Quantity = vTShoppingCartItemType.Quantity + (vTShoppingCartItemType.TArticle.MinimumOrderQuantity - vModulo)
                                        End If
                                    End If
                                End If

                                ' After this function is finished, the only purpose of the TShoppingCartActiveItem.PromoCode is to be used to find out if an article had a promocode for which 
                                ' we won, or did not win a specific promo changed price
                                If vReturnCode = 0 Then
                                    ' Promotional Prices
                                    If IsEnabledPromoPrices Then
                                        ' A reservation is requested only for articles with a
                                        ' promo price above zero while the promo feature is
                                        ' enabled, with one server call per such item, carrying
                                        ' the quantity as already corrected above.
                                        If vTShoppingCartItemType.TArticle.PromoPrice > 0 Then
                                            ' Quantity present in the cart is compared against the MaxPromoQuantity available
                                            vTWMSPPReservedStruct = Thrift03Client.WIU00_PPSetReservedArticle_V0(TRELCompa.fldRELUid, vTShoppingCartItemType.TArticle.PromoUID.ToString("B"), vTShoppingCartItemType.TArticle.Name, vTShoppingCartItemType.Quantity)
                                            ' On success the server's values replace the promo
                                            ' fields and the quantity is split. Example: quantity
                                            ' 10 with 4 reserved gives PromoQuantity 4 and
                                            ' NormalQuantity 6. A non-zero code leaves the promo
                                            ' fields and the split as they were and does not
                                            ' change the method's return code.
                                            If vTWMSPPReservedStruct.TGLBReturn.ReturnCode = 0 Then
                                                ' Here, we check if the PromoMaxQuantity has changed
                                                vTShoppingCartItemType.TArticle.PromoDurationLeft = vTWMSPPReservedStruct.ReservedDurationLeft
                                                vTShoppingCartItemType.TArticle.PromoMaxQuantity = vTWMSPPReservedStruct.PromoMaxQuantity
                                                vTShoppingCartItemType.TArticle.PromoPrice = vTWMSPPReservedStruct.PromoPrice
                                                ' The returned UID must be in braces format; any
                                                ' other shape makes ParseExact throw, which ends the
                                                ' method through the Catch with -1.
                                                vTShoppingCartItemType.TArticle.PromoUID = Guid.ParseExact(vTWMSPPReservedStruct.UID, "B")
                                                vTShoppingCartItemType.PromoQuantity = vTWMSPPReservedStruct.ReservedQuantity
                                                vTShoppingCartItemType.NormalQuantity = vTShoppingCartItemType.Quantity - vTWMSPPReservedStruct.ReservedQuantity
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Next

                        ' Totals are recomputed once, after every item has been repriced,
                        ' quantity-corrected and reserved, so they use the final quantities.
                        If vReturnCode = 0 Then
                            ' Calculate the TotalPrices again.
                            TShoppingCartActive.CalculateTotalPrices()
                        End If
                    End If
                End If
            End If

            Return vReturnCode
        Catch ex As Exception
            ' Each Catch in this file records its own location GUID, the return code so far and
            ' the last position marker in TLogCollObs; the caller only sees -1.
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{96DF1A1A-E3F1-4D23-9CD2-6F2D5E085BC9}")
            TLog.FriendlyCode = vReturnCode
            TLog.Message = "Exception occurred"
            TLog.Position = vPosition
            TLogCollObs.Add(TLog)

            Return -1
        Finally
            Mouse.OverrideCursor = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Delegates to the grid's ExportToXlsx, passing the active cart's Reference, and hands back
    ''' that return code. Any exception, including one raised when there is no active cart, is
    ''' logged and gives -1.
    ''' </summary>
    Public Function ExportShoppingCartPrices() As Short
        Dim vReturnCode As Short
        Dim vPosition As String = "?.?"

        Try
            vPosition = "1.0"

            vReturnCode = WINMain.UCRadGridViewShoppingCartItems.ExportToXlsx(TShoppingCartActive.Reference)
            If vReturnCode = 0 Then
                vPosition = "1.1"
            End If
        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{93E6DA58-36FE-4603-9FF5-BDABD8C60230}")
            TLog.FriendlyCode = vReturnCode
            TLog.Message = "Exception occurred"
            TLog.Position = vPosition
            TLogCollObs.Add(TLog)

            Return -1
        End Try

        Return vReturnCode
    End Function

    ''' <summary>
    ''' Copies the current Reference into the edit buffer that SaveReference validates, then raises
    ''' the editing flag. The cart itself is not changed until a save succeeds.
    ''' </summary>
    Public Sub StartEditReference()
        TShoppingCartActiveNewReference = TShoppingCartActive.Reference
        IsEditingTShoppingCartActiveReference = True
    End Sub

    ''' <summary>
    ''' Cancelling only sets the not-editing flag. The buffer keeps the abandoned text until
    ''' StartEditReference overwrites it, and the cart's Reference was never changed.
    ''' </summary>
    Public Sub CancelEditReference()
        IsNotEditingTShoppingCartActiveReference = True
    End Sub

    ''' <summary>
    ''' Same buffer-and-flag pattern as StartEditReference, for WACSReference.
    ''' </summary>
    Public Sub StartEditWACSReference()
        TShoppingCartActiveNewWACSReference = TShoppingCartActive.WACSReference
        IsEditingTShoppingCartActiveWACSReference = True
    End Sub

    Public Sub CancelEditWACSReference()
        IsNotEditingTShoppingCartActiveWACSReference = True
    End Sub

    ''' <summary>
    ''' Validates the buffered reference and, if it differs from the current one, applies and
    ''' persists it. Returns 0 when saved or when nothing changed, -100 for an empty value or a
    ''' failed write, -101 for characters not allowed in file names, and -1 after an exception.
    ''' </summary>
    Public Function SaveReference() As Short
        Dim vReturnCode As Short
        Dim vPosition As String = "?.?"
        Dim vPreviousReference As String = String.Empty

        Try
            vPosition = "1.0"

            ' String.Equals compares ordinally and is not affected by Option Compare Text, so a
            ' change in letter case alone counts as a new reference and is saved.
            If Not TShoppingCartActiveNewReference.Equals(TShoppingCartActive.Reference) Then
                If String.IsNullOrWhiteSpace(TShoppingCartActiveNewReference) Then
                    vPosition = "2.1"

                    NotValidReferenceMessage = My.Resources.Reference_can_not_be_empty

                    IsNotValidTShoppingCartActiveNewReference = True
                    UpdateStatusBarMessage(NotValidReferenceMessage, TStatusBarMessageTypeEnum.Validation, 0)

                    vReturnCode = -100
                ElseIf ContainsInvalidFileNameChars(TShoppingCartActiveNewReference) Then
                    vPosition = "2.2"

                    NotValidReferenceMessage = My.Resources.Reference_contains_invalid_cha

                    IsNotValidTShoppingCartActiveNewReference = True
                    UpdateStatusBarMessage(NotValidReferenceMessage, TStatusBarMessageTypeEnum.Validation, 0)

                    vReturnCode = -101
                End If

                ' The new value is assigned before writing because the writer serializes the whole
                ' cart collection, active cart included; the file only gets the new reference if
                ' it is already in place.
                If vReturnCode = 0 Then
                    vPosition = "1.1"

                    vPreviousReference = TShoppingCartActive.Reference
                    TShoppingCartActive.Reference = TShoppingCartActiveNewReference

                    vPosition = "1.2"
                    vReturnCode = XmlTShoppingCartCollObsWrite()
                End If

                If vReturnCode = 0 Then
                    vPosition = "1.3"

                    UpdateStatusBarMessage(My.Resources.Successfully_saved_new_referen, TStatusBarMessageTypeEnum.Info, 0)

                    IsValidTShoppingCartActiveNewReference = True
                    IsNotEditingTShoppingCartActiveReference = True
                ElseIf vReturnCode <> -100 AndAlso vReturnCode <> -101 Then
                    vPosition = "3.1"

                    TShoppingCartActive.Reference = vPreviousReference

                    NotValidReferenceMessage = My.Resources.Something_went_wrong_trying_to

                    IsNotValidTShoppingCartActiveNewReference = True
                    UpdateStatusBarMessage(NotValidReferenceMessage, TStatusBarMessageTypeEnum.Validation, 0)

                    vReturnCode = -100
                End If
            End If

            vPosition = "1.5"

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{2B154CF1-E385-4D4F-9C97-C8270DD40734}")
            TLog.FriendlyCode = vReturnCode
            TLog.Message = "Exception occurred"
            TLog.Position = vPosition
            TLogCollObs.Add(TLog)

            Return -1
        End Try

        Return vReturnCode
    End Function

    ''' <summary>
    ''' Same validate, apply, persist and restore sequence as SaveReference, applied to
    ''' WACSReference with its own messages and flags; the return codes mean the same.
    ''' </summary>
    Public Function SaveWACSReference() As Short
        Dim vReturnCode As Short
        Dim vPosition As String = "?.?"
        Dim vPreviousReference As String = String.Empty

        Try
            vPosition = "1.0"

            If Not TShoppingCartActiveNewWACSReference.Equals(TShoppingCartActive.WACSReference) Then
                If String.IsNullOrWhiteSpace(TShoppingCartActiveNewWACSReference) Then
                    vPosition = "2.1"

                    NotValidWACSReferenceMessage = My.Resources.WACSReference_can_not_be_empty

                    IsNotValidTShoppingCartActiveNewWACSReference = True
                    UpdateStatusBarMessage(NotValidWACSReferenceMessage, TStatusBarMessageTypeEnum.Validation, 0)

                    vReturnCode = -100
                ElseIf ContainsInvalidFileNameChars(TShoppingCartActiveNewWACSReference) Then
                    vPosition = "2.2"

                    NotValidWACSReferenceMessage = My.Resources.WACSReference_contains_invalid

                    IsNotValidTShoppingCartActiveNewWACSReference = True
                    UpdateStatusBarMessage(NotValidWACSReferenceMessage, TStatusBarMessageTypeEnum.Validation, 0)

                    vReturnCode = -101
                End If

                If vReturnCode = 0 Then
                    vPosition = "1.1"

                    vPreviousReference = TShoppingCartActive.WACSReference
                    TShoppingCartActive.WACSReference = TShoppingCartActiveNewWACSReference

                    vPosition = "1.2"
                    vReturnCode = XmlTShoppingCartCollObsWrite()
                End If

                If vReturnCode = 0 Then
                    vPosition = "1.3"

                    UpdateStatusBarMessage(My.Resources.Successfully_saved_New_WACS_Re, TStatusBarMessageTypeEnum.Info, 0)

                    IsValidTShoppingCartActiveNewWACSReference = True
                    IsNotEditingTShoppingCartActiveWACSReference = True
                ElseIf vReturnCode <> -100 AndAlso vReturnCode <> -101 Then
                    vPosition = "3.1"

                    TShoppingCartActive.WACSReference = vPreviousReference

                    NotValidWACSReferenceMessage = My.Resources.Something_went_wrong_trying_to3

                    IsNotValidTShoppingCartActiveNewWACSReference = True
                    UpdateStatusBarMessage(NotValidWACSReferenceMessage, TStatusBarMessageTypeEnum.Validation, 0)

                    vReturnCode = -100
                End If
            End If

            vPosition = "1.5"

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{562FF394-384D-4440-AA7A-1202E45F6B4D}")
            TLog.FriendlyCode = vReturnCode
            TLog.Message = "Exception occurred"
            TLog.Position = vPosition
            TLogCollObs.Add(TLog)

            Return -1
        End Try

        Return vReturnCode
    End Function

    ''' <summary>
    ''' Lets the user pick one or more image files and appends each file's raw bytes to the active
    ''' cart's Images; cancelling adds nothing and returns 0. The cart is not written to disk here.
    ''' If reading a file throws, the files read before it stay added and -1 is returned.
    ''' </summary>
    Public Function AddImagesToTshoppingCartActive() As Short
        Dim vReturnCode As Short
        Dim vPosition As String = "?.?"
        Dim vOpenFileDialog As System.Windows.Forms.OpenFileDialog = Nothing

        Try
            vPosition = "1.0"

            vOpenFileDialog = New System.Windows.Forms.OpenFileDialog
            ' Only .jpg, .png and .bmp files are offered; the bytes are stored as read from disk,
            ' without decoding.
            vOpenFileDialog.Filter = "Image Files|*.jpg;*.png;*.bmp"
            vOpenFileDialog.Multiselect = True

            vPosition = "1.1"

            If vOpenFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                For Each vFullFileName In vOpenFileDialog.FileNames
                    TShoppingCartActive.Images.Add(File.ReadAllBytes(vFullFileName))
                Next

                vPosition = "1.2"
            End If

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{EB8E1534-F34B-444C-9319-6E067428665D}")
            TLog.FriendlyCode = vReturnCode
            TLog.Message = "Exception occurred"
            TLog.Position = vPosition
            TLogCollObs.Add(TLog)

            Return -1
        Finally
            ' The dialog is a disposable WinForms component, so it is disposed on every path,
            ' including cancel and exceptions.
            If vOpenFileDialog IsNot Nothing Then
                vOpenFileDialog.Dispose()
                vOpenFileDialog = Nothing
            End If
        End Try

        Return vReturnCode
    End Function

    ''' <summary>
    ''' Removes an image by the array passed in. Arrays compare by reference, so with default
    ''' equality only the same array instance taken from Images is removed; a copy with equal bytes
    ''' stays, and the method still returns 0. Nothing is persisted here.
    ''' </summary>
    Public Function DeleteImageFromTShoppingCartActive(pByteArray As Byte()) As Short
        Dim vReturnCode As Short
        Dim vPosition As String = "?.?"

        Try
            vPosition = "1.0"

            TShoppingCartActive.Images.Remove(pByteArray)

            vPosition = "1.1"
        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{475AB47A-18B8-4FC2-8988-20BBCA4192DF}")
            TLog.FriendlyCode = vReturnCode
            TLog.Message = "Exception occurred"
            TLog.Position = vPosition
            TLogCollObs.Add(TLog)

            Return -1
        End Try

        Return vReturnCode
    End Function

    ''' <summary>
    ''' Serializes every cart in TShoppingCartCollObs, not only the active one, to
    ''' shoppingcartsTest.xml in a folder named by Application.ApplicationName under the roaming
    ''' ApplicationData folder, replacing the file's previous content. Returns 0, or -1 after
    ''' logging; SaveReference and SaveWACSReference use this to decide whether to restore the old
    ''' value.
    ''' </summary>
    Public Function XmlTShoppingCartCollObsWrite() As Short
        Dim vReturnCode As Short
        Dim vPosition As String = "?.?"
        Dim vXmlWriterSettings As XmlWriterSettings
        Dim vXmlWriter As XmlWriter = Nothing

        Try
            vPosition = "1.0"

            vXmlWriterSettings = New XmlWriterSettings
            vXmlWriterSettings.Indent = True

            vPosition = "1.1"

            ' The target folder must already exist; XmlWriter.Create does not create it, and a
            ' missing folder throws into the Catch.
            vXmlWriter = XmlWriter.Create(System.IO.Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Application.ApplicationName, "shoppingcartsTest.xml"), vXmlWriterSettings)

            ' The serializer is built from the collection's runtime type, so the XML layout
            ' follows that type's public serializable members.
            Dim vXmlSerializer As New XmlSerializer(TShoppingCartCollObs.GetType)

            vPosition = "1.2"
            vXmlSerializer.Serialize(vXmlWriter, TShoppingCartCollObs)

            vPosition = "1.3"

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{ABB409C7-A463-48D5-88BA-E1D27351B331}")
            TLog.FriendlyCode = vReturnCode
            TLog.Message = "Exception occurred"
            TLog.Position = vPosition
            TLogCollObs.Add(TLog)

            Return -1
        Finally
            If vXmlWriter IsNot Nothing Then
                vXmlWriter.Dispose()
                vXmlWriter.Close()
            End If
        End Try

        Return vReturnCode
    End Function

    ' #############################################
    ' SETTINGS FUNCTIONS
    ' #############################################
    Private Sub WINSettings_ClearShoppingCarts(sender As Object, e As EventArgs) Handles WINSettings.ClearShoppingCarts
        ' Handles the settings window's request to delete all carts. After a Yes confirmation it
        ' releases promo reservations, empties the collection, drops the active cart and writes
        ' the empty collection to disk. When there are no carts nothing happens and no question is
        ' asked.
        Dim vPosition As String = "?.?"
        Dim vReturnCode As Short
        Dim vMessageCaption As String = String.Empty
        Dim vTGLBReturnStruct As TGLBReturnStruct = New TGLBReturnStruct
        Dim vMessageBoxResult As MessageBoxResult

        Try
            vPosition = "1.0"

            If TShoppingCartCollObs IsNot Nothing AndAlso TShoppingCartCollObs.Count > 0 Then
                vPosition = "1.1"
                vMessageBoxResult = MessageBox.Show(My.Resources.Are_you_sure_you_want_to_delet0, My.Resources.Delete_all_shopping_carts, MessageBoxButton.YesNo)

                ' Any answer other than Yes leaves every cart and reservation untouched.
                If vMessageBoxResult <> MessageBoxResult.Yes Then
                    Exit Sub
                End If

                vPosition = "1.2"

                ' Make sure every reserved article is free again.
                For Each vTShoppingCartType In TShoppingCartCollObs
                    ' One release call is made for each item whose PromoUID is not Guid.Empty,
                    ' across all carts. The result is kept but not checked, so a failed release
                    ' does not stop the clearing; an exception from any call ends the handler
                    ' before Clear, leaving all carts in place.
                    For Each vTShoppingCartItemType In vTShoppingCartType.TShoppingCartItemCollObs
                        If vTShoppingCartItemType.TArticle.PromoUID <> Guid.Empty Then
                            vTGLBReturnStruct = Thrift03Client.WIU00_PPSetReleaseReserved_V0(TRELCompa.fldRELUid, vTShoppingCartItemType.TArticle.PromoUID.ToString("B"))
                        End If
                    Next
                Next

                ' Clearing happens only after every release call has returned. The active cart is
                ' dropped along with the collection, so later readers of TShoppingCartActive must
                ' handle Nothing.
                TShoppingCartCollObs.Clear()
                TShoppingCartActive = Nothing

                vPosition = "1.3"
                ' Writing the empty collection replaces the file's previous content. The handler
                ' has no caller to report to, so a failed write shows only in the log entry the
                ' writer adds.
                vReturnCode = XmlTShoppingCartCollObsWrite()
                If vReturnCode = 0 Then
                    vPosition = "1.3"
                End If
            End If

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{DE61A389-CE6C-4AF9-B0B5-54225CC49914}")
            TLog.FriendlyCode = vReturnCode
            TLog.Message = "Exception occurred"
            TLog.Position = vPosition
            TLogCollObs.Add(TLog)

            vReturnCode = -1
        End Try
    End Sub

End Class
