' Drives the car-based parts search and the setup done when the main screen switches to a mode.
' FindArticlesByMmt turns the selected brand and model into a shopping cart. It then makes two
' HTTP requests in sequence, the first to get a session id and the second to get a page address,
' and hands that address to OpenModus. FindArticlesByCarOfShoppingCart activates a stored cart and
' repeats the search that fits its search method. The Initialize…Modus functions prepare shared
' fields, collections and control focus, one mode each. Each returns an Int16 where 0 means
' success; an exception is logged to TLogCollObs with a fixed GUID and the last ErrorLocation and
' becomes -1, except that a 503 message in InitializePriceListModus returns -100. Option Compare
' Text makes string comparisons written with = or <> case-insensitive.
Option Compare Text

Imports BriteVex.ENUMS.AUTOMOTIVE
Imports BriteVex.EXT

Imports LyBAS_TYPES.ENUMS

Imports NorriNix.EXT
Imports NorriNix.TYPES

Imports DaltaDex.ENUMS

Imports LyREL_TYPES.TYPES

Imports TRF03_PriceComputerWrap

Partial Public Class PBLMainExt
    Inherits PBLMainBase

#Region "GetOnDemandInformexParts"

#Region "FindArticlesByMmt"

    ''' <summary>
    ''' Returns 0 once the session id and page source are set and OpenModus succeeds. Returns -100
    ''' or -101 when no brand or model is selected, -102 when either reply has no Body, and -1 after
    ''' a logged exception. Otherwise it returns what ActivateShoppingCart or OpenModus gave.
    ''' SearchTInformexBrand and SearchTInformexModel must be set before the call; ApiKeyInformex,
    ''' InformexLanguage and LocalHost feed the request addresses.
    ''' </summary>
    Public Function FindArticlesByMmt() As Int16

        Dim ErrorLocation As String = "?.?"
        Dim Res As Int16

        Dim JsonString As String

        Dim RequestUrl As String
        Dim Request As System.Net.WebRequest

        ' Declared outside the Try so that the Finally can release whatever response is still
        ' open, whichever step failed.
        Dim ResponseStream As IO.Stream = Nothing
        Dim ResponseStreamReader As IO.StreamReader = Nothing

        Dim WebResponse As System.Net.WebResponse = Nothing

        ' This local shadows the TShoppingCartActive property; the Me. prefix below reaches the
        ' property instead.
        Dim TShoppingCartActive As TShoppingCartType

        Dim TInformexJsonResponse As TInformexJsonResponseType = Nothing

        Try

            ErrorLocation = "1.0"

            ' Set before the checks, so LastTSearchMethod reads Mmt even when the call stops with
            ' -100 or -101.
            LastTSearchMethod = TSearchMethodEnum.Mmt

            '   Check relevant properties

            If IsNothing(SearchTInformexBrand) Then

                ' The GoTo jumps past the final assignment from Res, so this code is what the
                ' caller gets. The Finally still runs, and nothing is logged.
                FindArticlesByMmt = -100

                GoTo Einde

            End If

            If IsNothing(SearchTInformexModel) Then

                FindArticlesByMmt = -101

                GoTo Einde

            End If

            ' Res is still 0 here, so this block runs whenever both checks pass.
            If Res = 0 Then

                ErrorLocation = "2.0"

                '   Get/Create ShoppingCart

                LastCarSearched = SearchTInformexBrand.Name & " " & SearchTInformexModel.Name

                ' Example: brand Code 12 and model Code 345 give mmt/12/345, the car part of the
                ' session request address below.
                LastCarSearchedUri = String.Format("mmt/{0}/{1}", SearchTInformexBrand.Code, SearchTInformexModel.Code)

                ' The cart lookup runs only when there is no active cart, or when the active cart
                ' has another search method, brand or model. If the active cart already matches,
                ' ActivateShoppingCart is not called again.
                If IsNothing(Me.TShoppingCartActive) OrElse (Me.TShoppingCartActive.TSearchMethod <> LastTSearchMethod OrElse
                    SearchTInformexBrand.Name.ToUpper <> Me.TShoppingCartActive.Brand.ToUpper OrElse
                    SearchTInformexModel.Name.ToUpper <> Me.TShoppingCartActive.Model.ToUpper) Then

                    ErrorLocation = "2.1"

                    ' Reuses a stored Mmt cart whose brand and model names match, compared in
                    ' upper case. SingleOrDefault throws when two carts match, which reaches the
                    ' outer handler and gives -1.
                    TShoppingCartActive = (From Item In TShoppingCartCollObs
                                           Where (Item.TSearchMethod = LastTSearchMethod AndAlso Not IsNothing(Item.Brand) AndAlso Not IsNothing(Item.Model) AndAlso
                                                                           Item.Brand.ToUpper = SearchTInformexBrand.Name.ToUpper AndAlso
                                                                           Item.Model.ToUpper = SearchTInformexModel.Name.ToUpper)).SingleOrDefault

                    If IsNothing(TShoppingCartActive) Then

                        ErrorLocation = "2.2"

                        TShoppingCartActive = New TShoppingCartType

                        ' Ids grow from MaxShoppingCartId; for example, 7 becomes 8 and the new
                        ' cart gets Id 8.
                        MaxShoppingCartId += 1

                        TShoppingCartActive.Id = MaxShoppingCartId
                        TShoppingCartActive.Reference = LastCarSearched
                        TShoppingCartActive.TSearchMethod = LastTSearchMethod
                        TShoppingCartActive.LicensePlate = String.Empty
                        TShoppingCartActive.Vin = String.Empty
                        ' Brand and Model are stored in upper case, matching the upper-case
                        ' comparisons used to find this cart again on a later search.
                        TShoppingCartActive.Model = SearchTInformexModel.Name.ToUpper
                        TShoppingCartActive.Brand = SearchTInformexBrand.Name.ToUpper
                        TShoppingCartActive.LastCarSearched = LastCarSearched
                        TShoppingCartActive.TARTSearchPlatform = TARTSearchPlatformEnum.Informex
                        TShoppingCartActive.LastCarSearchedUri = String.Format("mmt/{0}/{1}", SearchTInformexBrand.Code, SearchTInformexModel.Code)

                        ' The cart joins the collection before activation, so it stays stored even
                        ' if ActivateShoppingCart returns a non-zero code.
                        TShoppingCartCollObs.Add(TShoppingCartActive)

                    End If

                    ErrorLocation = "2.3"

                    Res = ActivateShoppingCart(TShoppingCartActive)

                End If

            End If

            If Res = 0 Then

                '   1. Get Informex SessionId

                ErrorLocation = "3.0"

                ' Reset on every call, so a fallback to BEL-nl made during an earlier call does
                ' not carry over into this session request.
                UsedLanguage = InformexLanguage

                ' First request: creates a session for the car path and language. The JSON Body
                ' carries the SessionId that the second request needs.
                RequestUrl = String.Format("https://api-prod.cardna.be/parts-v1/{0}/session/create/{1}/{2}", ApiKeyInformex, LastCarSearchedUri, UsedLanguage)
                Request = System.Net.WebRequest.Create(RequestUrl)

                ErrorLocation = "3.1"

                WebResponse = Request.GetResponse

                ErrorLocation = "3.2"

                ResponseStream = WebResponse.GetResponseStream
                ResponseStreamReader = New IO.StreamReader(ResponseStream)

                JsonString = ResponseStreamReader.ReadToEnd

                TInformexJsonResponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of TInformexJsonResponseType)(JsonString)

                ErrorLocation = "3.3"

                ' A reply without Body gives -102. The reader and stream stay open and are
                ' released in the Finally.
                If Not IsNothing(TInformexJsonResponse.Body) Then

                    SessionIdInformex = TInformexJsonResponse.Body.SessionId

                Else

                    Res = -102

                End If

            End If

            If Res = 0 Then

                '   2. Get Informex WebPageSource

                ErrorLocation = "4.0"

                ' The first response is released and the fields are cleared before the second
                ' request reuses them, so the Finally never touches an already released first
                ' response.
                ResponseStreamReader.Dispose()
                ResponseStream.Dispose()
                WebResponse.Close()

                ResponseStreamReader = Nothing
                ResponseStream = Nothing
                WebResponse = Nothing

                ' Second request: asks for the full page of the session in UsedLanguage, with
                ' LocalHost passed as returnUrl. Body.Url of the reply becomes
                ' WebPageSourceInformex.
                RequestUrl = String.Format("https://api-prod.cardna.be/parts-v1/{0}/session/{1}/webpad/full/{2}?returnUrl={3}", ApiKeyInformex, SessionIdInformex, UsedLanguage, LocalHost)
                Request = System.Net.WebRequest.Create(RequestUrl)

                ErrorLocation = "4.1"

                Try

                    WebResponse = Request.GetResponse

                    ErrorLocation = "4.2"

                Catch ex As System.Net.WebException

                    ' One retry, and only for a language ending in "en". UsedLanguage keeps
                    ' "BEL-nl" for the rest of this call. WebExceptions for other languages, and
                    ' every other exception, are passed on to the outer handler.
                    If UsedLanguage.EndsWith("en") Then

                        ErrorLocation = "4.3"

                        UsedLanguage = "BEL-nl"

                        RequestUrl = String.Format("https://api-prod.cardna.be/parts-v1/{0}/session/{1}/webpad/full/{2}?returnUrl={3}", ApiKeyInformex, SessionIdInformex, UsedLanguage, LocalHost)
                        Request = System.Net.WebRequest.Create(RequestUrl)

                        ErrorLocation = "4.4"

                        ' A WebException from this retry is not caught by the inner handler. It
                        ' goes to the outer Catch, and the method returns -1 with Position 4.4.
                        WebResponse = Request.GetResponse

                        ErrorLocation = "4.5"

                    Else

                        Throw

                    End If

                End Try

                ' Reached with a response from either the first page request or the retry; both
                ' replies are read the same way.
                ResponseStream = WebResponse.GetResponseStream
                ResponseStreamReader = New IO.StreamReader(ResponseStream)

                JsonString = ResponseStreamReader.ReadToEnd

                TInformexJsonResponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of TInformexJsonResponseType)(JsonString)

                ErrorLocation = "4.6"

                If Not IsNothing(TInformexJsonResponse.Body) Then

                    ErrorLocation = "4.7"

                    WebPageSourceInformex = TInformexJsonResponse.Body.Url

                Else

                    Res = -102

                End If

            End If

            If Res = 0 Then

                ErrorLocation = "5.0"

                ' Only reached when both replies carried a Body; the result of OpenModus becomes
                ' the method's result.
                Res = OpenModus(TContentModusEnum.Informex)

            End If

        Catch ex As Exception

            ' FriendlyCode keeps Res as it was when the exception hit, and Position keeps the last
            ' ErrorLocation marker reached.
            Me.TLog = New TLogType
            Me.TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Me.TLog.ClassName = Me.GetType.FullName
            Me.TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            Me.TLog.Exception = ex
            Me.TLog.UniqueLocation = New Guid("{0A269199-D92E-445E-9038-03B8B97265FB}")
            Me.TLog.FriendlyCode = Res
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = ErrorLocation

            TLogCollObs.Add(Me.TLog)

            Res = -1

        Finally

            ' Runs on every exit, including the early GoTo, so a response left open by a -102
            ' result or by an exception is released here.
            If Not IsNothing(WebResponse) Then

                WebResponse.Dispose()
                WebResponse.Close()

            End If

            If Not IsNothing(ResponseStreamReader) Then

                ResponseStreamReader.Dispose()
                ResponseStreamReader.Close()

            End If

            If Not IsNothing(ResponseStream) Then

                ResponseStream.Dispose()
                ResponseStream.Close()

            End If

        End Try

        ' Not reached by the -100 and -101 exits, which return their code through the GoTo.
        FindArticlesByMmt = Res

Einde:

        Exit Function

    End Function

#End Region

#Region "FindArticlesByVIN"

#End Region

#Region "FindArticlesByLicensePlate"

#End Region

    ''' <summary>
    ''' Activates the given cart, then repeats the search that built it. The branch is chosen from
    ''' TShoppingCartActive after activation. The Mmt branch searches with the current
    ''' SearchTInformexBrand and SearchTInformexModel, not with the cart's Brand and Model, and
    ''' returns -100 or -101 if they are missing. LicensePlate carts only open the ShoppingCart
    ''' mode. Search methods not listed leave Res at the activation result.
    ''' </summary>
    Public Function FindArticlesByCarOfShoppingCart(ByRef pTShoppingCart As TShoppingCartType) As Int16

        Dim ErrorLocation As String = "?.?"
        Dim Res As Int16

        Try

            ErrorLocation = "1.0"

            '   Activate the ShoppingCart

            Res = ActivateShoppingCart(pTShoppingCart)

            If Res = 0 Then

                ErrorLocation = "2.0"

                ' If TShoppingCartActive is Nothing here, reading TSearchMethod throws; the
                ' exception is logged and the method returns -1.
                Select Case TShoppingCartActive.TSearchMethod

                    Case Is = TSearchMethodEnum.Mmt

                        ErrorLocation = "2.1"

                        Res = FindArticlesByMmt()

                    Case Is = TSearchMethodEnum.VIN

                        ErrorLocation = "2.2"

                        Res = FindArticlesByVIN()

                    Case Is = TSearchMethodEnum.LicensePlate

                        Res = OpenModus(TContentModusEnum.ShoppingCart)

                End Select

            End If

        Catch ex As Exception

            Me.TLog = New TLogType
            Me.TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Me.TLog.ClassName = Me.GetType.FullName
            Me.TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            Me.TLog.Exception = ex
            Me.TLog.UniqueLocation = New Guid("{294BE23B-13DE-4B81-B63F-3156F11C6A53}")
            Me.TLog.FriendlyCode = Res
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = ErrorLocation

            TLogCollObs.Add(Me.TLog)

            Res = -1

        Finally

        End Try

        FindArticlesByCarOfShoppingCart = Res

    End Function

#End Region

#Region "Batteries"

    ''' <summary>
    ''' Loads the battery page source for the company's RELUid in the selected UI language. The
    ''' returned value is stored as it comes; only an exception changes Res, to -1.
    ''' </summary>
    Private Function InitializeBatteriesModus() As Int16

        Dim ErrorLocation As String = "?.?"
        Dim Res As Int16

        Try

            ErrorLocation = "1.0"

            WebPageSourceBatteries = Thrift03Client.WIU00_GetBatteriesWebPageSource_V1(TRELCompa.fldRELUid, SelectedLanguage.Name)

            ErrorLocation = "1.1"

        Catch ex As Exception

            TLog = New TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{05620B63-9BA0-4DF0-8F56-FDAAAE548113}")
            TLog.FriendlyCode = Res
            TLog.Message = "Exception occurred"
            TLog.Position = ErrorLocation

            TLogCollObs.Add(TLog)

            Res = -1

        End Try

        Return Res

    End Function

#End Region

#Region "SearchModus"

    ''' <summary>
    ''' Clears the search inputs and result flags, then restores the last search from the active
    ''' cart so that the search screen reopens on that car. With no active cart, only the reset
    ''' happens and 0 is returned.
    ''' </summary>
    Private Function InitializeSearchModus() As Int16

        Dim ErrorLocation As String = "?.?"
        Dim Res As Int16

        Try

            ErrorLocation = "1.0"

            SearchVIN = String.Empty
            SearchArticleCode = String.Empty

            TShoppingCartToAddReference = String.Empty
            IsNotValidTShoppingCartToAddReference = False

            TShoppingCartToAddWACSReference = String.Empty
            IsNotValidTShoppingCartToAddWACSReference = False

            ' Only the model is cleared here; SearchTInformexBrand keeps its value unless the Mmt
            ' branch below replaces it.
            SearchTInformexModel = Nothing

            IsSuccessfulSearchByArticleName = False
            IsNotSuccessfulSearchByArticleName = False

            IsOnDemandArticle = False
            IsNotOnDemandArticle = False

            HasNoImageToShow = True

            IsNotSuccessfulSearchByArticleName = False
            IsArticlePriceInfoFound = False
            IsNotArticlePriceInfoFound = False
            IsSuggestedArticle = False
            IsNotSuggestedArticle = True
            HasNoImageToShow = True

            If Not IsNothing(TShoppingCartActive) Then

                Select Case TShoppingCartActive.TSearchMethod

                    Case Is = TSearchMethodEnum.VIN

                        ' Example: a 17-character VIN puts the caret at index 17, after its last
                        ' character.
                        SearchVIN = TShoppingCartActive.Vin

                        If Not IsNothing(WINMain.RadWatermarkTextBoxVINToSearch) Then

                            WINMain.RadWatermarkTextBoxVINToSearch.CaretIndex = SearchVIN.Length

                            WINMain.RadWatermarkTextBoxVINToSearch.Focus()

                        End If

                    Case Is = TSearchMethodEnum.Mmt

                        '   Fill in the last searched brand/model

                        If IsNothing(TInformexBrandCollObs) OrElse TInformexBrandCollObs.Count = 0 Then

                            ' Brands and models are fetched only when the list is empty. A
                            ' non-zero result skips the restore and is returned.
                            Res = GetInformexBrandsAndModels()

                        End If

                        If Res = 0 Then

                            ' Looks up the cart's Brand by name. SingleOrDefault gives Nothing
                            ' when no brand matches, which also leaves SearchTInformexBrand as
                            ' Nothing. It throws when two brands match, which leads to -1.
                            SearchTInformexBrand = (From Item In TInformexBrandCollObs
                                                    Where Item.Name.ToUpper = TShoppingCartActive.Brand.ToUpper).SingleOrDefault

                            If Not IsNothing(SearchTInformexBrand) Then

                                SearchTInformexModel = (From Item In SearchTInformexBrand.Models
                                                        Where Item.Name.ToUpper = TShoppingCartActive.Model.ToUpper).SingleOrDefault

                                ' Focus moves to the search-by-model button only when both the
                                ' brand and the model were found again.
                                If Not IsNothing(SearchTInformexModel) Then

                                    If Not IsNothing(WINMain.RadButtonSearchByModel) Then

                                        WINMain.RadButtonSearchByModel.Focus()

                                    End If

                                End If

                            End If

                        End If

                    Case Is = TSearchMethodEnum.ArticleName

                        ' Without a chosen SearchTBrand, the brand combo box gets focus first;
                        ' otherwise the article name box gets focus.
                        If IsNothing(SearchTBrand) Then

                            WINMain.RadComboBoxBrand.Focus()

                        Else

                            WINMain.RadWatermarkTextBoxArticleNameToSearch.Focus()

                        End If

                End Select

            End If

        Catch ex As Exception

            TLog = New TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{05620B63-9BA0-4DF0-8F56-FDAAAE548113}")
            TLog.FriendlyCode = Res
            TLog.Message = "Exception occurred"
            TLog.Position = ErrorLocation

            TLogCollObs.Add(TLog)

            Res = -1

        Finally

        End Try

        Return Res

    End Function

#End Region

#Region "CreateOrderModus"

    ''' <summary>
    ''' Puts one entry built from the company record TRELCompa into a fresh TRELRelationInfoCollObs
    ''' and calls GetChildrenByRelPointer. It then makes the first entry of that collection the
    ''' current TRELRelationInfo and sets the minimal delivery date of the active cart.
    ''' </summary>
    Private Function InitializeCreateOrderModus() As Int16

        Dim ErrorLocation As String = "?.?"
        Dim Res As Int16

        Dim TRELRelationInfo As TRELRelationInfoType

        Try

            ErrorLocation = "1.0"

            TRELRelationInfoCollObs = New TRELRelationInfoCollObsType

            TRELRelationInfo = New TRELRelationInfoType()

            TRELRelationInfo.AddressLine1 = TRELCompa.fldAddressLine1
            TRELRelationInfo.AddressLine2 = TRELCompa.fldAddressLine2
            TRELRelationInfo.AddressLine3 = TRELCompa.fldAddressLine3
            TRELRelationInfo.CityName = TRELCompa.fldCityName
            TRELRelationInfo.Comment = TRELCompa.fldComment
            TRELRelationInfo.CountryIsoCd = TRELCompa.fldCountryIsoCd
            TRELRelationInfo.CountryName = TRELCompa.CountryName
            TRELRelationInfo.Description = TRELCompa.fldDescription
            TRELRelationInfo.ExtraProperty1 = String.Empty
            TRELRelationInfo.Id = TRELCompa.fldId
            TRELRelationInfo.Name = TRELCompa.fldName
            ' PointerCd, PointerId and PointerTableCd tie the entry to the RELCOMPA row with the
            ' company's fldId.
            TRELRelationInfo.PointerCd = "CompaId"
            TRELRelationInfo.PointerId = TRELCompa.fldId
            TRELRelationInfo.PointerTableCd = "RELCOMPA"
            TRELRelationInfo.PostalCode = TRELCompa.fldPostalCode
            TRELRelationInfo.PostBox = TRELCompa.fldPostBox
            TRELRelationInfo.RelationObject = Nothing
            TRELRelationInfo.State = TRELCompa.fldState
            TRELRelationInfo.Status = TBASSeachStatusEnum.Found
            TRELRelationInfo.VatCode = TRELCompa.fldVatNr

            ErrorLocation = "1.1"

            TRELRelationInfoCollObs.Add(TRELRelationInfo)

            ErrorLocation = "1.2"

            Res = GetChildrenByRelPointer()

            If Res = 0 Then

                ErrorLocation = "2.0"

                ' The collection holds at least the entry added above, so index 0 exists when this
                ' line runs.
                Me.TRELRelationInfo = TRELRelationInfoCollObs(0)

                ErrorLocation = "2.1"

            End If

            If Res = 0 Then

                ' TShoppingCartActive must be set before this mode opens. If it is Nothing, this
                ' call throws and the method returns -1.
                TShoppingCartActive.DefineMinimalDeliveryDate()

            End If

        Catch ex As Exception

            TLog = New TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{8071454E-5E57-4599-A58A-B0B7EDB73C94}")
            TLog.FriendlyCode = Res
            TLog.Message = "Exception occurred"
            TLog.Position = ErrorLocation

            TLogCollObs.Add(TLog)

            Res = -1

        Finally

        End Try

        Return Res

    End Function

#End Region

#Region "OrderOverviewModus"

    ''' <summary>
    ''' Does no preparation and returns 0.
    ''' </summary>
    Private Function InitializeOrderOverviewModus() As Int16

        Dim ErrorLocation As String = "?.?"
        Dim Res As Int16

        Try

            ErrorLocation = "1.0"

        Catch ex As Exception

            TLog = New TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{5824D595-B2F7-463E-950B-3CDFA6433661}")
            TLog.FriendlyCode = Res
            TLog.Message = "Exception occurred"
            TLog.Position = ErrorLocation

            TLogCollObs.Add(TLog)

            Res = -1

        Finally

        End Try

        Return Res

    End Function

#End Region

#Region "DocumentModus"

    ''' <summary>
    ''' Gives the document list focus. If WINMain or the list box is Nothing, the exception is
    ''' logged and -1 is returned.
    ''' </summary>
    Private Function InitializeDocumentModus() As Int16

        Dim ErrorLocation As String = "?.?"
        Dim Res As Int16

        Try

            ErrorLocation = "1.0"

            WINMain.RadListBoxDocuments.Focus()

            ErrorLocation = "1.1"

        Catch ex As Exception

            TLog = New TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{8BF0EF86-FD4F-465C-B307-1CB67FA3A924}")
            TLog.FriendlyCode = Res
            TLog.Message = "Exception occurred"
            TLog.Position = ErrorLocation

            TLogCollObs.Add(TLog)

            Res = -1

        Finally

        End Try

        Return Res

    End Function

#End Region

#Region "PriceListModus"

    ''' <summary>
    ''' Builds TPricelistUICollObs with one row per brand that has both a downloaded price list
    ''' entry and a server version. It merges three sources: the brand list, the downloaded records,
    ''' and the latest versions from each price list endpoint of the company.
    ''' </summary>
    Private Function InitializePriceListModus() As Int16

        Dim ErrorLocation As String = "?.?"
        Dim Res As Int16

        Dim TPricelistInfoUI As TPricelistInfoUIType = Nothing

        Dim IsChanged As Boolean = False

        Dim TINVPRLSTExt As TINVPRLSTExt = Nothing

        Dim TINVPricelist As TINVPricelistType = Nothing

        Dim PriceListSla As PriceListsSLA

        Dim BrandCollObs As ObjectModel.ObservableCollection(Of String) = Nothing

        Dim TINVBBXDVCollObs As TINVBBXDVCollObsExt

        Dim TINVPricelistEndpointCollObs As TINVPricelistEndpointCollObsType

        ' Serves two cases: an endpoint result of -100 is skipped, and a 503 exception makes the
        ' method return -100 instead of -1.
        Const PriceListDownloadContinue As Int16 = -100

        Try

            ErrorLocation = "1.0"

            ' Every collection is recreated on each entry, so rows from an earlier visit never
            ' remain.
            TPricelistUICollObs = New TPriceListUICollObsType
            TINVPRLSTCollObsDownloaded = New TINVPRLSTCollObsExt
            TINVPRLSTCollObsServer = New TINVPRLSTCollObsExt
            TINVPricelistCollObsDownloaded = New TINVPricelistCollObsType
            TINVPricelistCollObsServer = New TINVPricelistCollObsType
            TINVPricelistEndpointCollObs = New TINVPricelistEndpointCollObsType

            PriceListSla = New PriceListsSLA

            '   TARTTransCollObs (Brands, Models, TARTSearchPlatform)

            If IsNothing(TBrandCollobs) OrElse TBrandCollobs.Count = 0 Then

                ErrorLocation = "1.2"

                ' The brand list is loaded only when it is empty; a non-zero result skips every
                ' later step.
                Res = GetAllBrands()

            End If

            If Res = 0 Then

                ErrorLocation = "2.0"

                '   Fill in the pricelist info

                Res = ReadTINVPRLSTDownloaded()

                If Res = 0 Then

                    ErrorLocation = "2.1"

                    '   Compare the list of brands of TBrandCollobs with those of the downloaded pricelists,
                    '   add the missing brands

                    For Each TArt As TARTTransExt In TBrandCollobs

                        ' For each brand missing from the downloaded records, adds an entry
                        ' holding only its short code. Example: with brands AB and CD and only AB
                        ' downloaded, a CD entry is added.
                        If Not (From Item In TINVPRLSTCollObsDownloaded Where Item.fldBrand = TArt.fldShortCode).Any Then

                            ErrorLocation = "2.2"

                            TINVPRLSTExt = New TINVPRLSTExt

                            TINVPRLSTExt.fldBrand = TArt.fldShortCode

                            TINVPRLSTCollObsDownloaded.Add(TINVPRLSTExt)

                            ErrorLocation = "2.3"

                            IsChanged = True

                        End If

                        ' The same check runs against TINVPricelistCollObsDownloaded, a separate
                        ' collection, so each brand ends up with an entry in both.
                        If Not (From Item In TINVPricelistCollObsDownloaded Where Item.flxBrand = TArt.fldShortCode).Any Then

                            ErrorLocation = "2.2"

                            TINVPricelist = New TINVPricelistType

                            TINVPricelist.flxBrand = TArt.fldShortCode

                            TINVPricelistCollObsDownloaded.Add(TINVPricelist)

                            ErrorLocation = "2.3"

                            IsChanged = True

                        End If

                    Next

                    ' The downloaded records are written back only when at least one entry was
                    ' added.
                    If IsChanged Then

                        ErrorLocation = "2.4"

                        Res = WriteTINVPRLSTDownloaded()

                    End If

                End If

            End If

            If Res = 0 Then

                '   Get the endpoint Uri

                ErrorLocation = "3.0"

                TINVBBXDVCollObs = New TINVBBXDVCollObsExt

                ' The endpoint collection passed here is the one the loop below walks; a non-zero
                ' result skips the download and table steps.
                Res = GetPricelistEndpointCollObs(TRELCompa.fldRELUid, TINVPricelistEndpointCollObs)

            End If

            If Res = 0 Then

                ErrorLocation = "4.0"

                For Each TINVPricelistEndpoint As TINVPricelistEndpointType In TINVPricelistEndpointCollObs

                    ErrorLocation = "4.1"

                    ' Every endpoint writes its latest versions into the same
                    ' TINVPricelistCollObsServer collection.
                    Res = PriceListSla.GetLatestPricelistVersion_V1(
                                TINVPricelistEndpoint,
                                TRELCompa.fldRELUid,
                                TINVPricelistCollObsServer)

                    If Res = PriceListDownloadContinue Then

                        Res = 0

                        Continue For

                    ElseIf Res = 0 Then

                        For Each TINVPricelist In TINVPricelistCollObsServer

                            ErrorLocation = "4.2"

                            ' Only price lists whose brand is listed for this endpoint get its
                            ' address and id.
                            If TINVPricelistEndpoint.flxBrandCollObs.Contains(TINVPricelist.flxBrand) Then

                                ErrorLocation = "4.3"

                                TINVPricelist.flxEndpoint = TINVPricelistEndpoint.flxEndpoint

                                TINVPricelist.flxEndpointId = TINVPricelistEndpoint.flxEndpointId

                            End If

                        Next

                    Else

                        ' Codes other than 0 and -100 skip this endpoint as well. Res is reset to
                        ' 0 so the other endpoints still fill the table below.
                        Res = 0

                        Continue For

                    End If

                Next

                If Res = 0 Then

                    ErrorLocation = "5.0"

                    For Each TARTTrans As TARTTransExt In TBrandCollobs

                        ErrorLocation = "5.1"

                        TPricelistInfoUI = New TPricelistInfoUIType

                        TPricelistInfoUI.flxTARTTrans = TARTTrans

                        TPricelistInfoUI.flxTINVPricelistDownloaded = (From Item In TINVPricelistCollObsDownloaded
                                                                       Where Item.flxBrand = TARTTrans.fldShortCode).FirstOrDefault

                        TPricelistInfoUI.flxTINVPricelistServer = (From Item In TINVPricelistCollObsServer
                                                                   Where Item.flxBrand = TARTTrans.fldShortCode).FirstOrDefault

                        ' A row is added only when both a downloaded entry and a server entry
                        ' exist for the brand. The entries added above give every brand a
                        ' downloaded entry, so the server side decides. Example: brands AB, CD and
                        ' EF with server versions for AB and EF give two rows. FirstOrDefault
                        ' takes the first match when a brand appears twice.
                        If Not IsNothing(TPricelistInfoUI.flxTINVPricelistServer) AndAlso
                            Not IsNothing(TPricelistInfoUI.flxTINVPricelistDownloaded) Then

                            ErrorLocation = "5.2"

                            TPricelistUICollObs.Add(TPricelistInfoUI)

                        End If

                    Next

                End If

                If Res <> 0 Then

                    UpdateStatusBarMessage(My.Resources.There_are_no_price_lists_avail, TStatusBarMessageTypeEnum.Info, 3)

                End If

            End If

        Catch ex As Exception

            ' A message containing 503 shows a message box instead of logging, and the method
            ' returns -100.
            If ex.Message.Contains("503") Then

                System.Windows.MessageBox.Show(My.Resources.Price_lists_are_currently_unav)

                Res = PriceListDownloadContinue

            Else

                TLog = New TLogType
                TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                TLog.ClassName = Me.GetType.FullName
                TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
                TLog.Exception = ex
                TLog.UniqueLocation = New Guid("{0A98E9B6-9E6C-4766-9E64-60F2C96A89AF}")
                TLog.FriendlyCode = Res
                TLog.Message = "Exception occurred"
                TLog.Position = ErrorLocation

                TLogCollObs.Add(TLog)

                Res = -1

            End If

        Finally

        End Try

        InitializePriceListModus = Res

    End Function

#End Region

#Region "MiniAppUrls"

#End Region

#Region "Language"

#End Region

#Region "ScreenResolution"

#End Region

#Region "PropertyName"

#End Region

#Region "ExceptionMessage"

#End Region

End Class
