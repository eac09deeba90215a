' Holds the bindable state of the partial PBLMainExt class: price lists, price requests, article
' and vehicle searches, shopping-cart references, images, the status bar, Thrift and YQService
' settings. Most public properties store the value in a pv-prefixed field and then call
' NotifyPropertyChanged with their own name as a string. Many flags come in Is/IsNot pairs whose
' setters clear the partner when set to True. Read-only properties that are derived from other
' values are re-announced from the setters of the values they read. Option Compare Text makes the
' string Select Case tests below ignore letter case, so "EN" matches Case "en".
Option Compare Text

Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports BriteVex.TYPES
Imports LyBAS_SqlBas
Imports LyBAS_Types
Imports NorriNix.TYPES
Imports DaltaDex.YQService
Imports LyPRP_TYPES.TYPES
Imports LyREL_TYPES.TYPES


Partial Public Class PBLMainExt
    Inherits PBLMainBase
#Region "PriceLists"
    ''' <summary>
    ''' Stores the reference it is given. Only replacing the whole collection goes through this
    ''' setter and its notification; changes inside the collection do not pass through here.
    ''' </summary>
    Public Property TINVPricelistCollObsDownloaded As TINVPricelistCollObsType
        Get
            Return pvTINVPricelistCollObsDownloaded
        End Get
        Set(value As TINVPricelistCollObsType)
            pvTINVPricelistCollObsDownloaded = value
            NotifyPropertyChanged("TINVPricelistCollObsDownloaded")
        End Set
    End Property

    ''' <summary>
    ''' Kept in its own field, separate from TINVPricelistCollObsDownloaded. Assigning one of the
    ''' two collections never changes the other.
    ''' </summary>
    Public Property TINVPricelistCollObsServer As TINVPricelistCollObsType
        Get
            Return pvTINVPricelistCollObsServer
        End Get
        Set(value As TINVPricelistCollObsType)
            pvTINVPricelistCollObsServer = value
            NotifyPropertyChanged("TINVPricelistCollObsServer")
        End Set
    End Property

    ''' <summary>
    ''' The setter swaps in the reference it is given and announces it. It does not merge or compare
    ''' the new entries with the old ones.
    ''' </summary>
    Public Property TPricelistUICollObs As TPriceListUICollObsType
        Get
            Return pvTPricelistUICollObs
        End Get
        Set(value As TPriceListUICollObsType)
            pvTPricelistUICollObs = value
            NotifyPropertyChanged("TPricelistUICollObs")
        End Set
    End Property
    ''' <summary>
    ''' First half of a flag pair with PriceListIsNotValidPath. Setting True forces the partner to
    ''' False. Setting False leaves the partner unchanged, so both flags can be False at once.
    ''' Example: ValidPath=True gives (True, False); a later ValidPath=False gives (False, False).
    ''' The two setters do not loop forever, because the partner only ever receives False, and False
    ''' never writes back.
    ''' </summary>
    Public Property PriceListIsValidPath As Boolean
        Get
            Return pvPriceListIsValidPath
        End Get
        Set(value As Boolean)
            pvPriceListIsValidPath = value
            NotifyPropertyChanged("PriceListIsValidPath")
            ' Reads the value back through the getter, so this tests the value just stored. The
            ' partner setter then receives False and does not call back into this property.
            If PriceListIsValidPath Then
                PriceListIsNotValidPath = False
            End If
        End Set
    End Property
    ''' <summary>
    ''' Mirror of PriceListIsValidPath. True here clears the valid flag; False here changes only
    ''' this flag.
    ''' </summary>
    Public Property PriceListIsNotValidPath As Boolean
        Get
            Return pvPriceListIsNotValidPath
        End Get
        Set(value As Boolean)
            pvPriceListIsNotValidPath = value
            NotifyPropertyChanged("PriceListIsNotValidPath")
            If PriceListIsNotValidPath Then
                PriceListIsValidPath = False
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored and announced without any check. It does not touch PriceListIsValidPath or
    ''' PriceListIsNotValidPath, so callers set the text and the flags separately.
    ''' </summary>
    Public Property PriceListInvalidPath As String
        Get
            Return pvPriceListInvalidPath
        End Get
        Set(value As String)
            pvPriceListInvalidPath = value
            NotifyPropertyChanged("PriceListInvalidPath")
        End Set
    End Property
    ''' <summary>
    ''' Derived only from IsAdminModus and has no field of its own. The IsAdminModus setter
    ''' therefore also announces this name, so bindings see the new value.
    ''' </summary>
    Public ReadOnly Property IsVisiblePricelists As Boolean
        Get
            Dim myReturnValue As Boolean = False
            'Hier altijd de keuze maken tussen Live- (False) en Test- versie (True)
            myReturnValue = IsAdminModus
            If myReturnValue Then
            End If

            Return myReturnValue
        End Get
    End Property
#End Region 'PriceLists
#Region "Requests"
    ''' <summary>
    ''' Setting the location also sets CanSendPriceRequest. Any non-blank string enables sending.
    ''' Nothing, "" or whitespace only (for example "   ") disables it. The setter does not check
    ''' whether the file exists.
    ''' </summary>
    Public Property PriceRequestFileLocation As String
        Get
            Return pvPriceRequestFileLocation
        End Get
        Set(value As String)
            pvPriceRequestFileLocation = value
            NotifyPropertyChanged("PriceRequestFileLocation")
            ' Tests the stored value through the getter. String.IsNullOrWhiteSpace treats Nothing,
            ' empty and whitespace-only strings the same way.
            If Not String.IsNullOrWhiteSpace(PriceRequestFileLocation) Then
                CanSendPriceRequest = True
            Else
                CanSendPriceRequest = False
            End If
        End Set
    End Property
    ''' <summary>
    ''' Can also be set directly. A direct value lasts until PriceRequestFileLocation is assigned
    ''' again, which recomputes it.
    ''' </summary>
    Public Property CanSendPriceRequest As Boolean
        Get
            Return pvCanSendPriceRequest
        End Get
        Set(value As Boolean)
            pvCanSendPriceRequest = value
            NotifyPropertyChanged("CanSendPriceRequest")
        End Set
    End Property
    ''' <summary>
    ''' Only replacing the whole company object is announced. Members changed inside the existing
    ''' object do not pass through this setter.
    ''' </summary>
    Public Property TRELCompa As EXT.TRELCompaExt
        Get
            Return pvTRELCompa
        End Get
        Set(value As EXT.TRELCompaExt)
            pvTRELCompa = value
            NotifyPropertyChanged("TRELCompa")
        End Set
    End Property
    ''' <summary>
    ''' A single relation info object, kept apart from the collection below. Setting one does not
    ''' select or update the other.
    ''' </summary>
    Public Property TRELRelationInfo As TRELRelationInfoType
        Get
            Return pvTRELRelationInfo
        End Get
        Set(value As TRELRelationInfoType)
            pvTRELRelationInfo = value
            NotifyPropertyChanged("TRELRelationInfo")
        End Set
    End Property
    ''' <summary>
    ''' Replacing the collection does not reset TRELRelationInfo. A previously set single item may
    ''' therefore not be part of the new collection.
    ''' </summary>
    Public Property TRELRelationInfoCollObs As TRELRelationInfoCollObsType
        Get
            Return pvTRELRelationInfoCollObs
        End Get
        Set(value As TRELRelationInfoCollObsType)
            pvTRELRelationInfoCollObs = value
            NotifyPropertyChanged("TRELRelationInfoCollObs")
        End Set
    End Property

    ''' <summary>
    ''' A plain flag with no IsNot partner, and no other property in this file is derived from it.
    ''' </summary>
    Public Property CanDownloadPricelists As Boolean
        Get
            Return pvCanDownloadPricelists
        End Get
        Set(value As Boolean)
            pvCanDownloadPricelists = value
            NotifyPropertyChanged("CanDownloadPricelists")
        End Set
    End Property

    ''' <summary>
    ''' A plain ordering flag. Nothing in this file sets it from other values, so callers decide it
    ''' directly.
    ''' </summary>
    Public Property CanOrder As Boolean
        Get
            Return pvCanOrder
        End Get
        Set(value As Boolean)
            pvCanOrder = value
            NotifyPropertyChanged("CanOrder")
        End Set
    End Property

    ''' <summary>
    ''' Independent of SessionIdInformex and the Informex brand data. Changing this flag does not
    ''' clear them.
    ''' </summary>
    Public Property IsEnabledInformex As Boolean
        Get
            Return pvIsEnabledInformex
        End Get
        Set(value As Boolean)
            pvIsEnabledInformex = value
            NotifyPropertyChanged("IsEnabledInformex")
        End Set
    End Property

    ''' <summary>
    ''' IsWACSCompany and IsAlphaScaleCompany are separate fields. Setting one to True does not
    ''' clear the other, so both can be True.
    ''' </summary>
    Public Property IsWACSCompany As Boolean
        Get
            Return pvIsWACSCompany
        End Get
        Set(value As Boolean)
            pvIsWACSCompany = value
            NotifyPropertyChanged("IsWACSCompany")
        End Set
    End Property

    Public Property IsAlphaScaleCompany As Boolean
        Get
            Return pvIsAlphaScaleCompany
        End Get
        Set(value As Boolean)
            pvIsAlphaScaleCompany = value
            NotifyPropertyChanged("IsAlphaScaleCompany")
        End Set
    End Property

    ''' <summary>
    ''' A stored flag only. This setter does not touch any price-related collection.
    ''' </summary>
    Public Property OverruleHidePrices As Boolean
        Get
            Return pvOverruleHidePrices
        End Get
        Set(value As Boolean)
            pvOverruleHidePrices = value
            NotifyPropertyChanged("OverruleHidePrices")
        End Set
    End Property


    ''' <summary>
    ''' A stored flag. Turning it off does not stop UpdatePromoTimersProcess or any other timer from
    ''' this setter.
    ''' </summary>
    Public Property IsEnabledPromoPrices As Boolean
        Get
            Return pvIsEnabledPromoPrices
        End Get
        Set(value As Boolean)
            pvIsEnabledPromoPrices = value
            NotifyPropertyChanged("IsEnabledPromoPrices")
        End Set
    End Property


    ''' <summary>
    ''' The notification string matches the property name TBrandCollobs, not the field name
    ''' pvTBrandCollObs. Listeners see the property name.
    ''' </summary>
    Public Property TBrandCollobs As BriteVex.EXT.TARTTransCollobsExt
        Get
            Return pvTBrandCollObs
        End Get
        Set(value As BriteVex.EXT.TARTTransCollobsExt)
            pvTBrandCollObs = value
            NotifyPropertyChanged("TBrandCollobs")

        End Set
    End Property

    ''' <summary>
    ''' The Informex brand list is kept apart from TBrandCollobs. The two are never synchronised
    ''' here.
    ''' </summary>
    Public Property TInformexBrandCollObs As TInformexBrandCollObsType
        Get
            Return pvTInformexBrandCollObs
        End Get
        Set(value As TInformexBrandCollObsType)
            pvTInformexBrandCollObs = value
            NotifyPropertyChanged("TInformexBrandCollObs")
        End Set
    End Property

    ''' <summary>
    ''' The active article list for the Informex source. It is stored separately from the YQService
    ''' list below, so each source can be replaced on its own.
    ''' </summary>
    Public Property TARTTransCollObsActiveInformex As TARTTRANSCollObsType
        Get
            Return pvTARTTransCollObsActiveInformex
        End Get
        Set(value As TARTTRANSCollObsType)
            pvTARTTransCollObsActiveInformex = value
            NotifyPropertyChanged("TARTTransCollObsActiveInformex")
        End Set
    End Property

    ''' <summary>
    ''' The YQService counterpart of TARTTransCollObsActiveInformex, with its own field and
    ''' notification.
    ''' </summary>
    Public Property TARTTransCollObsActiveYQService As TARTTRANSCollObsType
        Get
            Return pvTARTTransCollObsActiveYQService
        End Get
        Set(value As TARTTRANSCollObsType)
            pvTARTTransCollObsActiveYQService = value
            NotifyPropertyChanged("TARTTransCollObsActiveYQService")
        End Set
    End Property

    ''' <summary>
    ''' Records which search ran last. The setter only stores and announces the value; it does not
    ''' start a search.
    ''' </summary>
    Public Property LastTSearchMethod As ENUMS.TSearchMethodEnum
        Get
            Return pvLastTSearchMethod
        End Get
        Set(value As ENUMS.TSearchMethodEnum)
            pvLastTSearchMethod = value

            NotifyPropertyChanged("LastTSearchMethod")
        End Set
    End Property

    ''' <summary>
    ''' Search input text, stored as given. The setter does not trim or validate it.
    ''' </summary>
    Public Property SearchArticleCode As String
        Get
            Return pvSearchArticleCode
        End Get
        Set(value As String)
            pvSearchArticleCode = value
            NotifyPropertyChanged("SearchArticleCode")
        End Set
    End Property

    ''' <summary>
    ''' The brand chosen for a search. Assigning it does not clear SearchArticleCode, SearchVIN or
    ''' the Informex selections.
    ''' </summary>
    Public Property SearchTBrand As BriteVex.EXT.TARTTransExt
        Get
            Return pvSearchTBrand
        End Get
        Set(value As BriteVex.EXT.TARTTransExt)
            pvSearchTBrand = value
            NotifyPropertyChanged("SearchTBrand")
        End Set
    End Property

    ''' <summary>
    ''' The Informex brand and model are stored separately. Changing the brand does not reset
    ''' SearchTInformexModel, so a model from an earlier brand can remain until it is reassigned.
    ''' </summary>
    Public Property SearchTInformexBrand As TInformexBrandType
        Get
            Return pvSearchTInformexBrand
        End Get
        Set(value As TInformexBrandType)
            pvSearchTInformexBrand = value
            NotifyPropertyChanged("SearchTInformexBrand")
        End Set
    End Property

    Public Property SearchTInformexModel As TInformexModelType
        Get
            Return pvSearchTInformexModel
        End Get
        Set(value As TInformexModelType)
            pvSearchTInformexModel = value
            NotifyPropertyChanged("SearchTInformexModel")
        End Set
    End Property

    ''' <summary>
    ''' The VIN text is stored unchanged. No length or character check happens here.
    ''' </summary>
    Public Property SearchVIN As String
        Get
            Return pvSearchVIN
        End Get
        Set(value As String)
            pvSearchVIN = value
            NotifyPropertyChanged("SearchVIN")
        End Set
    End Property

    ''' <summary>
    ''' LastCarSearched and LastCarSearchedUri are independent strings. Set both to keep them
    ''' describing the same vehicle.
    ''' </summary>
    Public Property LastCarSearched As String
        Get
            Return pvLastCarSearched
        End Get
        Set(value As String)
            pvLastCarSearched = value
            NotifyPropertyChanged("LastCarSearched")
        End Set
    End Property

    Public Property LastCarSearchedUri As String
        Get
            Return pvLastCarSearchedUri
        End Get
        Set(value As String)
            pvLastCarSearchedUri = value
            NotifyPropertyChanged("LastCarSearchedUri")
        End Set
    End Property


    ''' <summary>
    ''' Flag pair with IsNotSuccessfulSearchByArticleName. True on either side forces the other side
    ''' to False, while False leaves the other side alone. Before any search, both may still be
    ''' False.
    ''' </summary>
    Public Property IsSuccessfulSearchByArticleName As Boolean
        Get
            Return pvIsSuccessfulSearchByArticleName
        End Get
        Set(value As Boolean)
            pvIsSuccessfulSearchByArticleName = value
            NotifyPropertyChanged("IsSuccessfulSearchByArticleName")
            If IsSuccessfulSearchByArticleName = True Then
                IsNotSuccessfulSearchByArticleName = False
            End If
        End Set
    End Property

    Public Property IsNotSuccessfulSearchByArticleName As Boolean
        Get
            Return pvIsNotSuccessfulSearchByArticleName
        End Get
        Set(value As Boolean)
            pvIsNotSuccessfulSearchByArticleName = value
            NotifyPropertyChanged("IsNotSuccessfulSearchByArticleName")
            If IsNotSuccessfulSearchByArticleName = True Then
                IsSuccessfulSearchByArticleName = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pair rule as the search-result flags. IsSuggestedArticle=True yields (True, False);
    ''' IsSuggestedArticle=False afterwards yields (False, False).
    ''' </summary>
    Public Property IsSuggestedArticle As Boolean
        Get
            Return pvIsSuggestedArticle
        End Get
        Set(value As Boolean)
            pvIsSuggestedArticle = value
            NotifyPropertyChanged("IsSuggestedArticle")
            If IsSuggestedArticle = True Then
                IsNotSuggestedArticle = False
            End If
        End Set
    End Property

    Public Property IsNotSuggestedArticle As Boolean
        Get
            Return pvIsNotSuggestedArticle
        End Get
        Set(value As Boolean)
            pvIsNotSuggestedArticle = value
            NotifyPropertyChanged("IsNotSuggestedArticle")
            If IsNotSuggestedArticle = True Then
                IsSuggestedArticle = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pair rule. These on-demand flags are independent of the suggested-article pair, so an
    ''' article can be marked both suggested and on demand.
    ''' </summary>
    Public Property IsOnDemandArticle As Boolean
        Get
            Return pvIsOnDemandArticle
        End Get
        Set(value As Boolean)
            pvIsOnDemandArticle = value
            NotifyPropertyChanged("IsOnDemandArticle")
            If IsOnDemandArticle = True Then
                IsNotOnDemandArticle = False
            End If
        End Set
    End Property

    Public Property IsNotOnDemandArticle As Boolean
        Get
            Return pvIsNotOnDemandArticle
        End Get
        Set(value As Boolean)
            pvIsNotOnDemandArticle = value
            NotifyPropertyChanged("IsNotOnDemandArticle")
            If IsNotOnDemandArticle = True Then
                IsOnDemandArticle = False
            End If
        End Set
    End Property


    ''' <summary>
    ''' Price-info pair. Setting IsNotArticlePriceInfoFound=True turns this flag off, but the
    ''' reverse only happens when True is assigned here.
    ''' </summary>
    Public Property IsArticlePriceInfoFound As Boolean
        Get
            Return pvIsArticlePriceInfoFound
        End Get
        Set(value As Boolean)
            pvIsArticlePriceInfoFound = value
            NotifyPropertyChanged("IsArticlePriceInfoFound")
            If IsArticlePriceInfoFound = True Then
                IsNotArticlePriceInfoFound = False
            End If
        End Set
    End Property

    Public Property IsNotArticlePriceInfoFound As Boolean
        Get
            Return pvIsNotArticlePriceInfoFound
        End Get
        Set(value As Boolean)
            pvIsNotArticlePriceInfoFound = value
            NotifyPropertyChanged("IsNotArticlePriceInfoFound")
            If IsNotArticlePriceInfoFound = True Then
                IsArticlePriceInfoFound = False
            End If
        End Set
    End Property


    ''' <summary>
    ''' The session id is held as plain text and announced on change. Nothing in this file clears it
    ''' when IsEnabledInformex changes.
    ''' </summary>
    Public Property SessionIdInformex As String
        Get
            Return pvSessionIdInformex
        End Get
        Set(value As String)
            pvSessionIdInformex = value
            NotifyPropertyChanged("SessionIdInformex")
        End Set
    End Property

    ''' <summary>
    ''' Holds page source text as given. The setter does not parse or shorten the string.
    ''' </summary>
    Public Property WebPageSourceInformex As String
        Get
            Return pvWebPageSourceInformex
        End Get
        Set(value As String)
            pvWebPageSourceInformex = value
            NotifyPropertyChanged("WebPageSourceInformex")
        End Set
    End Property

#End Region 'Requests

#Region "Properties"
    ''' <summary>
    ''' The setter stores the value and announces both this name and IsVisiblePricelists, which
    ''' reads it. It then writes the inverse into IsNotAdminModus, so the pair always flips together
    ''' when set from here. Example: setting False stores False, announces both names, then sets
    ''' IsNotAdminModus to True, which can switch the screen.
    ''' </summary>
    Public Property IsAdminModus As Boolean
        Get
            Return pvIsAdminModus
        End Get
        Set(value As Boolean)
            pvIsAdminModus = value
            NotifyPropertyChanged("IsAdminModus")
            NotifyPropertyChanged("IsVisiblePricelists")

            ' The field is stored before this line. IsNotAdminModus's setter, and OpenModus if it
            ' is called, therefore already see the new admin value.
            IsNotAdminModus = Not IsAdminModus
        End Set
    End Property

    ''' <summary>
    ''' Setting this property directly does not update IsAdminModus. Only the IsAdminModus setter
    ''' keeps the two in step.
    ''' </summary>
    Public Property IsNotAdminModus As Boolean
        Get
            Return pvIsNotAdminModus
        End Get
        Set(value As Boolean)
            pvIsNotAdminModus = value
            NotifyPropertyChanged("IsNotAdminModus")
            If IsNotAdminModus Then
                ' On leaving admin mode while the document, price-list or order-overview screen is
                ' open, the content switches to Search. On any other screen nothing changes, and
                ' assigning False never switches.
                If IsDocumentModus OrElse IsPriceListModus OrElse IsOrderOverViewModus Then
                    'We open the Search screen
                    OpenModus(ENUMS.TContentModusEnum.Search)
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Both language-code properties below read this culture. The setter announces them too;
    ''' without that, bound views would keep showing the old codes.
    ''' </summary>
    Public Property SelectedLanguage As CultureInfo
        Get
            Return pvSelectedLanguage
        End Get
        Set(value As CultureInfo)
            pvSelectedLanguage = value
            NotifyPropertyChanged("SelectedLanguage")
            NotifyPropertyChanged("InformexLanguage")
            NotifyPropertyChanged("YQServiceLanguage")
        End Set
    End Property

    ''' <summary>
    ''' Maps the culture's IETF tag to an Informex code. Only the bare tags "en", "fr" and "nl"
    ''' match. A specific culture such as "fr-BE" falls to Case Else and yields "BEL-en".
    ''' SelectedLanguage must be set before this is read, because a Nothing culture throws when
    ''' IetfLanguageTag is accessed.
    ''' </summary>
    Public ReadOnly Property InformexLanguage As String
        Get
            Dim myReturnValue As String = "BEL-en"
            Select Case SelectedLanguage.IetfLanguageTag
                Case "en" : myReturnValue = "BEL-en"
                Case "fr" : myReturnValue = "BEL-fr"
                Case "nl" : myReturnValue = "BEL-nl"
                Case Else
                    myReturnValue = "BEL-en"
            End Select
            Return myReturnValue
        End Get
    End Property

    ''' <summary>
    ''' The same lookup for YQService codes, with "de" added. Examples: "nl" gives "nl_NL"; "nl-NL"
    ''' gives "en_GB" through Case Else; "DE" gives "de_DE" because of Option Compare Text. Unlike
    ''' the Informex mapping, German has its own code here.
    ''' </summary>
    Public ReadOnly Property YQServiceLanguage As String
        Get
            Dim myReturnValue As String = "en_GB"
            Select Case SelectedLanguage.IetfLanguageTag
                Case "de" : myReturnValue = "de_DE"
                Case "en" : myReturnValue = "en_GB"
                Case "fr" : myReturnValue = "fr_FR"
                Case "nl" : myReturnValue = "nl_NL"
                Case Else
                    myReturnValue = "en_GB"
            End Select
            Return myReturnValue
        End Get
    End Property

    ''' <summary>
    ''' Stored and announced as given. The path in FilePathLogo is computed separately and is not
    ''' written into this property here.
    ''' </summary>
    Public Property Logo As String
        Get
            Return pvLogo
        End Get
        Set(value As String)
            pvLogo = value
            NotifyPropertyChanged("Logo")
        End Set
    End Property

    Public ReadOnly Property NameLogo As String
        Get
            Dim myReturnValue As String = String.Empty

            Return myReturnValue
        End Get
    End Property


    ''' <summary>
    ''' A plain preference flag. The setter does not show any popup itself.
    ''' </summary>
    Public Property ShowPopupOnSuccesfullOrder As Boolean
        Get
            Return pvShowPopupOnSuccesfullOrder
        End Get
        Set(value As Boolean)
            pvShowPopupOnSuccesfullOrder = value
            NotifyPropertyChanged("ShowPopupOnSuccesfullOrder")
        End Set
    End Property

    ''' <summary>
    ''' A string kept apart from SelectedLanguage. Setting one does not update the other or the
    ''' derived language codes.
    ''' </summary>
    Public Property UsedLanguage As String
        Get
            Return pvUsedLanguage
        End Get
        Set(value As String)
            pvUsedLanguage = value
            NotifyPropertyChanged("UsedLanguage")
        End Set
    End Property

    ''' <summary>
    ''' Start-up pair with IsNotAdminModusOnStartUp, following the same True-clears-partner rule. It
    ''' does not change the current IsAdminModus, so the running mode and the start-up preference
    ''' are independent.
    ''' </summary>
    Public Property IsAdminModusOnStartUp As Boolean
        Get
            Return pvIsAdminModusOnStartUp
        End Get
        Set(value As Boolean)
            pvIsAdminModusOnStartUp = value
            NotifyPropertyChanged("IsAdminModusOnStartUp")
            If IsAdminModusOnStartUp = True Then
                IsNotAdminModusOnStartUp = False
            End If
        End Set
    End Property

    Public Property IsNotAdminModusOnStartUp As Boolean
        Get
            Return pvIsNotAdminModusOnStartUp
        End Get
        Set(value As Boolean)
            pvIsNotAdminModusOnStartUp = value
            NotifyPropertyChanged("IsNotAdminModusOnStartUp")
            If IsNotAdminModusOnStartUp = True Then
                IsAdminModusOnStartUp = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Independent of SelectedLanguage. Its setter does not announce InformexLanguage or
    ''' YQServiceLanguage, which read only the current language.
    ''' </summary>
    Public Property SelectedLanguageOnStartUp As CultureInfo
        Get
            Return pvSelectedLanguageOnStartUp
        End Get
        Set(value As CultureInfo)
            pvSelectedLanguageOnStartUp = value
            NotifyPropertyChanged("SelectedLanguageOnStartUp")
        End Set
    End Property

    ''' <summary>
    ''' Combined afresh on every read, so it follows any later change to
    ''' DirectoryPathApplicationData. The file's existence is not checked.
    ''' </summary>
    Public ReadOnly Property FilePathShopSettings As String
        Get
            Return Path.Combine(DirectoryPathApplicationData, "ShopSettings.xml")
        End Get
    End Property

    ''' <summary>
    ''' Same scheme as FilePathShopSettings: a fixed file name, Logo.ico, under the application data
    ''' folder, recomputed on each read.
    ''' </summary>
    Public ReadOnly Property FilePathLogo As String
        Get
            Return Path.Combine(DirectoryPathApplicationData, "Logo.ico")
        End Get
    End Property

    ''' <summary>
    ''' The printer name is stored as text. No check against installed printers happens here.
    ''' </summary>
    Public Property DefaultPrinter As String
        Get
            Return pvDefaultPrinter
        End Get
        Set(value As String)
            pvDefaultPrinter = value
            NotifyPropertyChanged("DefaultPrinter")
        End Set
    End Property

#End Region 'Properties

#Region "Shopping Carts"
    ''' <summary>
    ''' Replacing the cart collection does not reset TShoppingCartActive. The active cart may
    ''' therefore not be part of the new collection.
    ''' </summary>
    Public Property TShoppingCartCollObs As TShoppingCartCollObsType
        Get
            Return pvTShoppingCartCollObs
        End Get
        Set(value As TShoppingCartCollObsType)
            pvTShoppingCartCollObs = value
            NotifyPropertyChanged("TShoppingCartCollObs")
        End Set
    End Property

    ''' <summary>
    ''' The two Nothing checks below have no fields of their own, so this setter announces them as
    ''' well. Assigning Nothing flips both at once.
    ''' </summary>
    Public Property TShoppingCartActive As TShoppingCartType
        Get
            Return pvTShoppingCartActive
        End Get
        Set(value As TShoppingCartType)
            pvTShoppingCartActive = value
            NotifyPropertyChanged("TShoppingCartActive")
            NotifyPropertyChanged("IsNothingTShoppingCartActive")
            NotifyPropertyChanged("IsNotNothingTShoppingCartActive")
        End Set
    End Property

    ''' <summary>
    ''' Example: after TShoppingCartActive = Nothing this returns True and
    ''' IsNotNothingTShoppingCartActive returns False. Assigning a cart reverses both.
    ''' </summary>
    Public ReadOnly Property IsNothingTShoppingCartActive As Boolean
        Get
            Return IsNothing(TShoppingCartActive)
        End Get
    End Property

    Public ReadOnly Property IsNotNothingTShoppingCartActive As Boolean
        Get
            Return Not IsNothing(TShoppingCartActive)
        End Get
    End Property

    ''' <summary>
    ''' The setter only stores the reference text. Its validity is held by the pair that follows,
    ''' which callers must set separately.
    ''' </summary>
    Public Property TShoppingCartToAddReference As String
        Get
            Return pvTShoppingCartToAddReference
        End Get
        Set(value As String)
            pvTShoppingCartToAddReference = value
            NotifyPropertyChanged("TShoppingCartToAddReference")
        End Set
    End Property

    ''' <summary>
    ''' Valid/not-valid pair for the reference to add. True on one side clears the other; both False
    ''' means the reference has not been judged yet.
    ''' </summary>
    Public Property IsValidTShoppingCartToAddReference As Boolean
        Get
            Return pvIsValidTShoppingCartToAddReference
        End Get
        Set(value As Boolean)
            pvIsValidTShoppingCartToAddReference = value
            NotifyPropertyChanged("IsValidTShoppingCartToAddReference")
            If IsValidTShoppingCartToAddReference Then
                IsNotValidTShoppingCartToAddReference = False
            End If
        End Set
    End Property

    Public Property IsNotValidTShoppingCartToAddReference As Boolean
        Get
            Return pvIsNotValidTShoppingCartToAddReference
        End Get
        Set(value As Boolean)
            pvIsNotValidTShoppingCartToAddReference = value
            NotifyPropertyChanged("IsNotValidTShoppingCartToAddReference")
            If IsNotValidTShoppingCartToAddReference Then
                IsValidTShoppingCartToAddReference = False
            End If

        End Set
    End Property

    ''' <summary>
    ''' The new reference text for the active cart. Setting it does not update the Empty or Valid
    ''' pairs below; those are assigned on their own.
    ''' </summary>
    Public Property TShoppingCartActiveNewReference As String
        Get
            Return pvTShoppingCartActiveNewReference
        End Get
        Set(value As String)
            pvTShoppingCartActiveNewReference = value
            NotifyPropertyChanged("TShoppingCartActiveNewReference")
        End Set
    End Property

    ''' <summary>
    ''' Editing pair: True on either side clears the other. Both False is possible until one side is
    ''' set True.
    ''' </summary>
    Public Property IsEditingTShoppingCartActiveReference As Boolean
        Get
            Return pvIsEditingTShoppingCartActiveReference
        End Get
        Set(value As Boolean)
            pvIsEditingTShoppingCartActiveReference = value
            NotifyPropertyChanged("IsEditingTShoppingCartActiveReference")
            If IsEditingTShoppingCartActiveReference Then
                IsNotEditingTShoppingCartActiveReference = False
            End If
        End Set
    End Property

    Public Property IsNotEditingTShoppingCartActiveReference As Boolean
        Get
            Return pvIsNotEditingTShoppingCartActiveReference
        End Get
        Set(value As Boolean)
            pvIsNotEditingTShoppingCartActiveReference = value
            NotifyPropertyChanged("IsNotEditingTShoppingCartActiveReference")
            If IsNotEditingTShoppingCartActiveReference Then
                IsEditingTShoppingCartActiveReference = False
            End If

        End Set
    End Property

    ''' <summary>
    ''' Empty/not-empty pair for the new reference, using the same clearing rule. It is not computed
    ''' from TShoppingCartActiveNewReference.
    ''' </summary>
    Public Property IsEmptyTShoppingCartActiveNewReference As Boolean
        Get
            Return pvIsEmptyTShoppingCartActiveNewReference
        End Get
        Set(value As Boolean)
            pvIsEmptyTShoppingCartActiveNewReference = value
            NotifyPropertyChanged("IsEmptyTShoppingCartActiveNewReference")
            If IsEmptyTShoppingCartActiveNewReference Then
                IsNotEmptyTShoppingCartActiveNewReference = False
            End If
        End Set
    End Property

    Public Property IsNotEmptyTShoppingCartActiveNewReference As Boolean
        Get
            Return pvIsNotEmptyTShoppingCartActiveNewReference
        End Get
        Set(value As Boolean)
            pvIsNotEmptyTShoppingCartActiveNewReference = value
            NotifyPropertyChanged("IsNotEmptyTShoppingCartActiveNewReference")
            If IsNotEmptyTShoppingCartActiveNewReference Then
                IsEmptyTShoppingCartActiveNewReference = False
            End If

        End Set
    End Property

    ''' <summary>
    ''' Stored in pvIsValidTShoppingCartActiveReference, a field whose name lacks "New". The
    ''' notification uses the property name, so bindings keyed on the property name still receive
    ''' it.
    ''' </summary>
    Public Property IsValidTShoppingCartActiveNewReference As Boolean
        Get
            Return pvIsValidTShoppingCartActiveReference
        End Get
        Set(value As Boolean)
            pvIsValidTShoppingCartActiveReference = value
            NotifyPropertyChanged("IsValidTShoppingCartActiveNewReference")
            If IsValidTShoppingCartActiveNewReference Then
                IsNotValidTShoppingCartActiveNewReference = False
            End If
        End Set
    End Property

    Public Property IsNotValidTShoppingCartActiveNewReference As Boolean
        Get
            Return pvIsNotValidTShoppingCartActiveReference
        End Get
        Set(value As Boolean)
            pvIsNotValidTShoppingCartActiveReference = value
            NotifyPropertyChanged("IsNotValidTShoppingCartActiveNewReference")
            If IsNotValidTShoppingCartActiveNewReference Then
                IsValidTShoppingCartActiveNewReference = False
            End If

        End Set
    End Property

    ''' <summary>
    ''' The WACS reference properties mirror the non-WACS set, each with its own fields. None of
    ''' these setters links a WACS flag to its non-WACS counterpart.
    ''' </summary>
    Public Property TShoppingCartToAddWACSReference As String
        Get
            Return pvTShoppingCartToAddWACSReference
        End Get
        Set(value As String)
            pvTShoppingCartToAddWACSReference = value
            NotifyPropertyChanged("TShoppingCartToAddWACSReference")
        End Set
    End Property

    ''' <summary>
    ''' Same pair rule as IsValidTShoppingCartToAddReference, applied to the WACS reference text.
    ''' </summary>
    Public Property IsValidTShoppingCartToAddWACSReference As Boolean
        Get
            Return pvIsValidTShoppingCartToAddWACSReference
        End Get
        Set(value As Boolean)
            pvIsValidTShoppingCartToAddWACSReference = value
            NotifyPropertyChanged("IsValidTShoppingCartToAddWACSReference")
            If IsValidTShoppingCartToAddWACSReference Then
                IsNotValidTShoppingCartToAddWACSReference = False
            End If
        End Set
    End Property

    Public Property IsNotValidTShoppingCartToAddWACSReference As Boolean
        Get
            Return pvIsNotValidTShoppingCartToAddWACSReference
        End Get
        Set(value As Boolean)
            pvIsNotValidTShoppingCartToAddWACSReference = value
            NotifyPropertyChanged("IsNotValidTShoppingCartToAddWACSReference")
            If IsNotValidTShoppingCartToAddWACSReference Then
                IsValidTShoppingCartToAddWACSReference = False
            End If

        End Set
    End Property

    Public Property TShoppingCartActiveNewWACSReference As String
        Get
            Return pvTShoppingCartActiveNewWACSReference
        End Get
        Set(value As String)
            pvTShoppingCartActiveNewWACSReference = value
            NotifyPropertyChanged("TShoppingCartActiveNewWACSReference")
        End Set
    End Property

    ''' <summary>
    ''' WACS editing pair. It is independent of IsEditingTShoppingCartActiveReference, so both
    ''' references can be in edit at the same time.
    ''' </summary>
    Public Property IsEditingTShoppingCartActiveWACSReference As Boolean
        Get
            Return pvIsEditingTShoppingCartActiveWACSReference
        End Get
        Set(value As Boolean)
            pvIsEditingTShoppingCartActiveWACSReference = value
            NotifyPropertyChanged("IsEditingTShoppingCartActiveWACSReference")
            If IsEditingTShoppingCartActiveWACSReference Then
                IsNotEditingTShoppingCartActiveWACSReference = False
            End If
        End Set
    End Property

    Public Property IsNotEditingTShoppingCartActiveWACSReference As Boolean
        Get
            Return pvIsNotEditingTShoppingCartActiveWACSReference
        End Get
        Set(value As Boolean)
            pvIsNotEditingTShoppingCartActiveWACSReference = value
            NotifyPropertyChanged("IsNotEditingTShoppingCartActiveWACSReference")
            If IsNotEditingTShoppingCartActiveWACSReference Then
                IsEditingTShoppingCartActiveWACSReference = False
            End If

        End Set
    End Property

    ''' <summary>
    ''' WACS empty/not-empty pair. It is not derived from TShoppingCartActiveNewWACSReference.
    ''' </summary>
    Public Property IsEmptyTShoppingCartActiveNewWACSReference As Boolean
        Get
            Return pvIsEmptyTShoppingCartActiveNewWACSReference
        End Get
        Set(value As Boolean)
            pvIsEmptyTShoppingCartActiveNewWACSReference = value
            NotifyPropertyChanged("IsEmptyTShoppingCartActiveNewWACSReference")
            If IsEmptyTShoppingCartActiveNewWACSReference Then
                IsNotEmptyTShoppingCartActiveNewWACSReference = False
            End If
        End Set
    End Property

    Public Property IsNotEmptyTShoppingCartActiveNewWACSReference As Boolean
        Get
            Return pvIsNotEmptyTShoppingCartActiveNewWACSReference
        End Get
        Set(value As Boolean)
            pvIsNotEmptyTShoppingCartActiveNewWACSReference = value
            NotifyPropertyChanged("IsNotEmptyTShoppingCartActiveNewWACSReference")
            If IsNotEmptyTShoppingCartActiveNewWACSReference Then
                IsEmptyTShoppingCartActiveNewWACSReference = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Backed by pvIsValidTShoppingCartActiveWACSReference, whose name lacks "New", while the
    ''' announced name is the property's own.
    ''' </summary>
    Public Property IsValidTShoppingCartActiveNewWACSReference As Boolean
        Get
            Return pvIsValidTShoppingCartActiveWACSReference
        End Get
        Set(value As Boolean)
            pvIsValidTShoppingCartActiveWACSReference = value
            NotifyPropertyChanged("IsValidTShoppingCartActiveNewWACSReference")
            If IsValidTShoppingCartActiveNewWACSReference Then
                IsNotValidTShoppingCartActiveNewWACSReference = False
            End If
        End Set
    End Property

    Public Property IsNotValidTShoppingCartActiveNewWACSReference As Boolean
        Get
            Return pvIsNotValidTShoppingCartActiveWACSReference
        End Get
        Set(value As Boolean)
            pvIsNotValidTShoppingCartActiveWACSReference = value
            NotifyPropertyChanged("IsNotValidTShoppingCartActiveNewWACSReference")
            If IsNotValidTShoppingCartActiveNewWACSReference Then
                IsValidTShoppingCartActiveNewWACSReference = False
            End If

        End Set
    End Property

#Region "Image"
    ''' <summary>
    ''' Text tied to the image area. It is stored as given and changes neither image pair.
    ''' </summary>
    Public Property ImageForText As String
        Get
            Return pvImageForText
        End Get
        Set(value As String)
            pvImageForText = value
            NotifyPropertyChanged("ImageForText")
        End Set
    End Property

    ''' <summary>
    ''' Image pair: setting HasImageToShow=True clears HasNoImageToShow, and the reverse holds too.
    ''' False on one side leaves the other unchanged.
    ''' </summary>
    Public Property HasImageToShow As Boolean
        Get
            Return pvHasImageToShow
        End Get
        Set(value As Boolean)
            pvHasImageToShow = value
            NotifyPropertyChanged("HasImageToShow")
            If HasImageToShow = True Then
                HasNoImageToShow = False
            End If
        End Set
    End Property

    Public Property HasNoImageToShow As Boolean
        Get
            Return pvHasNoImageToShow
        End Get
        Set(value As Boolean)
            pvHasNoImageToShow = value
            NotifyPropertyChanged("HasNoImageToShow")
            If HasNoImageToShow = True Then
                HasImageToShow = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored separately from the byte-array flags. Setting this text does not mark HasImageToShow
    ''' or HasByteArrayImage.
    ''' </summary>
    Public Property ImageWebPageSource As String
        Get
            Return pvImageWebPageSource
        End Get
        Set(value As String)
            pvImageWebPageSource = value
            NotifyPropertyChanged("ImageWebPageSource")
        End Set
    End Property

    ''' <summary>
    ''' Its own pair, independent of HasImageToShow. For example, HasImageToShow and
    ''' HasNoByteArrayImage can both be True at the same time.
    ''' </summary>
    Public Property HasByteArrayImage As Boolean
        Get
            Return pvHasByteArrayImage
        End Get
        Set(value As Boolean)
            pvHasByteArrayImage = value
            NotifyPropertyChanged("HasByteArrayImage")
            If HasByteArrayImage = True Then
                HasNoByteArrayImage = False
            End If
        End Set
    End Property

    Public Property HasNoByteArrayImage As Boolean
        Get
            Return pvHasNoByteArrayImage
        End Get
        Set(value As Boolean)
            pvHasNoByteArrayImage = value
            NotifyPropertyChanged("HasNoByteArrayImage")
            If HasNoByteArrayImage = True Then
                HasByteArrayImage = False
            End If
        End Set
    End Property


#End Region 'Image


    ''' <summary>
    ''' Message text only. Setting it does not set IsNotValidTShoppingCartToAddReference or any
    ''' other flag.
    ''' </summary>
    Public Property NotValidReferenceMessage As String
        Get
            Return pvNotValidReferenceMessage
        End Get
        Set(value As String)
            pvNotValidReferenceMessage = value
            NotifyPropertyChanged("NotValidReferenceMessage")
        End Set
    End Property

    Public Property NotValidWACSReferenceMessage As String
        Get
            Return pvNotValidWACSReferenceMessage
        End Get
        Set(value As String)
            pvNotValidWACSReferenceMessage = value
            NotifyPropertyChanged("NotValidWACSReferenceMessage")
        End Set
    End Property

    ''' <summary>
    ''' Stored as given. The setter does not compare it with the ids in TShoppingCartCollObs.
    ''' </summary>
    Public Property MaxShoppingCartId As Long
        Get
            Return pvMaxShoppingCartId
        End Get
        Set(value As Long)
            pvMaxShoppingCartId = value
            NotifyPropertyChanged("MaxShoppingCartId")
        End Set
    End Property


    ''' <summary>
    ''' Recomputed on each read under DirectoryPathApplicationData, with the fixed file name
    ''' shoppingcartsTest.xml.
    ''' </summary>
    Public ReadOnly Property FilePathShoppingCarts As String
        Get
            Return Path.Combine(DirectoryPathApplicationData, "shoppingcartsTest.xml")
        End Get
    End Property



    ''' <summary>
    ''' Message and message type are separate. Setting the text does not reset
    ''' TStatusBarMessageType, so set both to avoid showing a new text with the previous type.
    ''' </summary>
    Public Property StatusBarMessage As String
        Get
            Return pvStatusBarMessage
        End Get
        Set(value As String)
            pvStatusBarMessage = value
            NotifyPropertyChanged("StatusBarMessage")
        End Set
    End Property

    Public Property TStatusBarMessageType As ENUMS.TStatusBarMessageTypeEnum
        Get
            Return pvTStatusBarMessageType
        End Get
        Set(value As ENUMS.TStatusBarMessageTypeEnum)
            pvTStatusBarMessageType = value
            NotifyPropertyChanged("TStatusBarMessageType")
        End Set
    End Property

    ''' <summary>
    ''' Private auto-properties, so changes are not announced. A DispatcherTimer raises Tick on the
    ''' thread of its Dispatcher, so its handlers run on that thread.
    ''' </summary>
    Private Property StatusBarProcess As System.Windows.Threading.DispatcherTimer
    Private Property GetStockResultsProcess As System.Windows.Threading.DispatcherTimer
    Private Property RequestSupplierStockProcess As System.Windows.Threading.DispatcherTimer
    Private Property UpdatePromoTimersProcess As System.Windows.Threading.DispatcherTimer

    ''' <summary>
    ''' Read on each access from the version resource of the file holding the executing assembly,
    ''' which is the assembly containing this class. FileVersion is Nothing when the file has no
    ''' version information.
    ''' </summary>
    Public ReadOnly Property StatusBarVersion As String
        Get
            Return FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileVersion
        End Get
    End Property

    ''' <summary>
    ''' Dictionary raises no change events. Adding or removing entries is not announced; only
    ''' replacing the whole dictionary notifies. Each key holds exactly one Date.
    ''' </summary>
    Public Property ActiveStockRequestDict As Dictionary(Of String, Date)
        Get
            Return pvActiveStockRequestDict
        End Get
        Set(value As Dictionary(Of String, Date))
            pvActiveStockRequestDict = value
            NotifyPropertyChanged("ActiveStockRequestDict")
        End Set
    End Property

    ''' <summary>
    ''' ObservableCollection raises its own collection-changed events on Add and Remove. This setter
    ''' only announces when the whole instance is replaced.
    ''' </summary>
    Public Property RequestSupplierStockArticleCollObs As Collections.ObjectModel.ObservableCollection(Of String)
        Get
            Return pvRequestSupplierStockArticleCollObs
        End Get
        Set(value As Collections.ObjectModel.ObservableCollection(Of String))
            pvRequestSupplierStockArticleCollObs = value
            NotifyPropertyChanged("RequestSupplierStockArticleCollObs")
        End Set
    End Property


    ''' <summary>
    ''' Apache Thrift binary protocol and HTTP transport, held as auto-properties without change
    ''' notification, next to a private client of the same group.
    ''' </summary>
    Public Property Thrift03Protocol As Thrift.Protocol.TBinaryProtocol
    Public Property Thrift03HttpClient As Thrift.Transport.THttpClient
    Private Property Thrift03Client As BTRF03ServiceSL.Client
#End Region 'Shopping Carts

#Region "YQService"
    Private pvURIPartnerSearchPageYQService As String

    Private pvURIRequestYQService As String
    ''' <summary>
    ''' Unlike most setters in this class, this one does not call NotifyPropertyChanged, so bindings
    ''' are not told about a new value.
    ''' </summary>
    Public Property URIRequestYQService() As String
        Get
            Return pvURIRequestYQService
        End Get
        Set(value As String)
            pvURIRequestYQService = value
        End Set
    End Property

    ''' <summary>
    ''' Computed on every read from TRowCategorySelected. Nothing gives False, and
    ''' IsNotCategorySelected is simply its inverse. The TRowCategorySelected setter announces both
    ''' names.
    ''' </summary>
    Public ReadOnly Property IsCategorySelected As Boolean
        Get
            Dim myReturnValue As Boolean = False
            If Not TRowCategorySelected Is Nothing Then
                myReturnValue = True
            End If
            Return myReturnValue
        End Get
    End Property

    Public ReadOnly Property IsNotCategorySelected As Boolean
        Get
            Return Not IsCategorySelected
        End Get
    End Property

    ''' <summary>
    ''' Computed on each read from TRowUnitSelected. No setter in this class announces this name or
    ''' IsNotUnitSelected.
    ''' </summary>
    Public ReadOnly Property IsUnitSelected As Boolean
        Get
            Dim myReturnValue As Boolean = False
            If Not TRowUnitSelected Is Nothing Then
                myReturnValue = True
            End If
            Return myReturnValue
        End Get
    End Property

    Public ReadOnly Property IsNotUnitSelected As Boolean
        Get
            Return Not IsUnitSelected
        End Get
    End Property

    ''' <summary>
    ''' A single vehicle row, stored and announced. It does not reset the category selection.
    ''' </summary>
    Public Property TRowFindVehicle As TRowType
        Get
            Return pvTRowFindVehicle
        End Get
        Set(value As TRowType)
            pvTRowFindVehicle = value
            NotifyPropertyChanged("TRowFindVehicle")
        End Set
    End Property

    ''' <summary>
    ''' Besides its own name, it announces the two derived selection flags above, which have no
    ''' fields and would otherwise keep their old values in bound views.
    ''' </summary>
    Public Property TRowCategorySelected As TRowType
        Get
            Return pvTRowCategorySelected
        End Get
        Set(value As TRowType)
            pvTRowCategorySelected = value
            NotifyPropertyChanged("TRowCategorySelected")
            NotifyPropertyChanged("IsCategorySelected")
            NotifyPropertyChanged("IsNotCategorySelected")

        End Set
    End Property

    ''' <summary>
    ''' Replacing the category list does not clear TRowCategorySelected. A selection from an earlier
    ''' list can therefore remain until it is reassigned.
    ''' </summary>
    Public Property TRowCollObsCategories As TRowCollObsType
        Get
            Return pvTRowCollObsCategories
        End Get
        Set(value As TRowCollObsType)
            pvTRowCollObsCategories = value
            NotifyPropertyChanged("TRowCollObsCategories")
        End Set
    End Property


#End Region 'YQService

End Class
