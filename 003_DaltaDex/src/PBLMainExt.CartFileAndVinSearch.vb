' Loads the saved shopping carts from an XML file and activates one, updates a promo maximum
' quantity across the active cart, and runs a VIN search against one of two remote vehicle
' platforms. FindArticlesByVIN normalizes SearchVIN, finds or creates the cart for that VIN, calls
' FindArticlesByVINYQService or FindArticlesByVINInformex according to the platform stored on the
' cart, registers the search and opens the matching content mode. The methods share
' TShoppingCartCollObs, TShoppingCartActive, MaxShoppingCartId and SearchVIN, so carts must be
' loaded before a search. Each method returns an Int16 code: 0 for success, -100 for a handled
' rejection, and -1 after an exception, which is logged to TLogCollObs. Under Option Compare Text,
' the = and <> string comparisons in this file ignore case, but String.Equals does not.
Option Compare Text
Imports System.IO
Imports System.Management
Imports System.Net
Imports System.Security.Cryptography
Imports System.ServiceModel
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading.Thread
Imports System.Xml.Serialization
Imports LyEXT
Imports DaltaDex.clsShopWareGrid.clsCategoryDynGrid
Imports DaltaDex.ENUMS
Imports Telerik.Windows.Data
Imports TRF03_PriceComputerWrap
Imports DALTADEX.PBLMainExt

Partial Public Class PBLMainExt
    Inherits PBLMainBase

#Region "ShoppingCart related Functions"
    ''' <summary>
    ''' Replaces TShoppingCartCollObs with the file's contents and renumbers the carts. It fills in
    ''' a missing search platform, then activates the cart flagged IsActive, or else the first cart.
    ''' Returns -1 when the file's root does not match the collection type or when an exception is
    ''' logged.
    ''' </summary>
    Private Function XmlTShoppingCartCollObsRead() As Int16
        ' lVersion records the last stage reached; the catch block stores it as TLog.Position so a
        ' logged exception can be placed within the method.
        Dim lVersion = "?.?"
        Dim lFriendlyCode As Int16
        Dim lXmlSerializer As XmlSerializer
        Dim lStreamReader As System.Xml.XmlReader = Nothing
        Try
            lVersion = "1.0"
            UpdateStatusBarMessage(My.Resources.Resources.Loading_shopping_carts,
                                   ENUMS.TStatusBarMessageTypeEnum.Info, 0)
            ' XmlTShoppingCartCollObsWrite is called before XmlReader.Create, which throws for a
            ' path that does not exist.
            If Not File.Exists(FilePathShoppingCarts) Then
                XmlTShoppingCartCollObsWrite()
            End If

            ' The serializer is built from the runtime type of the current collection, so
            ' TShoppingCartCollObs must not be Nothing here; the result then replaces the whole
            ' collection.
            lXmlSerializer = New XmlSerializer(Me.TShoppingCartCollObs.GetType())
            lStreamReader = System.Xml.XmlReader.Create(FilePathShoppingCarts)
            lVersion = "1.1"
            ' CanDeserialize checks the root element; on a mismatch the carts stay as they were
            ' and the method returns -1.
            If lXmlSerializer.CanDeserialize(lStreamReader) Then
                lVersion = "1.2"
                Me.TShoppingCartCollObs = CType(lXmlSerializer.Deserialize(lStreamReader), TShoppingCartCollObsType)
                lStreamReader.Close()
                lVersion = "1.3"
                ' Ids stored in the file are ignored: each cart takes the next MaxShoppingCartId
                ' in file order. For example, with the counter at 0, three carts get ids 1, 2 and
                ' 3.
                For Each lShoppingCart In Me.TShoppingCartCollObs
                    MaxShoppingCartId += 1
                    lShoppingCart.Id = MaxShoppingCartId
                    If Not lShoppingCart.TShoppingCartItemCollObs Is Nothing AndAlso
                   lShoppingCart.TShoppingCartItemCollObs.Count > 0 Then
                        ' Only carts that hold items and have an UNDEFINED platform are changed.
                        ' Article-name carts get VERSPO, and VIN, license-plate and vehicle carts
                        ' get INFORMEX. Empty carts stay UNDEFINED, so FindArticlesByVIN tries
                        ' FindArticlesByVINYQService first for them.
                        If lShoppingCart.TARTSearchPlatform = BriteVex.ENUMS.AUTOMOTIVE.TARTSearchPlatformEnum.UNDEFINED Then
                            Select Case lShoppingCart.TSearchMethod
                                Case TSearchMethodEnum.ArticleName
                                    lShoppingCart.TARTSearchPlatform = BriteVex.ENUMS.AUTOMOTIVE.TARTSearchPlatformEnum.VERSPO
                                Case TSearchMethodEnum.VIN,
                                    TSearchMethodEnum.Licenseplate,
                                    TSearchMethodEnum.Vehicle
                                    If Not lShoppingCart.TShoppingCartItemCollObs Is Nothing AndAlso lShoppingCart.TShoppingCartItemCollObs.Count > 0 Then
                                        lShoppingCart.TARTSearchPlatform = BriteVex.ENUMS.AUTOMOTIVE.TARTSearchPlatformEnum.INFORMEX
                                    End If
                            End Select
                        End If
                    End If
                Next
                ' FirstOrDefault passes Nothing when no cart is flagged IsActive. A -100 from
                ' ActivateShoppingCart is turned into 0 so that the first-cart fallback below
                ' still runs.
                lFriendlyCode = ActivateShoppingCart(Me.TShoppingCartCollObs.FirstOrDefault(Function(s As TShoppingCartType) s.IsActive))
                If lFriendlyCode = -100 Then
                    lFriendlyCode = 0
                End If

                If lFriendlyCode = 0 Then
                    lVersion = "1.4"
                    ' The first cart is activated only if no cart became active. With an empty
                    ' file nothing is activated and 0 is still returned.
                    If Me.TShoppingCartActive Is Nothing Then
                        lVersion = "2.0"
                        If Me.TShoppingCartCollObs.Count > 0 Then
                            lVersion = "2.1"
                            lFriendlyCode = ActivateShoppingCart(Me.TShoppingCartCollObs(0))
                            If lFriendlyCode = 0 Then
                                lVersion = "2.2"
                            End If
                        End If
                    End If
                    lVersion = "1.5"
                End If
            Else
                lFriendlyCode = -1
            End If
        Catch ex As Exception
            ' Failures are recorded as a TLogType in TLogCollObs, with the exception, the code
            ' reached so far and lVersion, and the method then returns -1.
            Me.TLog = New TLogType
            Me.TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Me.TLog.ClassName = MyBase.GetType.FullName
            Me.TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            Me.TLog.Exception = ex
            Me.TLog.UniqueLocation = New Guid("{73657342-51D7-46C0-946C-368C1917A8CB}") 'Change this one every time this function has been updated
            Me.TLog.FriendlyCode = lFriendlyCode
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = lVersion
            Me.TLogCollObs.Add(Me.TLog)
            lFriendlyCode = -1
        Finally
            ' The reader is released on every exit path, including when deserialization threw
            ' before the explicit Close.
            If Not lStreamReader Is Nothing Then
                lStreamReader.Dispose()
                lStreamReader.Close()
            End If
        End Try
        Return lFriendlyCode
    End Function

    ''' <summary>
    ''' Sets PromoMaxQuantity on each active-cart item whose article name equals pArticleName
    ''' (case-sensitive) and whose promo has not expired, and on matching alters. A qualifying item
    ''' is also repriced through TShoppingCartActiveItemPromoMaxQuantityChanged. TShoppingCartActive
    ''' must be set; without it the exception is logged and -1 returned.
    ''' </summary>
    Public Function UpdatePromoMaxQuantity(ByVal pArticleName As String, pPromoMaxQuantity As Decimal) As Int16
        Dim lVersion = "?.?"
        Dim lFriendlyCode As Int16
        Try
            lVersion = "1.0"
            'Update ShoppingCartitem
            For Each lShoppingCartItem In Me.TShoppingCartActive.TShoppingCartItemCollObs
                lVersion = "1.1"
                If lShoppingCartItem.TArticle.Name.Equals(pArticleName) _
                AndAlso lShoppingCartItem.TArticle.PromoDurationExpired = False Then
                    'Update ShoppingCartitem
                    lVersion = "1.2"
                    lShoppingCartItem.TArticle.PromoMaxQuantity = pPromoMaxQuantity
                    ' A new maximum of 0, or an item with NormalQuantity 0, only stores the value
                    ' and skips repricing, so the loop goes on to the next item.
                    If lShoppingCartItem.NormalQuantity > 0 AndAlso pPromoMaxQuantity > 0 Then
                        'Recalcute price (Promo or Alter promo)
                        lVersion = "1.3"
                        lFriendlyCode = TShoppingCartActiveItemPromoMaxQuantityChanged(lShoppingCartItem)
                        If lFriendlyCode = 0 Then
                            lVersion = "1.4"
                            ' The recalculation has already passed the new maximum to every
                            ' item and alter with this name, so the loop ends here.
                            Exit For
                        End If
                    End If
                End If
                ' Alters are visited only while lFriendlyCode is 0. A non-zero repricing result
                ' stops alter updates until a later repricing returns 0, and the last code is
                ' returned.
                If lFriendlyCode = 0 Then
                    If Not lShoppingCartItem.TArticle.Alters Is Nothing Then
                        lVersion = "2.0"
                        For Each lAlter In lShoppingCartItem.TArticle.Alters
                            lVersion = "2.1"
                            If lAlter.Name.Equals(pArticleName) _
                            AndAlso lAlter.PromoDurationExpired = False Then
                                lVersion = "2.1"
                                lAlter.PromoMaxQuantity = pPromoMaxQuantity
                            End If
                        Next
                    End If
                End If
            Next
        Catch ex As Exception
            Me.TLog = New TLogType
            Me.TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Me.TLog.ClassName = MyBase.GetType.FullName
            Me.TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            Me.TLog.Exception = ex
            Me.TLog.UniqueLocation = New Guid("{73657342-51D7-46C0-946C-368C1917A8CB}") 'Change this one every time this function has been updated
            Me.TLog.FriendlyCode = lFriendlyCode
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = lVersion
            Me.TLogCollObs.Add(Me.TLog)
            lFriendlyCode = -1
        Finally
        End Try
        Return lFriendlyCode
    End Function

#End Region

    ''' <summary>
    ''' Searches by SearchVIN through the platform stored on the matching cart, registers the search
    ''' through Thrift03Client and opens the content mode for that platform. Each stage runs only
    ''' while lFriendlyCode is 0, so the first non-zero code skips the rest and is returned.
    ''' </summary>
    Public Function FindArticlesByVIN() As Int16
        Dim lVersion = "?.?"
        Dim lFriendlyCode As Int16
        Dim lSearchPhrase As String
        Try
            lVersion = "1.0"
            Me.LastTSearchMethod = TSearchMethodEnum.VIN

            ' Every character but an ASCII letter or digit is dropped and the rest is upper-cased.
            ' For example, "wvw-zzz 1jz 3w386752" becomes "WVWZZZ1JZ3W386752" (17 characters). A
            ' SearchVIN of Nothing makes Regex.Replace throw, which ends in -1.
            Me.SearchVIN = Regex.Replace(Me.SearchVIN, "[^a-zA-Z0-9]", "").ToUpper()
            ' Both checks always run, so an empty result fails both of them, sends both messages
            ' and leaves -100.
            If String.IsNullOrWhiteSpace(Me.SearchVIN) Then
                lFriendlyCode = -100
                UpdateStatusBarMessage(My.Resources.Resources.VIN_or_License_plate_must_cont, TStatusBarMessageTypeEnum.Errorr,
                                       5)
            End If
            If Me.SearchVIN.Length <> 17 Then
                lFriendlyCode = -100
                UpdateStatusBarMessage("VIN number can only be 17 alphanumeric characters long",
                                       TStatusBarMessageTypeEnum.Errorr,
                                       5)
            End If

            If lFriendlyCode = 0 Then
                lVersion = "2.0"
                'Activate the associated ShoppingCart
                Me.LastCarSearched = Me.SearchVIN
                ' The cart is switched only when none is active, or when the active cart was made
                ' for another search method or another VIN, compared without case. An already
                ' matching cart is not activated again.
                If Me.TShoppingCartActive Is Nothing OrElse
                (Me.TShoppingCartActive.TSearchMethod <> Me.LastTSearchMethod OrElse
                Me.LastCarSearched.ToUpper <> Me.TShoppingCartActive.Vin.ToUpper) Then
                    lVersion = "2.1"
                    ' The lookup skips carts without a Vin. SingleOrDefault throws when two carts
                    ' share the method and VIN, and the catch block turns that into -1.
                    Dim lShoppingCartFound As TShoppingCartType = TShoppingCartCollObs.SingleOrDefault(
                    Function(lItem As TShoppingCartType) _
                    lItem.TSearchMethod = Me.LastTSearchMethod AndAlso
                    Not IsNothing(lItem.Vin) AndAlso
                    lItem.Vin.ToUpper = Me.LastCarSearched.ToUpper)
                    If lShoppingCartFound Is Nothing Then
                        'Build new shoppingcart
                        lVersion = "2.2"
                        ' A new cart takes the next MaxShoppingCartId and stores the VIN as Vin,
                        ' Reference and LastCarSearched. Its license plate, brand and model start
                        ' empty.
                        lShoppingCartFound = New TShoppingCartType
                        Me.MaxShoppingCartId += 1
                        lShoppingCartFound.Id = Me.MaxShoppingCartId
                        lShoppingCartFound.Reference = Me.LastCarSearched
                        lShoppingCartFound.TSearchMethod = Me.LastTSearchMethod
                        lShoppingCartFound.LicensePlate = String.Empty
                        lShoppingCartFound.Vin = Me.LastCarSearched
                        lShoppingCartFound.Model = String.Empty
                        lShoppingCartFound.Brand = String.Empty
                        lShoppingCartFound.LastCarSearched = Me.LastCarSearched
                        Me.TShoppingCartCollObs.Add(lShoppingCartFound)
                    End If
                    lVersion = "2.3"
                    lFriendlyCode = ActivateShoppingCart(lShoppingCartFound)
                End If
            End If

            If lFriendlyCode = 0 Then
                ' search by vin through informexvin
                lVersion = "3.0"
                ' The route depends on the cart's platform. UNDEFINED tries
                ' FindArticlesByVINYQService plus ListCategories and falls back to
                ' FindArticlesByVINInformex on any non-zero code. Whichever succeeds is stored on
                ' the cart, so later searches for this VIN go straight to it. A platform with no
                ' Case here keeps code 0.
                Select Case Me.TShoppingCartActive.TARTSearchPlatform
                    Case BriteVex.ENUMS.AUTOMOTIVE.TARTSearchPlatformEnum.UNDEFINED 'ShoppingCart has never been used before
                        lVersion = "3.1"
                        lFriendlyCode = FindArticlesByVINYQService()
                        If lFriendlyCode = 0 Then
                            lVersion = "3.2"
                            lFriendlyCode = ListCategories()
                            If lFriendlyCode = 0 Then
                                lVersion = "3.3"
                                Me.TShoppingCartActive.TARTSearchPlatform = BriteVex.ENUMS.AUTOMOTIVE.TARTSearchPlatformEnum.YQService
                                lVersion = "3.4"
                                Me.TShoppingCartActive.Brand = TRowFindVehicle.Brand
                                lVersion = "3.5"
                            End If
                        End If
                        ' Example: the service answers but its brand is not in the translation
                        ' list, so FindArticlesByVINYQService returns -100 and this branch retries
                        ' with FindArticlesByVINInformex.
                        If lFriendlyCode <> 0 Then
                            'YQService does not work
                            'use informex instead
                            'search by Vin through Informex
                            lVersion = "3.6"
                            lFriendlyCode = Me.FindArticlesByVINInformex()
                            If lFriendlyCode = 0 Then
                                lVersion = "3.7"
                                Me.TShoppingCartActive.TARTSearchPlatform = BriteVex.ENUMS.AUTOMOTIVE.TARTSearchPlatformEnum.INFORMEX
                            End If
                        End If

                    Case BriteVex.ENUMS.AUTOMOTIVE.TARTSearchPlatformEnum.INFORMEX 'ShoppingCart has been used before on Informex
                        lVersion = "3.8"
                        lFriendlyCode = Me.FindArticlesByVINInformex()
                        'YQService becomes available:
                    Case BriteVex.ENUMS.AUTOMOTIVE.TARTSearchPlatformEnum.YQService        'ShoppingCart has been used before on YQService
                        ' A cart already bound to YQService has no fallback. A -100 here is
                        ' reported using the Brand stored earlier on the cart.
                        lVersion = "3.9"
                        lFriendlyCode = FindArticlesByVINYQService()
                        If lFriendlyCode = 0 Then
                            lVersion = "3.10"
                            lFriendlyCode = ListCategories()
                            If lFriendlyCode = 0 Then
                                lVersion = "3.11"
                                Me.TShoppingCartActive.Brand = Me.TRowFindVehicle.Brand
                            End If
                        ElseIf lFriendlyCode = -100 Then
                            UpdateStatusBarMessage(
                            String.Format(My.Resources.Resources.IS_This_platform_no_longer_sup,
                                          Me.TShoppingCartActive.Brand), TStatusBarMessageTypeEnum.Errorr, 0)
                        End If
                End Select
            End If

            If lFriendlyCode = 0 Then
                lVersion = "3.12"
                ' The search is registered only after a platform search succeeded. It sends the
                ' TRELCompa identifiers, the cart's Vin and the platform used, and the remote
                ' ReturnCode becomes this method's code, so a non-zero result blocks the content
                ' view.
                Dim lResultWeb = Me.Thrift03Client.ART02_RegistrateSearchByVIN(TRELCompa.fldRELUid, "RELCOMPA", "CompaId",
                                                                               TRELCompa.fldId, Me.TShoppingCartActive.Vin,
                                                                               Me.TShoppingCartActive.TARTSearchPlatform)
                lFriendlyCode = lResultWeb.ReturnCode
                If lFriendlyCode = 0 Then
                    lVersion = "3.13"
                End If
            End If
            If lFriendlyCode = 0 Then
                'Launch url webview2
                lVersion = "4.0"
                ' Only the YQService and INFORMEX platforms open a content mode; any other
                ' platform leaves the code at 0.
                Select Case Me.TShoppingCartActive.TARTSearchPlatform
                    Case BriteVex.ENUMS.AUTOMOTIVE.TARTSearchPlatformEnum.YQService 'ShoppingCart has been used before on YQService
                        lVersion = "4.1"
                        lFriendlyCode = OpenModus(ENUMS.TContentModusEnum.YQService)
                    Case BriteVex.ENUMS.AUTOMOTIVE.TARTSearchPlatformEnum.INFORMEX 'ShoppingCart has been used before on Informex
                        lVersion = "4.2"
                        lFriendlyCode = OpenModus(ENUMS.TContentModusEnum.Informex)
                End Select
            End If
        Catch ex As Exception
            Me.TLog = New TLogType
            Me.TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Me.TLog.ClassName = MyBase.GetType.FullName
            Me.TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            Me.TLog.Exception = ex
            Me.TLog.UniqueLocation = New Guid("{FEF1AEA2-825D-4EEE-8BCF-00F820E020F9}") 'Change this one every time this function has been updated
            Me.TLog.FriendlyCode = lFriendlyCode
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = lVersion
            Me.TLogCollObs.Add(Me.TLog)
            lFriendlyCode = -1
        Finally
        End Try
        Return lFriendlyCode
    End Function
    ''' <summary>
    ''' Sends a signed FindVehicle query for SearchVIN through the generated service client and
    ''' reads the XML reply into TRowFindVehicle. Returns -100 when the reported brand is missing
    ''' from TARTTransCollObsActiveYQService, and -1 after a logged exception.
    ''' </summary>
    Public Function FindArticlesByVINYQService() As Int16
        Dim lVersion = "?.?"
        Dim lFriendlyCode As Int16
        Dim lArrayHash As Byte()
        Dim lComplexHash As String
        Dim lMd5 As MD5 = Nothing
        Dim lQueryDataLogin As DaltaDex.YQService.QueryDataLogin
        Dim lBody As DaltaDex.YQService.QueryDataLoginBody
        Dim lQueryDataLoginResponse As DaltaDex.YQService.QueryDataLoginResponse
        Dim lSearchPhrase As String

        Dim lServiceWsClient As DaltaDex.YQService.ServiceWsClient = Nothing

        Try

            lMd5 = MD5.Create()
            lServiceWsClient = New DaltaDex.YQService.ServiceWsClient

            ' The query is Locale and IdentString separated by "|". The same string is sent as the
            ' request text and, with YQServiceSecretKey appended, is hashed for the signature.
            lSearchPhrase = String.Format("FindVehicle:Locale={0}|IdentString={1}", Me.YQServiceLanguage,
                                          Me.SearchVIN)
            ' The signature is the MD5 of the UTF-8 bytes, written as uppercase hex without
            ' dashes. BitConverter yields "0A-1B-…", and Replace turns that into "0A1B…", 32
            ' characters for the 16-byte digest.
            lArrayHash = lMd5.ComputeHash(Encoding.UTF8.GetBytes(lSearchPhrase + Me.YQServiceSecretKey))
            lComplexHash = BitConverter.ToString(lArrayHash).Replace("-", "")

            lBody = New DaltaDex.YQService.QueryDataLoginBody(lSearchPhrase, Me.YQServiceLogin, lComplexHash)
            lQueryDataLogin = New DaltaDex.YQService.QueryDataLogin(lBody)
            lQueryDataLoginResponse = lServiceWsClient.QueryDataLogin(lQueryDataLogin)
            Dim lResponse As DaltaDex.YQService.TResponseType
            Dim lXmlSerializer As New XmlSerializer(GetType(DaltaDex.YQService.TResponseType))
            lVersion = "1.1"
            ' The reply body is an XML string. Its FindVehicle row is kept in TRowFindVehicle,
            ' which FindArticlesByVIN later reads to set the cart's Brand.
            lResponse = CType(lXmlSerializer.Deserialize(New StringReader(lQueryDataLoginResponse.Body.[return])),
            DaltaDex.YQService.TResponseType)
            Me.TRowFindVehicle = lResponse.TFindVehicle.TRow
            ' The brand list is loaded on first use. The code it returns is kept when the brand is
            ' found below, and replaced by -100 when it is not.
            If Me.TARTTransCollObsActiveYQService Is Nothing Then
                lFriendlyCode = GetYQServiceBrandsAndModels()
            End If
            ' The brand is matched without case. SingleOrDefault throws, leading to -1, when two
            ' translations share the same code.
            Dim lARTTRANS = Me.TARTTransCollObsActiveYQService.SingleOrDefault(Function(t) t.Code.ToUpper = Me.TRowFindVehicle.Brand.ToUpper)
            If lARTTRANS IsNot Nothing Then
            Else
                lFriendlyCode = -100
            End If
        Catch ex As Exception
            Me.TLog = New TLogType
            Me.TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Me.TLog.ClassName = MyBase.GetType.FullName
            Me.TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            Me.TLog.Exception = ex
            Me.TLog.UniqueLocation = New Guid("{FEF1AEA2-825D-4EEE-8BCF-00F820E020F9}") 'Change this one every time this function has been updated
            Me.TLog.FriendlyCode = lFriendlyCode
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = lVersion
            Me.TLogCollObs.Add(Me.TLog)
            lFriendlyCode = -1
        Finally
            ' The hash object and the service client are released on every exit path.
            If Not lMd5 Is Nothing Then
                lMd5.Dispose()
            End If
            If Not lServiceWsClient Is Nothing Then
                lServiceWsClient.Close()
            End If
        End Try
        Return lFriendlyCode
    End Function

    ''' <summary>
    ''' Opens a remote session for "vin/" plus SearchVIN, checks the vehicle against the loaded
    ''' translations and brand/model lists, and stores brand, model and SessionIdInformex on the
    ''' active cart. It then fetches the web-pad URL into WebPageSourceInformex. Returns -100 for an
    ''' unknown or unsupported vehicle, -101 when no URL comes back, and -1 for web or other
    ''' exceptions.
    ''' </summary>
    Public Function FindArticlesByVINInformex() As Int16
        Dim lVersion = "?.?"
        Dim lFriendlyCode As Int16
        Dim lInformexReply As TInformexJsonResponseType = Nothing
        Dim lWebRequest As WebRequest
        Dim lWebResponse As WebResponse = Nothing
        Dim lReader As StreamReader = Nothing
        Dim lReceiveStream As Stream = Nothing
        Dim lRawContent As String

        Try
            'Uri example: "https://api-prod.cardna.be/parts-v1/{apiKey}/session/create/{uri}/{language}";
            ' Vehicle search by license plate, vin or chassis: "license/{plate}", "vin/{vin}", "chassis/{chassis}"
            lVersion = "1.0"
            ' These values are kept in fields so that the session request and the later web-pad
            ' request use the same vehicle path. Either retry may change UsedLanguage to "BEL-nl".
            Me.LastCarSearchedUri = "vin/" + Me.SearchVIN
            Me.UsedLanguage = Me.InformexLanguage

            If lFriendlyCode = 0 Then
                ' Get call session id
                lVersion = "2.0"
                Dim lJsonOriginal As String = String.Format(
                "https://api-prod.cardna.be/parts-v1/{0}/session/create/{1}/{2}",
                Me.ApiKeyInformex, Me.LastCarSearchedUri, Me.UsedLanguage)
                lWebRequest = WebRequest.Create(lJsonOriginal)
                lVersion = "2.1"
                lWebResponse = lWebRequest.GetResponse()
                lVersion = "2.2"
                lReceiveStream = lWebResponse.GetResponseStream()
                lReader = New StreamReader(lReceiveStream)
                lRawContent = lReader.ReadToEnd()
                lInformexReply = Newtonsoft.Json.JsonConvert.DeserializeObject(Of TInformexJsonResponseType)(lRawContent)
                lVersion = "2.3"

                ' The status name is compared without case under Option Compare Text. A reply
                ' without Body is also treated as an unknown vehicle.
                If lInformexReply.Header.Status(0).Code.Name = "UNKNOWN_VEHICLE" Or lInformexReply.Body Is Nothing Then
                    UpdateStatusBarMessage(My.Resources.Resources.Unknown_vehicle_identification,
                        TStatusBarMessageTypeEnum.Errorr, 5)
                    lFriendlyCode = -100
                End If

                If lFriendlyCode = 0 Then
                    'Check if Make model is in question marks search again to retrieve it
                    lVersion = "2.4"
                    ' The pattern ^\?*$ matches a label made only of question marks, and also an
                    ' empty label. For example, "???" or "" triggers the "BEL-nl" retry, while
                    ' "Golf" does not.
                    If Regex.IsMatch(lInformexReply.Body.ManufacturerLabel, "^\?*$") OrElse
                        Regex.IsMatch(lInformexReply.Body.ModelLabel, "^\?*$") Then
                        lVersion = "2.5"
                        lWebResponse.Dispose()
                        lInformexReply = Nothing
                        Me.UsedLanguage = "BEL-nl"
                        lJsonOriginal = String.Format(
                            "https://api-prod.cardna.be/parts-v1/{0}/session/create/{1}/{2}",
                            Me.ApiKeyInformex, Me.LastCarSearchedUri, Me.UsedLanguage)
                        lWebRequest = WebRequest.Create(lJsonOriginal)
                        lVersion = "2.6"
                        lWebResponse = lWebRequest.GetResponse()
                        lVersion = "2.7"
                        lReceiveStream = lWebResponse.GetResponseStream()
                        lReader = New StreamReader(lReceiveStream)
                        lRawContent = lReader.ReadToEnd()
                        lInformexReply = Newtonsoft.Json.JsonConvert.DeserializeObject(Of TInformexJsonResponseType)(
                        lRawContent)
                        lVersion = "2.8"
                    End If
                End If
            End If
            If lFriendlyCode = 0 Then
                'Activate the Make and the Model in the GUI
                If Me.TInformexBrandCollObs Is Nothing OrElse Me.TInformexBrandCollObs.Count = 0 Then
                    lFriendlyCode = GetInformexBrandsAndModels()
                End If

                ' A vehicle is accepted only when its translation exists and its model is listed
                ' under its brand. First throws when the brand is absent from
                ' TInformexBrandCollObs, which leads to the logged -1 rather than the message
                ' below.
                If Me.TARTTransCollObsActiveInformex.Any(Function(lTrans As TARTTransType) lInformexReply.TARTTransIsEqual(lTrans)) AndAlso
                Me.TInformexBrandCollObs.First(Function(lBrand As TInformexBrandType) lInformexReply.Brand.IsEqual(lBrand)).Models.Any(
                Function(lModel As TInformexModelType) lInformexReply.InformexModel.IsEqual(lModel)) Then

                    'Get SessionId and Load it, At this time the older sessions will not be avail anymore
                    lVersion = "3.0"
                    ' Brand and model come from the last reply, which may be the "BEL-nl" one from
                    ' the question-mark retry.
                    Me.TShoppingCartActive.Model = lInformexReply.Body.ModelLabel
                    Me.TShoppingCartActive.Brand = lInformexReply.Body.ManufacturerLabel
                    Me.SessionIdInformex = lInformexReply.Body.SessionId

                    ' The web-pad request reuses the session id and UsedLanguage and passes
                    ' LocalHost as the return URL. The reader and response from the session
                    ' request are released before it is sent.
                    Dim lJsonSecondary As String = String.Format(
                "https://api-prod.cardna.be/parts-v1/{0}/session/{1}/webpad/full/{2}?returnUrl={3}", Me.ApiKeyInformex,
                    Me.SessionIdInformex, Me.UsedLanguage, Me.LocalHost)
                    lReader.Dispose()
                    lWebResponse.Dispose()
                    lWebRequest = WebRequest.Create(lJsonSecondary)

                    lVersion = "3.1"
                    Try
                        lWebResponse = lWebRequest.GetResponse()
                        lVersion = "3.2"
                    Catch ex As WebException
                        ' A WebException is retried once, in "BEL-nl", and only when the language
                        ' ends in "en". A WebException from that retry, or one not retried,
                        ' leaves the outer Try and ends in the WebException handler below. Other
                        ' exceptions here are dropped.
                        If Me.UsedLanguage.EndsWith("en") Then
                            lVersion = "3.3"
                            Me.UsedLanguage = "BEL-nl"
                            lJsonSecondary = String.Format(
                            "https://api-prod.cardna.be/parts-v1/{0}/session/{1}/webpad/full/{2}?returnUrl={3}",
                            Me.ApiKeyInformex, Me.SessionIdInformex, Me.UsedLanguage, Me.LocalHost)
                            lWebRequest = WebRequest.Create(lJsonSecondary)
                            lVersion = "3.4"
                            lWebResponse = lWebRequest.GetResponse()
                            lVersion = "3.5"
                        Else
                            Throw
                        End If

                    Catch ex As Exception

                    End Try

                    lReceiveStream = lWebResponse.GetResponseStream()
                    lReader = New StreamReader(lReceiveStream)
                    lRawContent = lReader.ReadToEnd()

                    ' The web-pad reply uses the same JSON type; its Body.Url is the page that the
                    ' Informex content mode shows.
                    lInformexReply = Newtonsoft.Json.JsonConvert.DeserializeObject(Of TInformexJsonResponseType)(
                lRawContent)
                    ' A reply without Body returns -101 and leaves LastCarSearched unchanged.
                    If lInformexReply.Body IsNot Nothing Then
                        lVersion = "3.6"
                        Me.LastCarSearched = Me.SearchVIN.ToUpper
                        Me.WebPageSourceInformex = lInformexReply.Body.Url
                    Else
                        lFriendlyCode = -101
                    End If
                Else
                    ' The message places the VIN and the reported brand and model between the
                    ' resource texts.
                    UpdateStatusBarMessage(
                My.Resources.Resources.Insufficient_information_found + Me.SearchVIN + " (" +
                lInformexReply.Body.ManufacturerLabel + " " + lInformexReply.Body.ModelLabel +
                My.Resources.Resources._Please_contact_supplier, TStatusBarMessageTypeEnum.Errorr, 5)
                    lFriendlyCode = -100
                End If
            End If
        Catch ex As WebException
            ' A web failure that was not retried ends here as a status-bar message and -1, without
            ' a TLog entry.
            UpdateStatusBarMessage(My.Resources.Resources.Search_platform_is_currently_u, TStatusBarMessageTypeEnum.Errorr,
                                   5)
            lFriendlyCode = -1
        Catch ex As Exception
            Me.TLog = New TLogType
            Me.TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Me.TLog.ClassName = MyBase.GetType.FullName
            Me.TLog.MethodName = Reflection.MethodBase.GetCurrentMethod.Name
            Me.TLog.Exception = ex
            Me.TLog.UniqueLocation = New Guid("{31421D6D-F245-46DD-BE75-76D834B59B7E}") 'Change this one every time this function has been updated
            Me.TLog.FriendlyCode = lFriendlyCode
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = lVersion
            Me.TLogCollObs.Add(Me.TLog)
            lFriendlyCode = -1
        Finally
            ' Whichever response, reader and stream were assigned last are released on every exit
            ' path.
            If Not (lWebResponse Is Nothing) Then
                lWebResponse.Dispose()
                lWebResponse.Close()
            End If
            If Not lReader Is Nothing Then
                lReader.Dispose()
                lReader.Close()
            End If
            If Not lReceiveStream Is Nothing Then
                lReceiveStream.Dispose()
                lReceiveStream.Close()
            End If
        End Try
        Return lFriendlyCode
    End Function

End Class
