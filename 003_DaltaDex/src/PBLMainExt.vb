' Holds the bindable state behind the main window: content-mode flags, filters for documents and
' orders, busy state, settings, and the data for price lists, shopping carts, search and the YQ
' Service. Each public property keeps a private backing field. Its setter stores the value and
' calls NotifyPropertyChanged with the property's own name, so bound controls refresh. The
' start-date setters of the document and order filters also move the matching end date forward, so
' the range never starts after it ends. Commands is stored on the WINMain window as a dependency
' property rather than in a field. Many other private fields are only declared here and have no
' accessors in this file.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports System.Threading
Imports LyBAS01W
Imports LyINV00T
Imports DaltaDex.ENUMS
Imports DaltaDex.EXT
Imports DaltaDex.YQService
Imports LyREL_TYPES.TYPES
Imports LyTRF03C_WMSExternal
Partial Public Class PBLMainExt
    Inherits PBLMainBase

#Region "Background workers"

    ''' <summary>
    ''' Declared WithEvents so that handlers with a Handles clause attach to whatever instance is
    ''' assigned. No instance is created in this file.
    ''' </summary>
    Private WithEvents BackgroundWorkerDownloadPricelist2 As BackgroundWorker
    Private WithEvents BackgroundWorkerGetAlternatives As BackgroundWorker
    Private WithEvents BackgroundWorkerUpdateVersion As BackgroundWorker

#End Region

#Region "Contentmodus"

    ''' <summary>
    ''' One flag for each content mode, plus the enum in pvTcontentModus. Nothing in this file keeps
    ''' the flags mutually exclusive or in step with the enum, so callers set each one themselves.
    ''' </summary>
    Private pvShowYuasaBatteries As Boolean
    Private pvWebPageSourceBatteries As String
    Private pvIsBatteriesModus As Boolean
    Private pvIsCreateOrderModus As Boolean
    Private pvIsDocumentModus As Boolean
    Private pvIsInformexSiteModus As Boolean
    Private pvIsOrderOverViewModus As Boolean
    Private pvIsPriceListModus As Boolean
    Private pvIsSearchModus As Boolean
    Private pvIsShoppingCartModus As Boolean
    Private pvIsYQServiceModus As Boolean
    Private pvTcontentModus As TContentModusEnum

    ''' <summary>
    ''' All the mode setters follow the same pattern: store, then notify. There is no equality
    ''' check, so assigning the current value still raises PropertyChanged.
    ''' </summary>
    Public Property IsBatteriesModus As Boolean
        Set(value As Boolean)
            pvIsBatteriesModus = value
            NotifyPropertyChanged("IsBatteriesModus")
        End Set
        Get
            Return pvIsBatteriesModus
        End Get
    End Property

    Public Property IsCreateOrderModus As Boolean
        Set(value As Boolean)
            pvIsCreateOrderModus = value
            NotifyPropertyChanged("IsCreateOrderModus")
        End Set
        Get
            Return pvIsCreateOrderModus
        End Get
    End Property

    Public Property IsDocumentModus As Boolean
        Set(value As Boolean)
            pvIsDocumentModus = value
            NotifyPropertyChanged("IsDocumentModus")
        End Set
        Get
            Return pvIsDocumentModus
        End Get
    End Property

    Public Property IsInformexSiteModus As Boolean
        Set(value As Boolean)
            pvIsInformexSiteModus = value
            NotifyPropertyChanged("IsInformexSiteModus")
        End Set
        Get
            Return pvIsInformexSiteModus
        End Get
    End Property

    Public Property IsOrderOverViewModus As Boolean
        Set(value As Boolean)
            pvIsOrderOverViewModus = value
            NotifyPropertyChanged("IsOrderOverViewModus")
        End Set
        Get
            Return pvIsOrderOverViewModus
        End Get
    End Property

    Public Property IsPriceListModus As Boolean
        Set(value As Boolean)
            pvIsPriceListModus = value
            NotifyPropertyChanged("IsPriceListModus")
        End Set
        Get
            Return pvIsPriceListModus
        End Get
    End Property

    Public Property IsSearchModus As Boolean
        Set(value As Boolean)
            pvIsSearchModus = value
            NotifyPropertyChanged("IsSearchModus")
        End Set
        Get
            Return pvIsSearchModus
        End Get
    End Property

    Public Property IsShoppingCartModus As Boolean
        Set(value As Boolean)
            pvIsShoppingCartModus = value
            NotifyPropertyChanged("IsShoppingCartModus")
        End Set
        Get
            Return pvIsShoppingCartModus
        End Get
    End Property

    Public Property IsYQServiceModus As Boolean
        Set(value As Boolean)
            pvIsYQServiceModus = value
            NotifyPropertyChanged("IsYQServiceModus")
        End Set
        Get
            Return pvIsYQServiceModus
        End Get
    End Property

    ''' <summary>
    ''' Holds the content mode as a single enum value, separate from the Boolean Is...Modus flags
    ''' above. Setting it does not change those flags.
    ''' </summary>
    Public Property TcontentModus As TContentModusEnum
        Set(value As TContentModusEnum)
            pvTcontentModus = value
            NotifyPropertyChanged("TcontentModus")
        End Set
        Get
            Return pvTcontentModus
        End Get
    End Property

#End Region

#Region "Documents"

    Private pvTRELDOCAR As TRELDOCARExt
    ''' <summary>
    ''' Holds the document collection, kept apart from the single TRELDOCAR item above it.
    ''' </summary>
    Private pvTRELDOCARCollObs As TRELDOCARCollObsExt
    ' Dates for filtering documents
    Private pvDocumentFilterSelectedStartDate As Date
    Private pvDocumentFilterSelectedEndDate As Date

    Public Property TRELDOCAR As TRELDOCARExt
        Set(value As TRELDOCARExt)
            pvTRELDOCAR = value
            NotifyPropertyChanged("TRELDOCAR")
        End Set
        Get
            Return pvTRELDOCAR
        End Get
    End Property

    Public Property TRELDOCARCollObs As TRELDOCARCollObsExt
        Set(value As TRELDOCARCollObsExt)
            pvTRELDOCARCollObs = value
            NotifyPropertyChanged("TRELDOCARCollObs")
        End Set
        Get
            Return pvTRELDOCARCollObs
        End Get
    End Property

    ''' <summary>
    ''' Lower bound of the document date filter, always stored at midnight.
    ''' </summary>
    Public Property DocumentFilterSelectedStartDate() As Date
        Set(value As Date)
            ' The time part is dropped, so a value of 14:30 on some day is stored as 00:00 of that
            ' day.
            pvDocumentFilterSelectedStartDate = value.Date
            ' Reads through both getters, so this compares the new midnight start with the stored
            ' end. The end is either 23:59:59 of its day or Date.MinValue if it was never set. A
            ' start on the same day as the end stays below it, and no change is made. A start on a
            ' later day pushes the end to that day at 23:59:59 through the end setter, which
            ' raises the end's notification before this one.
            If DocumentFilterSelectedStartDate > DocumentFilterSelectedEndDate Then
                DocumentFilterSelectedEndDate = DocumentFilterSelectedStartDate
            End If
            NotifyPropertyChanged("DocumentFilterSelectedStartDate")
        End Set
        Get
            Return pvDocumentFilterSelectedStartDate
        End Get
    End Property

    ''' <summary>
    ''' Upper bound of the filter, stored as the last whole second of the chosen day so that
    ''' documents from any time on that day fall inside the range. Unlike the start setter, it does
    ''' not adjust the start date.
    ''' </summary>
    Public Property DocumentFilterSelectedEndDate() As Date
        Set(value As Date)
            ' A value of 08:15 on any day becomes 23:59:59 on that same day, since the time is
            ' first cut to midnight and then 23:59:59 is added.
            pvDocumentFilterSelectedEndDate = value.Date.Add(New TimeSpan(23, 59, 59))
            NotifyPropertyChanged("DocumentFilterSelectedEndDate")
        End Set
        Get
            Return pvDocumentFilterSelectedEndDate
        End Get
    End Property

#End Region

#Region "General"

    ''' <summary>
    ''' Shared, so every instance of the class sees this same single object.
    ''' </summary>
    Private Shared SyncObject As Object = New Object()

    Private pvIsBusy As Boolean
    Private pvBusyMessage As String

    ''' <summary>
    ''' IsBusy and BusyMessage are independent. Setting one does not set or clear the other.
    ''' </summary>
    Public Property IsBusy As Boolean
        Set(value As Boolean)
            pvIsBusy = value
            NotifyPropertyChanged("IsBusy")
        End Set
        Get
            Return pvIsBusy
        End Get
    End Property

    Public Property BusyMessage As String
        Set(value As String)
            pvBusyMessage = value
            NotifyPropertyChanged("BusyMessage")
        End Set
        Get
            Return pvBusyMessage
        End Get
    End Property

    ''' <summary>
    ''' The roaming application-data folder combined with Application.ApplicationName. It is worked
    ''' out again on every read, and the folder is not created here.
    ''' </summary>
    Public ReadOnly Property DirectoryPathApplicationData() As String
        Get
            Return System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Application.ApplicationName)
        End Get
    End Property

    Private pvActiveCurrency As String

    Public Property ActiveCurrency As String
        Set(value As String)
            pvActiveCurrency = value
            NotifyPropertyChanged("ActiveCurrency")
        End Set
        Get
            Return pvActiveCurrency
        End Get
    End Property

    ''' <summary>
    ''' Only the backing field is declared here; no property exposes it in this file.
    ''' </summary>
    Private pvHasActiveLicense As Boolean


    ''' <summary>
    ''' Plain auto-properties with no change notification. Whoever assigns them supplies the context
    ''' and dispatcher that the rest of the code uses for UI-thread work.
    ''' </summary>
    Public Property SynchronizationContext As System.Threading.SynchronizationContext

    Public Property Dispatcher As System.Windows.Threading.Dispatcher

    ' Current Date and Tomorrow
    Public ReadOnly Property CurrentDate As Date
        Get
            ' Computed fresh on each read, with the time at midnight. Neither date property raises
            ' PropertyChanged, so a binding does not update by itself when the day changes.
            Return Today()
        End Get
    End Property

    ''' <summary>
    ''' Today plus one day, also at midnight.
    ''' </summary>
    Public ReadOnly Property Tomorrow As Date
        Get
            Return Today.AddDays(1)
        End Get
    End Property

    ''' <summary>
    ''' The window instance that the Commands property reads from and writes to. It must be assigned
    ''' before Commands is used, or the access throws a NullReferenceException.
    ''' </summary>
    Private Property WINMain As WINMain

#End Region

#Region "ProgressBar"

    ''' <summary>
    ''' Registered with WINMain as its owner type and a default of Nothing. The value therefore
    ''' lives on the window object, not on this class.
    ''' </summary>
    Public Shared ReadOnly CommandsProperty As System.Windows.DependencyProperty = System.Windows.DependencyProperty.Register("Commands", GetType(DaltaDex.Commands.CustomCommands), GetType(WINMain), New System.Windows.PropertyMetadata(Nothing))

    ''' <summary>
    ''' Delegates storage to the WINMain dependency property. The getter casts the stored object
    ''' back to CustomCommands, and the setter also raises this class's own PropertyChanged for
    ''' "Commands".
    ''' </summary>
    Public Property Commands As DaltaDex.Commands.CustomCommands
        Get
            Return CType(Me.WINMain.GetValue(CommandsProperty), DaltaDex.Commands.CustomCommands)
        End Get
        Set(value As DaltaDex.Commands.CustomCommands)
            Me.WINMain.SetValue(CommandsProperty, value)
            NotifyPropertyChanged("Commands")
        End Set
    End Property

#End Region

#Region "Login - Relation related"

    ''' <summary>
    ''' Plain auto-properties for the login and relation data. They raise no change notification, so
    ''' bindings to them do not refresh on assignment.
    ''' </summary>
    Public Property ApiKeyInformex As String

    Public Property RelUid As String

    Private Property ArticleCategroryId As Long

    Private Property SalesCategoryId As Long

    Public Property LicenseVersion As String

    Public ReadOnly Property DirectoryPathLicense() As String
        Get
            ' Appends "Licenses/V" and the version to the app-data folder. For LicenseVersion "3"
            ' the result ends in Licenses/V3. If LicenseVersion is Nothing, the & operator treats
            ' it as empty and the path ends in "Licenses/V".
            Return System.IO.Path.Combine(DirectoryPathApplicationData, "Licenses/V" & LicenseVersion)
        End Get
    End Property

    Public ReadOnly Property FilePathLicense() As String
        Get
            ' The fixed license file name placed inside the versioned license folder, so changing
            ' LicenseVersion changes which file this points to.
            Return System.IO.Path.Combine(DirectoryPathLicense, "LyORD00L.LIC")
        End Get
    End Property

#End Region

#Region "Webserver (Cache images)"

    ''' <summary>
    ''' Declared WithEvents so its events can be handled by Handles clauses. LocalHost and
    ''' LocalHostPort hold the host and port values alongside it.
    ''' </summary>
    Public WithEvents WebServer As WebServer

    Private Property LocalHost As String

    Private Property LocalHostPort As Integer

#End Region

#Region "Logs"

    ''' <summary>
    ''' TLog holds a single entry and TLogCollObs below holds the collection. Both notify on every
    ''' assignment.
    ''' </summary>
    Private pvTLog As TLogType

    Public Property TLog As TLogType
        Set(value As TLogType)
            pvTLog = value
            NotifyPropertyChanged("TLog")
        End Set
        Get
            Return pvTLog
        End Get
    End Property

    Private pvTLogCollObs As TLogCollObsType

    Public Property TLogCollObs As TLogCollObsType
        Set(value As TLogCollObsType)
            pvTLogCollObs = value
            NotifyPropertyChanged("TLogCollObs")
        End Set
        Get
            Return pvTLogCollObs
        End Get
    End Property

#End Region

#Region "Newsmessage"
    Private pvNewsMessage As String
    Public Property NewsMessage() As String
        Set(value As String)
            pvNewsMessage = value
            NotifyPropertyChanged("NewsMessage")
        End Set
        Get
            Return pvNewsMessage
        End Get
    End Property

#End Region

#Region "Order"

    Private pvTOrder As TOrderType

    ''' <summary>
    ''' Holds the current order. Replacing it raises a notification for the whole object, not for
    ''' its members.
    ''' </summary>
    Public Property TOrder As TOrderType
        Set(value As TOrderType)
            pvTOrder = value
            NotifyPropertyChanged("TOrder")
        End Set
        Get
            Return pvTOrder
        End Get
    End Property

#End Region

#Region "Order Overview"

    'Order Overview
    Private pvTOrderCollObs As TOrderCollObsType

    Public Property TOrderCollObs As TOrderCollObsType
        Set(value As TOrderCollObsType)
            pvTOrderCollObs = value
            NotifyPropertyChanged("TOrderCollObs")
        End Set
        Get
            Return pvTOrderCollObs
        End Get
    End Property

    'Dates for filtering orders
    Private pvOrderOverviewFilterSelectedStartDate As Date
    ''' <summary>
    ''' Same rule as the document filter: the start is cut to midnight. If it falls on a later day
    ''' than the end, the end is moved to that day at 23:59:59 through its own setter.
    ''' </summary>
    Public Property OrderOverviewFilterSelectedStartDate() As Date
        Set(value As Date)
            pvOrderOverviewFilterSelectedStartDate = value.Date
            If OrderOverviewFilterSelectedStartDate > OrderOverviewFilterSelectedEndDate Then
                OrderOverviewFilterSelectedEndDate = OrderOverviewFilterSelectedStartDate
            End If
            NotifyPropertyChanged("OrderOverviewFilterSelectedStartDate")
        End Set
        Get
            Return pvOrderOverviewFilterSelectedStartDate
        End Get
    End Property

    Private pvOrderOverviewFilterSelectedEndDate As Date
    Public Property OrderOverviewFilterSelectedEndDate() As Date
        Set(value As Date)
            ' Stores the end of the chosen day, 23:59:59, so orders placed at any time on that day
            ' pass the filter.
            pvOrderOverviewFilterSelectedEndDate = value.Date.Add(New TimeSpan(23, 59, 59))
            NotifyPropertyChanged("OrderOverviewFilterSelectedEndDate")
        End Set
        Get
            Return pvOrderOverviewFilterSelectedEndDate
        End Get
    End Property

    'Filter string order over view
    Private pvOrderOverViewFilterByWACSReference As String
    ''' <summary>
    ''' Text filters for the order overview. Null and empty values are stored as given, without
    ''' trimming or validation.
    ''' </summary>
    Public Property OrderOverViewFilterByWACSReference() As String
        Set(value As String)
            pvOrderOverViewFilterByWACSReference = value
            NotifyPropertyChanged("OrderOverViewFilterByWACSReference")
        End Set
        Get
            Return pvOrderOverViewFilterByWACSReference
        End Get
    End Property

    ''' <summary>
    ''' Brand filter for the order overview. It is kept separate from pvSearchTBrand, which the
    ''' search uses.
    ''' </summary>
    Private pvOrderFilterTBrand As BriteVex.EXT.TARTTransExt
    Public Property OrderFilterTBrand As BriteVex.EXT.TARTTransExt
        Set(value As BriteVex.EXT.TARTTransExt)
            pvOrderFilterTBrand = value
            NotifyPropertyChanged("OrderFilterTBrand")
        End Set
        Get
            Return pvOrderFilterTBrand
        End Get
    End Property

    Private pvOrderOverViewFilterByArticleName As String
    Public Property OrderOverViewFilterByArticleName() As String
        Set(value As String)
            pvOrderOverViewFilterByArticleName = value
            NotifyPropertyChanged("OrderOverViewFilterByArticleName")
        End Set
        Get
            Return pvOrderOverViewFilterByArticleName
        End Get
    End Property

#End Region

#Region "Pricelist"

    Private pvTShoppingCartsInProcessDictionary As Dictionary(Of Long, TShoppingCartType)
    ''' <summary>
    ''' Maps a Long key to a shopping cart. Replacing the whole dictionary notifies, but adding or
    ''' removing entries raises no event, because Dictionary has no change notification.
    ''' </summary>
    Public Property TShoppingCartsInProcessDictionary As Dictionary(Of Long, TShoppingCartType)
        Set(value As Dictionary(Of Long, TShoppingCartType))
            pvTShoppingCartsInProcessDictionary = value
            NotifyPropertyChanged("TShoppingCartsInProcessDictionary")
        End Set
        Get
            Return pvTShoppingCartsInProcessDictionary
        End Get
    End Property

    Private pvTOrderedIdsCollObs As ObservableCollection(Of Long)

    ''' <summary>
    ''' An ObservableCollection, so adding or removing ids notifies bound controls even without
    ''' reassigning the property.
    ''' </summary>
    Public Property TOrderedIdsCollObs As ObservableCollection(Of Long)
        Set(value As ObservableCollection(Of Long))
            pvTOrderedIdsCollObs = value
            NotifyPropertyChanged("TOrderedIdsCollObs")
        End Set
        Get
            Return pvTOrderedIdsCollObs
        End Get
    End Property

    Private pvTINVPRLSTCollObsDownloaded As NorriNix.EXT.TINVPRLSTCollObsExt

    ''' <summary>
    ''' The downloaded and server price-list collections are held separately, each with its own
    ''' notification.
    ''' </summary>
    Public Property TINVPRLSTCollObsDownloaded As NorriNix.EXT.TINVPRLSTCollObsExt
        Set(value As NorriNix.EXT.TINVPRLSTCollObsExt)
            pvTINVPRLSTCollObsDownloaded = value
            NotifyPropertyChanged("TINVPRLSTCollObsDownloaded")
        End Set
        Get
            Return pvTINVPRLSTCollObsDownloaded
        End Get
    End Property

    Private pvTINVPRLSTCollObsServer As NorriNix.EXT.TINVPRLSTCollObsExt

    Public Property TINVPRLSTCollObsServer As NorriNix.EXT.TINVPRLSTCollObsExt
        Set(value As NorriNix.EXT.TINVPRLSTCollObsExt)
            pvTINVPRLSTCollObsServer = value
            NotifyPropertyChanged("TINVPRLSTCollObsServer")
        End Set
        Get
            Return pvTINVPRLSTCollObsServer
        End Get
    End Property

    Private pvTINVPricelistCollObsDownloaded As NorriNix.TYPES.TINVPricelistCollObsType

    Private pvTINVPricelistCollObsServer As NorriNix.TYPES.TINVPricelistCollObsType

    Private pvTPricelistUICollObs As TPriceListUICollObsType

    ''' <summary>
    ''' Valid and not-valid flags are separate fields. Nothing in this file keeps the two opposite
    ''' to each other.
    ''' </summary>
    Private pvPriceListIsValidPath As Boolean
    Private pvPriceListIsNotValidPath As Boolean
    Private pvPriceListInvalidPath As String
    Private pvPriceRequestFileLocation As String
    Private pvCanSendPriceRequest As Boolean

#End Region

#Region "RelCompa"

    Private pvTRELCompa As TRELCompaExt

    'Relations
    Private pvTRELRelationInfo As TRELRelationInfoType
    Private pvTRELRelationInfoCollObs As TRELRelationInfoCollObsType

#End Region

#Region "Relations"

    ''' <summary>
    ''' Permission and feature switches for the relation. They are only declared here, with no
    ''' accessors in this file.
    ''' </summary>
    Private pvCanDownloadPricelists As Boolean
    Private pvCanOrder As Boolean
    Private pvIsEnabledInformex As Boolean
    Private pvIsWACSCompany As Boolean
    Private pvIsAlphaScaleCompany As Boolean
    Private pvOverruleHidePrices As Boolean
    Private pvIsEnabledPromoPrices As Boolean

#End Region

#Region "Search"

    'Brand
    Private pvTBrandCollObs As BriteVex.EXT.TARTTransCollobsExt
    Private pvTInformexBrandCollObs As TInformexBrandCollObsType
    Private pvTARTTransCollObsActiveInformex As TARTTRANSCollObsType
    Private pvTARTTransCollObsActiveYQService As TARTTRANSCollObsType

    'Last search
    Private pvLastTSearchMethod As TSearchMethodEnum
    'Informex
    Private pvSearchTBrand As BriteVex.EXT.TARTTransExt
    Private pvSearchTInformexBrand As TInformexBrandType
    Private pvSearchTInformexModel As TInformexModelType
    Private pvSearchVIN As String
    Private pvLastCarSearched As String
    Private pvLastCarSearchedUri As String
    'Article name
    Private pvIsSuccessfulSearchByArticleName As Boolean
    ''' <summary>
    ''' Each Is/IsNot pair in this region is stored as two independent fields. Whoever sets one must
    ''' set its partner to keep them consistent.
    ''' </summary>
    Private pvIsNotSuccessfulSearchByArticleName As Boolean
    'Article typearticle
    Private pvIsSuggestedArticle As Boolean
    Private pvIsNotSuggestedArticle As Boolean
    Private pvIsOnDemandArticle As Boolean
    Private pvIsNotOnDemandArticle As Boolean
    'Article price info
    Private pvIsArticlePriceInfoFound As Boolean
    Private pvIsNotArticlePriceInfoFound As Boolean

    'Informex
    Private pvSessionIdInformex As String
    Private pvWebPageSourceInformex As String

    'Rights
    Private pvIsAdminModus As Boolean
    Private pvIsNotAdminModus As Boolean

#End Region

#Region " SetSettings"

    Private pvSelectedLanguage As Globalization.CultureInfo


    Private pvLogo As String

    Private pvShowPopupOnSuccesfullOrder As Boolean

    Private pvUsedLanguage As String

    ' Adminmodus
    Private pvIsAdminModusOnStartUp As Boolean
    Private pvIsNotAdminModusOnStartUp As Boolean

    Private pvSelectedLanguageOnStartUp As Globalization.CultureInfo

    'Default printer
    Private pvDefaultPrinter As String

#End Region

#Region "ShoppingCartGroup"

    ' Add Shopping Cart Reference
    Private pvTShoppingCartCollObs As TShoppingCartCollObsType
    Private pvTShoppingCartActive As TShoppingCartType

    'NEw one
    Private pvTShoppingCartToAddReference As String
    ''' <summary>
    ''' The new-reference and edit-reference states each use paired positive and negative flags, in
    ''' the same way as the WACS reference fields further down.
    ''' </summary>
    Private pvIsValidTShoppingCartToAddReference As Boolean
    Private pvIsNotValidTShoppingCartToAddReference As Boolean
    'Edit active one
    Private pvTShoppingCartActiveNewReference As String
    Private pvIsEditingTShoppingCartActiveReference As Boolean
    Private pvIsNotEditingTShoppingCartActiveReference As Boolean
    Private pvIsEmptyTShoppingCartActiveNewReference As Boolean
    Private pvIsNotEmptyTShoppingCartActiveNewReference As Boolean
    Private pvIsValidTShoppingCartActiveReference As Boolean
    Private pvIsNotValidTShoppingCartActiveReference As Boolean

    ' Add Shopping Cart WACS Reference
    'New one
    Private pvTShoppingCartToAddWACSReference As String
    Private pvIsValidTShoppingCartToAddWACSReference As Boolean
    Private pvIsNotValidTShoppingCartToAddWACSReference As Boolean
    'Edit active one
    Private pvTShoppingCartActiveNewWACSReference As String
    Private pvIsEditingTShoppingCartActiveWACSReference As Boolean
    Private pvIsNotEditingTShoppingCartActiveWACSReference As Boolean
    Private pvIsEmptyTShoppingCartActiveNewWACSReference As Boolean
    Private pvIsNotEmptyTShoppingCartActiveNewWACSReference As Boolean
    Private pvIsValidTShoppingCartActiveWACSReference As Boolean
    Private pvIsNotValidTShoppingCartActiveWACSReference As Boolean

    ' Image show
    Private pvImageForText As String
    Private pvHasImageToShow As Boolean
    Private pvHasNoImageToShow As Boolean
    Private pvImageWebPageSource As String

    'Image Bytearray
    Private pvHasByteArrayImage As Boolean
    Private pvHasNoByteArrayImage As Boolean

    'Not valid reference
    Private pvNotValidReferenceMessage As String
    Private pvNotValidWACSReferenceMessage As String

    ' Max id
    Private pvMaxShoppingCartId As Long


    ''' <summary>
    ''' The status bar text and its message type are stored separately. Setting one leaves the other
    ''' unchanged.
    ''' </summary>
    Private pvStatusBarMessage As String
    Private pvTStatusBarMessageType As TStatusBarMessageTypeEnum

    'Request suppler stock
    Private pvActiveStockRequestDict As Dictionary(Of String, Date)
    Private pvRequestSupplierStockArticleCollObs As ObservableCollection(Of String)

#End Region

#Region "WINSettings and Licence"

    ''' <summary>
    ''' Both windows are declared WithEvents so their events can be handled through Handles clauses.
    ''' They are not created in this file.
    ''' </summary>
    Private WithEvents WINLicense As WINLicense
    Private WithEvents WINSettings As WINSettings

#End Region

#Region "YQ Service"

    ''' <summary>
    ''' Login and secret key for the YQ Service, stored as plain strings in fields.
    ''' </summary>
    Private pvYQServiceLogin As String
    Private pvYQServiceSecretKey As String

    ''' <summary>
    ''' YQ Service selections are each held as a single row, with the categories and image-map units
    ''' held as row collections.
    ''' </summary>
    Private pvTRowFindVehicle As TRowType
    Private pvTRowCategorySelected As TRowType
    Private pvTRowCollObsCategories As TRowCollObsType
    Private pvTRowCollObsImageMapByUnit As TRowCollObsType
    Private pvTRowUnitSelected As TRowType

#End Region

End Class
