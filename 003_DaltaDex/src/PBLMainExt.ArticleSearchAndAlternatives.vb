' Adds articles to the active shopping cart from a brand and article code, and fetches alternative
' articles for cart lines on a background worker. AddArticleBySearchedArticleNumber checks the
' input, applies brand-specific code rules and makes sure a cart is active. It then prices a
' single name through CalculatePriceForArticleNameCollObs and adds the result with
' AddToShoppingCart. The worker's DoWork prices names in batches of five with alternatives enabled
' and reports each item's alternatives; ProgressChanged copies them onto matching cart lines, and
' RunWorkerCompleted starts a stock lookup and writes the carts. Option Compare Text makes every =
' and <> on strings here case-insensitive, so brand short codes and article names match whatever
' their case.
Option Compare Text

Imports BriteVex.EXT
Imports LyBAS01CL
Imports NorriNix.EXT
Imports DaltaDex.EXT
Imports Telerik.Windows.Controls
Imports BTRF03ServiceSL
Imports System.IO.Packaging
Imports System.Text.RegularExpressions
Imports Newtonsoft.Json
Imports System.Security.Cryptography
Imports Telerik.Windows
Imports System.Windows
Imports DaltaDex.ENUMS
Imports LyBAS01T.EXT
Imports LyADR_TYPES.EXT
Imports DaltaDex.EXT.CLS
Imports Microsoft.Web.WebView2.Core
Imports System.Timers
Imports LyADR_TYPES
Imports System.Windows.Input
Imports System.Reflection
Imports System.Linq.Expressions
Imports System.ComponentModel
Imports Telerik.Windows.Controls.GridView
Imports Telerik.Windows.Controls.Data.Filtering
Imports Telerik.Windows.Data
Imports System.Collections.ObjectModel
Imports System.Diagnostics.Eventing.Reader
Imports Telerik.Windows.Documents.Spreadsheet.FormatProviders.OpenXml.Xlsb
Imports System.Security.Policy
Imports Telerik.Windows.Documents.Model
Imports System.ServiceModel.Security
Imports System.Drawing.Imaging
Imports LyPRP_TYPES.EXT
Imports LyREL_TYPES.EXT
Imports LyART00WService
Imports System.Windows.Annotations
Imports DaltaDex.SCH00CService

Partial Public Class PBLMainExt
    Inherits PBLMainBase

    ''' <summary>
    ''' Returns -100 when no brand is selected, -101 for an empty code, -102 when the code has no
    ''' ASCII letter or digit, and -1 on an exception. Otherwise it returns the code of the last
    ''' step run: cart selection, pricing or AddToShoppingCart, where 0 means the article was added.
    ''' </summary>
    Public Function AddArticleBySearchedArticleNumber() As Int16
        ' Position is a checkpoint that is moved forward through the method so the exception log
        ' shows how far execution got.
        Dim Position As String = "?.?"
        Dim Ret As Int16
        Dim ArticleNumer As String = String.Empty
        Dim ArticleNumber2 As String = String.Empty
        Try
            Position = "1.0"
            ' The wait cursor is cleared in Finally, which also runs for the early Return
            ' statements below, so no path leaves it set.
            Mouse.OverrideCursor = Cursors.Wait

            Dim TArticleNameCollObs As New ObservableCollection(Of String)
            Dim TShoppingCartItemCollObs As New TShoppingCartItemCollObsType

            Position = "1.1"
            If SearchTBrand Is Nothing Then
                Position = "2.0"
                UpdateStatusBarMessage(My.Resources.You_must_select_a_brand, TStatusBarMessageTypeEnum.Validation, 5)
                Return -100
            ElseIf String.IsNullOrWhiteSpace(SearchArticleCode) Then
                Position = "3.0"
                UpdateStatusBarMessage(My.Resources.You_must_enter_an_article_code, TStatusBarMessageTypeEnum.Validation, 5)
                Return -101
            ElseIf Regex.Replace(SearchArticleCode, "[^a-zA-Z0-9]", "").Length = 0 Then
                Position = "4.0"
                UpdateStatusBarMessage(My.Resources.Enter_at_least_1_alphanumeric_, TStatusBarMessageTypeEnum.Validation, 5)
                Return -102
            Else

                Position = "1.2"
                LastTSearchMethod = TSearchMethodEnum.ArticleName
                ArticleNumer = SearchTBrand.fldShortCode & "-" & Regex.Replace(SearchArticleCode.Trim, "[^a-zA-Z0-9]", "").ToUpper
                ' Keeps only ASCII letters and digits and uppercases them, so " ab-12.3 " becomes
                ' "AB123"; this is the code that is actually searched.
                ArticleNumber2 = Regex.Replace(SearchArticleCode.Trim, "[^a-zA-Z0-9]", "").ToUpper

                'TEMPORARY FORMATTING PTCI 528
                If SearchTBrand.fldShortCode.ToUpper = "FI" Then
                    ' Left-pads with zeros to 13 characters, so "12345" becomes "0000000012345";
                    ' longer codes are kept whole because PadLeft never truncates.
                    ArticleNumber2 = ArticleNumber2.PadLeft(13, "0")
                    ' When the code ends in a letter, the third character is replaced by "K":
                    ' "12345A" pads to "000000012345A" and then becomes "00K000012345A". Padding
                    ' guarantees at least 13 characters, so index 2 always exists.
                    If Not IsNumeric(ArticleNumber2.Last) Then
                        ArticleNumber2 = ArticleNumber2.Remove(2, 1).Insert(2, "K")
                    End If
                ElseIf SearchTBrand.fldShortCode.ToUpper = "ME" Then
                    ' The -102 check guarantees at least one character, so index 0 exists; "123"
                    ' becomes "A123", while "X123" is left unchanged.
                    If IsNumeric(ArticleNumber2(0)) Then
                        ArticleNumber2 = ArticleNumber2.Insert(0, "A")
                    End If
                ElseIf SearchTBrand.fldShortCode.ToUpper = "IV" Then
                    If ArticleNumber2.StartsWith("0") Then
                        ' Strips every leading zero, so "007X" becomes "7X"; an all-zero code such
                        ' as "000" becomes empty and the search term is just "IV-".
                        ArticleNumber2 = ArticleNumber2.TrimStart("0")
                    End If
                End If

                ' A cart is selected again when none is active or the active one was opened for
                ' another search method. When this is skipped, Ret keeps its default of 0, so
                ' pricing goes ahead.
                If IsNothing(TShoppingCartActive) OrElse TShoppingCartActive.TSearchMethod <> LastTSearchMethod Then
                    Position = "2.1"
                    Ret = SelectShoppingCartToActivate()
                End If

                If Ret = 0 Then
                    ' The "BRAND-CODE" form matters, because CalculatePriceForArticleNameCollObs
                    ' takes the text before the first hyphen as the brand short code.
                    Dim SearchTerm As String = String.Format("{0}-{1}", SearchTBrand.fldShortCode, ArticleNumber2)
                    TArticleNameCollObs.Add(SearchTerm)

                    ' Alternatives are not requested for a direct search. The priced item is
                    ' appended to TShoppingCartItemCollObs through the ByRef parameter.
                    Ret = CalculatePriceForArticleNameCollObs(TArticleNameCollObs, False, TShoppingCartActive.IsAlphaScaleOrder, TShoppingCartItemCollObs)

                    If Ret = 0 Then

                        Ret = AddToShoppingCart(TShoppingCartItemCollObs)

                        If Ret = 0 Then

                            Position = "1.10"
                            UpdateStatusBarMessage(My.Resources.Succesfully_added_article_to_b, TStatusBarMessageTypeEnum.Info, 0)
                        End If

                    Else

                        ' This message is shown only when pricing fails; a nonzero code from
                        ' AddToShoppingCart produces no message here.
                        UpdateStatusBarMessage(My.Resources.Something_went_wrong_trying_to2, TStatusBarMessageTypeEnum.Errorr, 0)
                    End If
                End If
            End If

        Catch Ex As Exception
            ' FriendlyCode keeps the return code from before the failure, and Position shows the
            ' last checkpoint reached; the method then returns -1.
            TLog = New TLogType
            TLog.Executable = [Assembly].GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = MethodBase.GetCurrentMethod.Name
            TLog.Exception = Ex
            TLog.UniqueLocation = New Guid("{189B055B-5628-442A-B46A-2A6D2E134424}")
            TLog.FriendlyCode = Ret
            TLog.Message = "Exception occurred"
            TLog.Position = Position
            TLogCollObs.Add(TLog)
            Ret = -1
        Finally
            Mouse.OverrideCursor = Nothing
        End Try

        Return Ret

    End Function


    ''' <summary>
    ''' Runs on the worker thread. The argument type must be exactly GetAlternativesDoWorkEventArgs
    ''' (GetType.Equals rejects subclasses); otherwise e.Result is never set and the completion
    ''' handler sees Nothing.
    ''' </summary>
    Private Sub BackgroundWorkerGetAlternatives_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorkerGetAlternatives.DoWork

        Dim Position As String = "?.?"
        Dim Ret As Int16
        Dim TBrand As TARTTransType = Nothing
        Dim ArticleNumer As String = String.Empty

        Try
            Position = "1.0"
            If TypeOf sender Is BackgroundWorker AndAlso e.Argument.GetType.Equals(GetType(GetAlternativesDoWorkEventArgs)) Then
                Position = "1.1"
                ' Every requested name is added first with an empty collection, so names that are
                ' skipped or not priced still appear in the result. A duplicate name makes Add
                ' throw, which ends the work through the Catch with no result.
                Dim ResultCollObsDic As New Dictionary(Of String, TArticleCollObsType)
                Dim TBGW = CType(sender, BackgroundWorker)
                Dim TDoWorkEventArgs = CType(e.Argument, GetAlternativesDoWorkEventArgs)
                Dim TArticleNameCollObs As New ObservableCollection(Of String)
                Dim TShoppingCartItemCollObs = New TShoppingCartItemCollObsType

                Position = "1.2"
                For Each TArticleName In TDoWorkEventArgs.ArticleNames
                    Position = "1.3"
                    ResultCollObsDic.Add(TArticleName, New TArticleCollObsType)
                    ' Element 0 of the split is the brand short code, the same convention used by
                    ' the pricing method.
                    Dim TArticleNameArr() = TArticleName.Split("-")

                    Position = "1.4"
                    ' Brands are loaded only once, on the first name that needs them.
                    If TBrandCollobs Is Nothing Then
                        Position = "1.5"
                        Ret = GetAllBrands()
                    End If

                    ' The match is case-insensitive because of Option Compare Text. Names whose
                    ' prefix matches no brand are not priced and keep their empty entry.
                    Dim Brand = TBrandCollobs.FirstOrDefault(Function(F) F.fldShortCode = TArticleNameArr(0))
                    If Brand IsNot Nothing Then

                        TArticleNameCollObs.Add(TArticleName)

                        ' Names are priced five at a time. For example, 12 valid names give
                        ' batches of 5 and 5 inside the loop, and the last 2 are priced after it.
                        ' If a batch fails, it is not reset, so those names are retried together
                        ' with the next ones when the count reaches ten.
                        If TArticleNameCollObs.Count Mod 5 = 0 Then
                            Ret = CalculatePriceForArticleNameCollObs(TArticleNameCollObs, True, TShoppingCartActive.IsAlphaScaleOrder, TShoppingCartItemCollObs)
                            If Ret = 0 Then
                                For Each ShoppingCartItem In TShoppingCartItemCollObs
                                    ' The key is the name the service returned, which can differ
                                    ' from the requested name; the indexer then adds a new key
                                    ' instead of replacing the seeded one. Each pair is reported
                                    ' with percentage 0 so ProgressChanged can update the cart
                                    ' line at once.
                                    ResultCollObsDic(ShoppingCartItem.TArticle.Name) = New TArticleCollObsType(ShoppingCartItem.TArticle.Alters)
                                    TBGW.ReportProgress(0, New KeyValuePair(Of String, TArticleCollObsType)(ShoppingCartItem.TArticle.Name, ResultCollObsDic(ShoppingCartItem.TArticle.Name)))
                                Next

                                ' Fresh collections are needed because the pricing method appends
                                ' to its ByRef output and never clears it.
                                TArticleNameCollObs = New ObservableCollection(Of String)
                                TShoppingCartItemCollObs = New TShoppingCartItemCollObsType
                            End If

                        End If
                    End If

                Next

                ' Prices the leftover names that did not fill a batch of five.
                If TArticleNameCollObs.Count > 0 Then
                    Ret = CalculatePriceForArticleNameCollObs(TArticleNameCollObs, True, TShoppingCartActive.IsAlphaScaleOrder, TShoppingCartItemCollObs)
                    If Ret = 0 Then
                        For Each ShoppingCartItem In TShoppingCartItemCollObs
                            ResultCollObsDic(ShoppingCartItem.TArticle.Name) = New TArticleCollObsType(ShoppingCartItem.TArticle.Alters)
                            TBGW.ReportProgress(0, New KeyValuePair(Of String, TArticleCollObsType)(ShoppingCartItem.TArticle.Name, ResultCollObsDic(ShoppingCartItem.TArticle.Name)))
                        Next
                    End If
                End If

                ' The dictionary is empty only when no names were passed in; in that case Nothing
                ' is returned and the completion handler does nothing.
                If ResultCollObsDic IsNot Nothing AndAlso ResultCollObsDic.Count > 0 Then
                    e.Result = ResultCollObsDic
                    Position = "1.13"
                Else
                    e.Result = Nothing
                    Position = "1.14"
                End If

            End If

        Catch Ex As Exception
            TLog = New TLogType
            TLog.Executable = [Assembly].GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = MethodBase.GetCurrentMethod.Name
            TLog.Exception = Ex
            TLog.UniqueLocation = New Guid("{39E6EA79-9B06-48B2-9D42-C6FEAAE44294}")
            TLog.FriendlyCode = Ret
            TLog.Message = "Exception occurred"
            TLog.Position = Position
            TLogCollObs.Add(TLog)
            Ret = -1
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' BackgroundWorker raises this on the synchronization context captured when RunWorkerAsync was
    ''' called, so it can update the cart lines and the grid controls.
    ''' </summary>
    Private Sub BackgroundWorkerGetAlternatives_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BackgroundWorkerGetAlternatives.ProgressChanged

        Dim Position As String = "?.?"
        Dim Ret As Int16
        Try
            Position = "1.0"
            If TypeOf sender Is BackgroundWorker Then
                Position = "1.1"
                If TypeOf e.UserState Is KeyValuePair(Of String, TArticleCollObsType) Then
                    Dim TKVP = CType(e.UserState, KeyValuePair(Of String, TArticleCollObsType))

                    Position = "1.2"
                    ' Every active-cart line whose name matches the reported key (ignoring case)
                    ' gets a new Alters collection, so repeated reports for the same article
                    ' replace its alternatives instead of adding duplicates.
                    For Each TShoppingCartItemType In TShoppingCartActive.TShoppingCartItemCollObs
                        Position = "1.3"
                        If TShoppingCartItemType.TArticle.Name = TKVP.Key Then
                            Position = "1.4"
                            TShoppingCartItemType.TArticle.Alters = New TArticleCollObsType
                            For Each TArticleType In TKVP.Value
                                Position = "1.5"
                                TShoppingCartItemType.TArticle.Alters.Add(TArticleType)
                            Next
                        End If
                    Next

                    ' All three grids that show cart lines are rebound so they pick up the changed
                    ' alternatives.
                    WINMain.UCRadGridViewShoppingCartItems.RadGridViewShoppingCartItems.Rebind()
                    WINMain.UCRadGridViewShoppingCartItems2.RadGridViewShoppingCartItems.Rebind()
                    WINMain.UCRadGridViewShoppingCartItemsOrderOverview.RadGridViewShoppingCartItems.Rebind()

                End If

            End If

        Catch Ex As Exception
            TLog = New TLogType
            TLog.Executable = [Assembly].GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = MethodBase.GetCurrentMethod.Name
            TLog.Exception = Ex
            TLog.UniqueLocation = New Guid("{B12E9EED-3F80-4256-B69B-58535C6FF82F}")
            TLog.FriendlyCode = Ret
            TLog.Message = "Exception occurred"
            TLog.Position = Position
            TLogCollObs.Add(TLog)
            Ret = -1
        End Try

    End Sub

    ''' <summary>
    ''' Runs after DoWork. DoWork catches its own exceptions, so e.Result here is either the
    ''' name-to-alternatives dictionary or Nothing.
    ''' </summary>
    Private Sub BackgroundWorkerGetAlternatives_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorkerGetAlternatives.RunWorkerCompleted

        Dim Position As String = "?.?"
        Dim Ret As Int16

        Try
            Position = "1.0"
            Dim TArticleCollObsTypeDic As New Dictionary(Of String, TArticleCollObsType)
            Dim GetStockInformationDoWorkEventArgs = New GetStockInformationDoWorkEventArgs

            If e.Result IsNot Nothing Then
                Position = "1.1"
                If TypeOf e.Result Is Dictionary(Of String, TArticleCollObsType) Then
                    Position = "1.2"
                    TArticleCollObsTypeDic = CType(e.Result, Dictionary(Of String, TArticleCollObsType))

                    ' Collects the distinct names of all alternatives across every article. For
                    ' example, two articles that share alternative X add X only once.
                    ' List.Contains uses the default comparer, so this check is case-sensitive,
                    ' unlike = in this file.
                    For Each TArticleCollObsTypeKeyValue In TArticleCollObsTypeDic
                        Position = "1.3"
                        For Each TArticleType In TArticleCollObsTypeKeyValue.Value
                            Position = "1.4"
                            If Not GetStockInformationDoWorkEventArgs.ArticleNames.Contains(TArticleType.Name) Then
                                Position = "1.5"
                                GetStockInformationDoWorkEventArgs.ArticleNames.Add(TArticleType.Name)
                            End If
                        Next
                    Next

                    If Ret = 0 Then
                        Position = "1.6"
                        GetStockInformationDoWorkEventArgs.ArticleCategoryId = ArticleCategroryId
                        ' The stock lookup runs on the thread pool and is not awaited, so the cart
                        ' is written immediately after, without waiting for stock results.
                        Task.Run(Sub() GetStockInformation(GetStockInformationDoWorkEventArgs.ArticleNames))
                    End If

                    If Ret = 0 Then
                        Position = "1.7"
                        ' The cart collection is written here; its return code becomes Ret, which
                        ' is what a later exception log would record.
                        Ret = XmlTShoppingCartCollObsWrite()
                    End If

                End If
            End If

        Catch Ex As Exception
            TLog = New TLogType
            TLog.Executable = [Assembly].GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = MethodBase.GetCurrentMethod.Name
            TLog.Exception = Ex
            TLog.UniqueLocation = New Guid("{0857BADE-9F2A-4B54-9374-40729F441F94}")
            TLog.FriendlyCode = Ret
            TLog.Message = "Exception occurred"
            TLog.Position = Position
            TLogCollObs.Add(TLog)
            Ret = -1
        End Try

    End Sub

    ''' <summary>
    ''' Sends all names to the remote pricing service in one request and turns each returned entry
    ''' into a shopping cart item appended to pTShoppingCartItemCollObs. The collection is not
    ''' cleared, so callers pass a fresh one. It returns the GetAllBrands code, the service
    ''' ReturnCode, or -1 on an exception; items are built only when the code is 0.
    ''' </summary>
    Public Function CalculatePriceForArticleNameCollObs(pArticleNameCollObs As ObservableCollection(Of String),
                                                        pIncludeAlternatives As Boolean,
                                                        pIsAlphaScaleOrder As Boolean,
                                                        ByRef pTShoppingCartItemCollObs As TShoppingCartItemCollObsType) As Int16

        Dim Position As String = "?.?"
        Dim Ret As Int16
        Dim TINVArticlePriceInfoStruct As TINVArticlePriceInfoStruct_V2
        Dim TShoppingCartItem As TShoppingCartItemType
        Dim ArticleGroupName As String

        Try
            Position = "1.0"
            Dim TINVArticlePriceInfoCollStruct = New TINVArticlePriceInfoCollStruct_V2

            TINVArticlePriceInfoCollStruct.FlxTGLBReturn = New TGLBReturnStruct
            TINVArticlePriceInfoCollStruct.FlxTINVArticlePriceInfoStructColl = New List(Of TINVArticlePriceInfoStruct_V2)

            ' Brands are needed below to turn each name's prefix into a brand code.
            If TBrandCollobs Is Nothing OrElse TBrandCollobs.Count = 0 Then
                Position = "1.1"
                Ret = GetAllBrands()
            End If

            If Ret = 0 Then
                Position = "1.2"
                For Each ArticleName In pArticleNameCollObs
                    Position = "1.3"
                    ' One request entry is built per name, with its nested structs and
                    ' alternatives list set to new instances instead of being left Nothing.
                    TINVArticlePriceInfoStruct = New TINVArticlePriceInfoStruct_V2
                    TINVArticlePriceInfoStruct.FlxArticleName = ArticleName
                    TINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1 = New TARTARTICStruct_V1
                    TINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.TGLBReturn = New TGLBReturnStruct
                    TINVArticlePriceInfoStruct.FlxTGLBReturn = New TGLBReturnStruct
                    TINVArticlePriceInfoStruct.FlxTINVArticlePriceInfoAlternativesStructColl = New List(Of TINVArticlePriceInfoCollItemStruct_V2)

                    TINVArticlePriceInfoCollStruct.FlxTINVArticlePriceInfoStructColl.Add(TINVArticlePriceInfoStruct)
                    Position = "1.3a"
                Next

                Position = "1.3b"
                ' A single call prices every entry for the company relation and the active
                ' currency, with or without alternatives. The response replaces the request
                ' variable.
                TINVArticlePriceInfoCollStruct = Thrift03Client.WIU00_CalculateArticlePricesInclAlternatives_V2(TRELCompa.fldRELUid,
                                                                                                               ActiveCurrency,
                                                                                                               pIncludeAlternatives,
                                                                                                               pIsAlphaScaleOrder,
                                                                                                               String.Empty,
                                                                                                               String.Empty,
                                                                                                               TINVArticlePriceInfoCollStruct)
                Position = "1.3c"
                ' A nonzero service code skips the mapping, so no items are appended.
                Ret = TINVArticlePriceInfoCollStruct.FlxTGLBReturn.ReturnCode
                Position = "1.3d"
                If Ret = 0 AndAlso TINVArticlePriceInfoCollStruct IsNot Nothing Then

                    Position = "1.4"
                    For Each TINVArticlePriceInfoStruct In TINVArticlePriceInfoCollStruct.FlxTINVArticlePriceInfoStructColl

                        Position = "1.5"

                        ' A non-empty FldName means the service found the article; otherwise the
                        ' Else branch builds a placeholder line.
                        If Not String.IsNullOrWhiteSpace(TINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldName) Then

                            Position = "1.6"
                            TShoppingCartItem = New TShoppingCartItemType
                            TShoppingCartItem.TArticle = New TArticleType
                            TShoppingCartItem.TArticle.Name = TINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldName
                            TShoppingCartItem.TArticle.Description1 = TINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldDescription1
                            ' When the service resolves the request to a different article,
                            ' Description2 starts with the requested name in brackets, for example
                            ' "(ME-A123) " followed by the service's Description2.
                            If TINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldName <> TINVArticlePriceInfoStruct.FlxArticleName Then
                                Position = "1.7"
                                TShoppingCartItem.TArticle.Description2 = String.Format("({0})", TINVArticlePriceInfoStruct.FlxArticleName)
                            End If
                            TShoppingCartItem.TArticle.Description2 = TShoppingCartItem.TArticle.Description2 & " " & TINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldDescription2
                            ' The uppercase comparison catches any casing of "unavailable". The
                            ' line is flagged, and Description2 is replaced entirely, which drops
                            ' the bracketed requested name.
                            If TINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldDescription2.ToUpper = "UNAVAILABLE" Then
                                Position = "1.8"
                                TShoppingCartItem.TArticle.IsUnavailable = True
                                TShoppingCartItem.TArticle.Description2 = My.Resources.Unavailable_cannot_be_ordered
                            End If

                            TShoppingCartItem.TArticle.Description3 = TINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldDescription3
                            TShoppingCartItem.TArticle.SalesPrice = TINVArticlePriceInfoStruct.FlxGrossPrice
                            TShoppingCartItem.TArticle.Currency = ActiveCurrency
                            TShoppingCartItem.TArticle.Discount = TINVArticlePriceInfoStruct.FlxDiscount
                            TShoppingCartItem.TArticle.ImageUrl = TINVArticlePriceInfoStruct.FlxImageUri
                            TShoppingCartItem.TArticle.MinimumOrderQuantity = TINVArticlePriceInfoStruct.FlxMinimumOrderQuantity
                            TShoppingCartItem.TArticle.Multiply = TINVArticlePriceInfoStruct.FlxMultiply
                            TShoppingCartItem.TArticle.PurchasePrice = TINVArticlePriceInfoStruct.FlxCalculatedPrice
                            TShoppingCartItem.TArticle.ScrapValue = TINVArticlePriceInfoStruct.FlxScrapValue
                            ' The brand code comes from the text before the first hyphen of the
                            ' requested name. If no brand has that short code, FirstOrDefault
                            ' gives Nothing, .fldCode throws, and the method returns -1 with
                            ' earlier items already appended.
                            ArticleGroupName = Split(TINVArticlePriceInfoStruct.FlxArticleName, "-")(0)
                            TShoppingCartItem.TArticle.Brand = TBrandCollobs.FirstOrDefault(Function(F1) F1.fldShortCode = ArticleGroupName).fldCode

                            TShoppingCartItem.TArticle.PromoDurationLeft = TINVArticlePriceInfoStruct.FlxPromoDurationLeft
                            TShoppingCartItem.TArticle.PromoMaxQuantity = TINVArticlePriceInfoStruct.FlxPromoMaxQuantity
                            TShoppingCartItem.TArticle.PromoPrice = TINVArticlePriceInfoStruct.FlxPromoPrice
                            TShoppingCartItem.TArticle.HasValidatedPrice = True
                            ' The line starts at the minimum order quantity.
                            TShoppingCartItem.Quantity = CShort(TShoppingCartItem.TArticle.MinimumOrderQuantity)

                            For Each TINVArticlePriceInfoCollItem In TINVArticlePriceInfoStruct.FlxTINVArticlePriceInfoAlternativesStructColl
                                Position = "1.9"
                                ' Alternatives that are Nothing or have no positive calculated
                                ' price are dropped. Kept alternatives are flagged IsAlter; their
                                ' Brand and MinimumOrderQuantity are not set here.
                                If TINVArticlePriceInfoCollItem IsNot Nothing AndAlso TINVArticlePriceInfoCollItem.FlxCalculatedPrice > 0 Then
                                    Dim TArticleType = New TArticleType
                                    TArticleType.Name = TINVArticlePriceInfoCollItem.FlxTARTARTICStruct_V1.FldName
                                    TArticleType.Description1 = TINVArticlePriceInfoCollItem.FlxTARTARTICStruct_V1.FldDescription1
                                    TArticleType.Description2 = TINVArticlePriceInfoCollItem.FlxTARTARTICStruct_V1.FldDescription2
                                    TArticleType.Description3 = TINVArticlePriceInfoCollItem.FlxTARTARTICStruct_V1.FldDescription3
                                    TArticleType.ImageUrl = TINVArticlePriceInfoCollItem.FlxImageUri
                                    TArticleType.PurchasePrice = TINVArticlePriceInfoCollItem.FlxCalculatedPrice
                                    TArticleType.SalesPrice = TINVArticlePriceInfoCollItem.FlxGrossPrice
                                    TArticleType.Currency = ActiveCurrency
                                    TArticleType.Discount = TINVArticlePriceInfoCollItem.FlxDiscount
                                    TArticleType.ScrapValue = TINVArticlePriceInfoCollItem.FlxScrapValue
                                    TArticleType.PromoDurationLeft = TINVArticlePriceInfoCollItem.FlxPromoDurationLeft
                                    TArticleType.PromoMaxQuantity = TINVArticlePriceInfoCollItem.FlxPromoMaxQuantity
                                    TArticleType.PromoPrice = TINVArticlePriceInfoCollItem.FlxPromoPrice
                                    TArticleType.HasValidatedPrice = True
                                    TArticleType.IsAlter = True
                                    Position = "1.10"
                                    TShoppingCartItem.TArticle.Alters.Add(TArticleType)

                                    Position = "1.11"
                                End If
                            Next
                        Else
                            ' An unknown article still becomes a line: it keeps the requested
                            ' name, has every price at zero and quantity 1, and is still marked
                            ' HasValidatedPrice.
                            Position = "1.12"
                            TShoppingCartItem = New TShoppingCartItemType
                            TShoppingCartItem.TArticle = New TArticleType
                            TShoppingCartItem.TArticle.Name = TINVArticlePriceInfoStruct.FlxArticleName
                            TShoppingCartItem.TArticle.Description1 = String.Empty
                            TShoppingCartItem.TArticle.Description2 = String.Empty
                            TShoppingCartItem.TArticle.Description3 = String.Empty
                            TShoppingCartItem.TArticle.SalesPrice = 0D
                            TShoppingCartItem.TArticle.Currency = ActiveCurrency
                            TShoppingCartItem.TArticle.Discount = 0D
                            TShoppingCartItem.TArticle.PurchasePrice = 0D
                            TShoppingCartItem.TArticle.ScrapValue = 0D
                            TShoppingCartItem.TArticle.PromoDurationLeft = 0
                            TShoppingCartItem.TArticle.PromoMaxQuantity = 0D
                            TShoppingCartItem.TArticle.PromoPrice = 0D
                            ArticleGroupName = Split(TINVArticlePriceInfoStruct.FlxArticleName, "-")(0)
                            TShoppingCartItem.TArticle.Brand = TBrandCollobs.FirstOrDefault(Function(F1) F1.fldShortCode = ArticleGroupName).fldCode

                            TShoppingCartItem.TArticle.HasValidatedPrice = True
                            TShoppingCartItem.Quantity = 1
                            Position = "1.13"
                        End If

                        ' Both branches append, so the output gets one item per entry the service
                        ' returned.
                        pTShoppingCartItemCollObs.Add(TShoppingCartItem)
                    Next

                End If

            End If

        Catch Ex As Exception
            TLog = New TLogType
            TLog.Executable = [Assembly].GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = MethodBase.GetCurrentMethod.Name
            TLog.Exception = Ex
            TLog.UniqueLocation = New Guid("{4A8DD2DB-4F33-45CE-BE68-4EC0EBF61F0F}")
            TLog.FriendlyCode = Ret
            TLog.Message = "Exception occurred"
            TLog.Position = Position
            ' Unlike the other handlers in this file, this one also stores the exception message
            ' in Info.
            TLog.Info = Ex.Message
            TLogCollObs.Add(TLog)
            Ret = -1
        Finally
        End Try

        Return Ret

    End Function

End Class
