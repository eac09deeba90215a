' Starts the application's main view model and keeps the active shopping cart's items in step with
' a remote promo-reservation service. The constructor creates the cart collections, opens search
' mode and reads settings. MainWindowLoadedActions then runs the load-time chain: license check,
' background workers, local web server, reading saved carts, and the polling timers. The cart
' methods (swap, delete, quantity change, promo maximum change, add) reserve or release promo
' quantities through Thrift03Client, recalculate TShoppingCartActive's totals and then save all
' carts with XmlTShoppingCartCollObsWrite. Methods return a Short where 0 means success; every
' method except MainWindowLoadedActions logs an exception to TLogCollObs, with lMessage as the
' position reached, and returns -1.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Management
Imports System.ServiceModel
Imports System.Threading
Imports DaltaDex.EXT
Imports DaltaDex.ENUMS
Imports Telerik.Windows.Documents.Spreadsheet.Expressions.Functions
Imports Telerik.Windows.Documents.Zip.Extensions
Imports Telerik.Windows.Zip
Imports System.Security.Policy
Imports System.Windows
Imports System.Net.Sockets
Imports Microsoft.Web.WebView2.Core
Imports Microsoft.Web.WebView2.Wpf
Imports System.ComponentModel.DataAnnotations
Imports DaltaDex.WFP00Ref
Imports System.Windows.Input
Imports Garletec.PRP01

Partial Public Class PBLMainExt
    Inherits PBLMainBase

#Region "Fields"
    Private pvSearchArticleCode As String = String.Empty
    ''' <summary>
    ''' Read once from the application settings when the instance is created; a missing key leaves
    ''' these Nothing.
    ''' </summary>
    Public Thrift03HttpClientUri As String = System.Configuration.ConfigurationManager.AppSettings("Thrift03HttpClientUri")
    Public Thrift03HttpClientUriDownloadServer As String = System.Configuration.ConfigurationManager.AppSettings("Thrift03HttpClientUriDownloadServer")
#End Region

#Region "Properties"
    ''' <summary>
    ''' The setter raises a change notification so that bindings on this property refresh.
    ''' </summary>
    Property TRowCollObsImageMapByUnit As YQService.TRowCollObsType
        Get
            Return pvTRowCollObsImageMapByUnit
        End Get
        Set(value As YQService.TRowCollObsType)
            pvTRowCollObsImageMapByUnit = value
            NotifyPropertyChanged("TRowCollObsImageMapByUnit")
        End Set
    End Property

    ''' <summary>
    ''' Besides its own name, the setter raises IsUnitSelected and IsNotUnitSelected so that
    ''' bindings on those two names re-read them whenever the selected unit changes.
    ''' </summary>
    Property TRowUnitSelected As YQService.TRowType
        Get
            Return pvTRowUnitSelected
        End Get
        Set(value As YQService.TRowType)
            pvTRowUnitSelected = value
            NotifyPropertyChanged("TRowUnitSelected")
            NotifyPropertyChanged("IsUnitSelected")
            NotifyPropertyChanged("IsNotUnitSelected")
        End Set
    End Property


    Property YQServiceLogin As String
        Get
            Return pvYQServiceLogin
        End Get
        Set(value As String)
            pvYQServiceLogin = value
            NotifyPropertyChanged("YQServiceLogin")
        End Set
    End Property


    Property YQServiceSecretKey As String
        Get
            Return pvYQServiceSecretKey
        End Get
        Set(value As String)
            pvYQServiceSecretKey = value
            NotifyPropertyChanged("YQServiceSecretKey")
        End Set
    End Property

    ''' <summary>
    ''' Constructor sets this to True, so the setter's notification fires during construction.
    ''' </summary>
    Property ShowYuasaBatteries As Boolean
        Get
            Return pvShowYuasaBatteries
        End Get
        Set(value As Boolean)
            pvShowYuasaBatteries = value
            NotifyPropertyChanged("ShowYuasaBatteries")
        End Set
    End Property

    Property WebPageSourceBatteries As String
        Get
            Return pvWebPageSourceBatteries
        End Get
        Set(value As String)
            pvWebPageSourceBatteries = value
            NotifyPropertyChanged("WebPageSourceBatteries")
        End Set
    End Property

#End Region

#Region "Construction/Destruction"

    ''' <summary>
    ''' TLog and TLogCollObs must exist before Constructor runs, because Constructor's Catch adds to
    ''' TLogCollObs. The Short that Constructor returns is not passed on, so a failure is visible
    ''' only as an entry in TLogCollObs.
    ''' </summary>
    Public Sub New(ByRef pWINMain As Global.DaltaDex.WINMain)

        MyBase.New()

        Dim lMessage As String = "?.?"

        lMessage = "1.0"
        TLog = New TLogType
        TLogCollObs = New TLogCollObsType

        lMessage = "1.1"

        If Constructor(pWINMain:=pWINMain) = 0 Then
            lMessage = "1.2"
        End If

    End Sub

    ''' <summary>
    ''' Runs its steps in order and runs each step only while the code is still 0: cart collections,
    ''' then OpenModus(Search), then the status bar timer, then ReadSettings, then LicenseVersion.
    ''' On an exception the code reached so far is logged as FriendlyCode and the result becomes -1.
    ''' </summary>
    Public Function Constructor(ByRef pWINMain As Global.DaltaDex.WINMain) As Short

        Dim lMessage As String = "?.?"

        Try
            lMessage = "1.0"
            TShoppingCartCollObs = New TShoppingCartCollObsType
            TShoppingCartsInProcessDictionary = New Dictionary(Of Long, TShoppingCartType)
            TOrderedIdsCollObs = New Collections.ObjectModel.ObservableCollection(Of Long)

            WINMain = pWINMain
            ShowYuasaBatteries = True

            lMessage = "1.1"
            ' The result of OpenModus becomes this function's code, and that code gates each step
            ' that follows.
            Constructor = OpenModus(TContentModusEnum.Search)

            If Constructor = 0 Then
                lMessage = "1.2"
                ' Created and given its handler here, but not started, and given no interval here.
                ' It shares DispatcherTimer_Tick with the timers created at load time, and its Tag
                ' is how that handler tells the timers apart.
                StatusBarProcess = New System.Windows.Threading.DispatcherTimer
                StatusBarProcess.Tag = "StatusBarProcess"
                AddHandler StatusBarProcess.Tick, AddressOf DispatcherTimer_Tick
            End If

            If Constructor = 0 Then
                lMessage = "1.3"
                Constructor = ReadSettings()
            End If


            If Constructor = 0 Then
                lMessage = "1.4"
                LicenseVersion = "6"
            End If


            ' These lines run whatever code the earlier steps returned, so these collections exist
            ' even when OpenModus or ReadSettings fails.
            TRELDOCARCollObs = New LyREL_TYPES.EXT.TRELDOCARCollObsExt()

            ActiveStockRequestDict = New Dictionary(Of String, Date)
            RequestSupplierStockArticleCollObs = New ObservableCollection(Of String)

        Catch ex As Exception

            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly().GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{B4FFAE2B-0BCB-44BE-A604-46B530D10D86}")
            TLog.FriendlyCode = Constructor
            TLog.Message = "Exception occurred"
            TLog.Position = lMessage
            TLogCollObs.Add(TLog)
            Constructor = -1

        End Try

    End Function

#End Region


    ''' <summary>
    ''' Runs once the main window has loaded. Every later step depends on the license read, and each
    ''' step runs only while the result is still 0. Any nonzero code shows a message and closes the
    ''' application. When start-up succeeds, the method finishes by starting three polling timers.
    ''' </summary>
    Public Function MainWindowLoadedActions() As Short

        Dim lMessage As String = "?.?"

        Try

            lMessage = "1.0"
            ' When ReadLicenseFile returns nonzero, the method skips to the license message and
            ' then closes the application.
            MainWindowLoadedActions = ReadLicenseFile()

            If MainWindowLoadedActions = 0 Then

                lMessage = "1.1"

                ' The busy cursor is set only after the license check succeeds. The Finally block
                ' clears the override on every path.
                Mouse.OverrideCursor = Cursors.AppStarting
                DocumentFilterSelectedStartDate = Today
                DocumentFilterSelectedEndDate = Today
                OrderOverviewFilterSelectedStartDate = Today
                OrderOverviewFilterSelectedEndDate = Today

                ' Captures the synchronization context and dispatcher of the thread running this
                ' method, so that code on other threads can use them.
                SynchronizationContext = SynchronizationContext.Current
                Dispatcher = Dispatcher.CurrentDispatcher
                ' Both workers allow progress reports and cancellation. AddToShoppingCart starts
                ' BackgroundWorkerGetAlternatives, and it does so only when the worker is idle.
                BackgroundWorkerGetAlternatives = New ComponentModel.BackgroundWorker
                BackgroundWorkerGetAlternatives.WorkerReportsProgress = True
                BackgroundWorkerGetAlternatives.WorkerSupportsCancellation = True
                BackgroundWorkerDownloadPricelist2 = New ComponentModel.BackgroundWorker
                BackgroundWorkerDownloadPricelist2.WorkerReportsProgress = True
                BackgroundWorkerDownloadPricelist2.WorkerSupportsCancellation = True
                IsNotEditingTShoppingCartActiveReference = True
                IsValidTShoppingCartActiveNewReference = True
                IsNotEditingTShoppingCartActiveWACSReference = True
                IsValidTShoppingCartActiveNewWACSReference = True
                YQServiceLogin = "YOUR_YQ_SERVICE_LOGIN"
                YQServiceSecretKey = "YOUR_YQ_SERVICE_SECRET_KEY"

                If MainWindowLoadedActions = 0 Then
                    lMessage = "1.4"
                    ' Starts the local web server before the saved carts are read. A nonzero code
                    ' here skips the cart read and ends start-up.
                    MainWindowLoadedActions = StartWebServerOnEmptyLocalHostPort()
                End If


                If MainWindowLoadedActions = 0 Then
                    lMessage = "1.7"
                    ' A result of -1 from the read makes the code write the collection currently
                    ' in memory over the stored carts and then tell the user. From then on, the
                    ' write's code decides whether start-up continues.
                    MainWindowLoadedActions = XmlTShoppingCartCollObsRead()

                    If MainWindowLoadedActions = -1 Then
                        MainWindowLoadedActions = XmlTShoppingCartCollObsWrite()
                        MessageBox.Show(My.Resources.Resources.Your_shopping_carts_were_corru)
                    End If


                    If MainWindowLoadedActions = 0 Then
                        If TShoppingCartCollObs IsNot Nothing AndAlso TShoppingCartCollObs.Count > 0 Then
                            ' Continues cart numbering from the highest Id that was loaded; for
                            ' carts with Ids 3, 7 and 5 the value is 7. When no carts were loaded,
                            ' MaxShoppingCartId is left unchanged.
                            MaxShoppingCartId = TShoppingCartCollObs.Max(
                                Function(lItem As TShoppingCartType) As Long
                                    Return lItem.Id
                                End Function
                            )
                        End If
                    End If

                End If

                If MainWindowLoadedActions = 0 Then
                    lMessage = "1.11"
                    ' The product 0 * 1000 is 0, so the message is sent with a zero duration.
                    UpdateStatusBarMessage(My.Resources.Resources.Ready, TStatusBarMessageTypeEnum.Info, 0 * 1000)
                Else
                    ' lMessage is appended so that the message shows the last step reached, for
                    ' example "1.7" when reading or repairing the carts failed.
                    MessageBox.Show(My.Resources.Resources.Unable_to_start_application _
                                    + lMessage)
                End If

            Else
                MessageBox.Show(My.Resources.Resources.Can_t_run_without_a_valid_lice)
            End If

            ' Also reached after a failed license check, because that path leaves the nonzero code
            ' from ReadLicenseFile in place.
            If MainWindowLoadedActions <> 0 Then
                CloseApplication()
            End If

            ' CloseApplication ends the process, so these three calls run only when start-up
            ' succeeded. Each assignment replaces the previous code, so only GetNews decides
            ' whether the three timers start.
            MainWindowLoadedActions = CheckForNewVersion()

            MainWindowLoadedActions = SetCurrentWiuseVersionForRELCompa()

            MainWindowLoadedActions = GetNews()

            If MainWindowLoadedActions = 0 Then
                lMessage = "1.2"
                ' TimeSpan(0, 0, 5) is hours, minutes and seconds, so this timer and the two below
                ' it tick every 5 seconds. They share DispatcherTimer_Tick, and each one's Tag
                ' tells the handler which timer fired.
                RequestSupplierStockProcess = New System.Windows.Threading.DispatcherTimer
                RequestSupplierStockProcess.Tag = "RequestSupplierStockProcess"
                RequestSupplierStockProcess.Interval = New TimeSpan(0, 0, 5)
                AddHandler RequestSupplierStockProcess.Tick, AddressOf DispatcherTimer_Tick
                RequestSupplierStockProcess.Start()
            End If

            If MainWindowLoadedActions = 0 Then
                lMessage = "1.2"
                UpdatePromoTimersProcess = New System.Windows.Threading.DispatcherTimer
                UpdatePromoTimersProcess.Tag = "UpdatePromoTimersProcess"
                UpdatePromoTimersProcess.Interval = New TimeSpan(0, 0, 5)
                AddHandler UpdatePromoTimersProcess.Tick, AddressOf DispatcherTimer_Tick
                UpdatePromoTimersProcess.Start()
            End If


            If MainWindowLoadedActions = 0 Then
                lMessage = "1.2"
                GetStockResultsProcess = New System.Windows.Threading.DispatcherTimer
                GetStockResultsProcess.Tag = "GetStockResultsProcess"
                GetStockResultsProcess.Interval = New TimeSpan(0, 0, 5)
                AddHandler GetStockResultsProcess.Tick, AddressOf DispatcherTimer_Tick
                GetStockResultsProcess.Start()
            End If

        Catch ex As Exception
            ' Nothing is logged on this path. The user sees the step reached and the application
            ' is closed.
            MessageBox.Show(My.Resources.Resources.Unable_to_start_application _
                                    + lMessage)
            CloseApplication()
            MainWindowLoadedActions = -1
        Finally
            Mouse.OverrideCursor = Nothing
        End Try

    End Function


    ''' <summary>
    ''' Puts the alternative article pTArticle on the cart item in place of its current article. The
    ''' steps are: give the alternative a back-reference list if it has none, release the old promo
    ''' reservation, assign the new article, reserve a promo quantity for it if it has a promo
    ''' price, recalculate the totals and save. The save's code becomes the result.
    ''' </summary>
    Public Function SwapWithAlternative(ByRef pTArticle As TArticleType, ByRef pTShoppingCartItem As TShoppingCartItemType) As Short

        Dim lMessage As String = "?.?"
        Dim lName As String

        Try
            lMessage = "1.0"

            ' When the alternative has no alternatives of its own, it gets a list that holds a
            ' DeepClone of the article being replaced. The user can then swap back to that article
            ' from the new one.
            If pTArticle.Alters Is Nothing OrElse pTArticle.Alters.Count = 0 Then
                lMessage = "2.1"
                pTArticle.Alters = New TArticleCollObsType
                pTArticle.Alters.Add(pTShoppingCartItem.TArticle.DeepClone)
                lMessage = "2.2"
            End If

            ' An empty PromoUID means the item holds no reservation. Otherwise the old article's
            ' reservation is released before the article is replaced. The "B" format sends the
            ' GUID in braces.
            If pTShoppingCartItem.TArticle.PromoUID <> Guid.Empty Then
                Thrift03Client.WIU00_PPSetReleaseReserved_V0(pUnitUid:=TRELCompa.fldRELUid,
                                                             pPromoUID:=pTShoppingCartItem.TArticle.PromoUID.ToString("B"))
            End If

            pTShoppingCartItem.TArticle = pTArticle

            If SwapWithAlternative = 0 AndAlso IsEnabledPromoPrices AndAlso pTShoppingCartItem.TArticle.PromoPrice > 0 Then

                ' Requests a reservation for the item's whole Quantity. The server can reserve
                ' less than that.
                Dim lTWMSPPReservedStruct = Thrift03Client.WIU00_PPSetReservedArticle_V0(pUnitUid:=TRELCompa.fldRELUid,
                                                                           pPromoUID:=pTShoppingCartItem.TArticle.PromoUID.ToString("B"),
                                                                           pArticleName:=pTShoppingCartItem.TArticle.Name,
                                                                           pReservedQuantity:=pTShoppingCartItem.Quantity)

                If lTWMSPPReservedStruct.TGLBReturn.ReturnCode = 0 Then
                    pTShoppingCartItem.TArticle.PromoDurationLeft = lTWMSPPReservedStruct.ReservedDurationLeft
                    pTShoppingCartItem.TArticle.PromoMaxQuantity = lTWMSPPReservedStruct.PromoMaxQuantity
                    pTShoppingCartItem.TArticle.PromoPrice = lTWMSPPReservedStruct.PromoPrice
                    pTShoppingCartItem.TArticle.PromoUID = Guid.ParseExact(lTWMSPPReservedStruct.UID, "B")
                    pTShoppingCartItem.PromoQuantity = lTWMSPPReservedStruct.ReservedQuantity
                    ' The part the server did not reserve is sold at the normal price. For
                    ' Quantity 5 and ReservedQuantity 3, PromoQuantity is 3 and NormalQuantity is
                    ' 2.
                    pTShoppingCartItem.NormalQuantity = pTShoppingCartItem.Quantity - lTWMSPPReservedStruct.ReservedQuantity
                    lName = pTShoppingCartItem.TArticle.Name

                    ' Looks in the first alternative's own alternatives for an entry with the same
                    ' name, so that the copy shown in the alternatives list carries the same promo
                    ' data as the cart item. An entry with no match is left alone.
                    Dim lTArticleAlter = pTShoppingCartItem.TArticle.Alters(0).Alters.FirstOrDefault(Function(lItem) lItem.Name.Equals(lName))

                    If lTArticleAlter IsNot Nothing Then
                        lTArticleAlter.PromoDurationLeft = lTWMSPPReservedStruct.ReservedDurationLeft
                        lTArticleAlter.PromoMaxQuantity = lTWMSPPReservedStruct.PromoMaxQuantity
                        lTArticleAlter.PromoPrice = lTWMSPPReservedStruct.PromoPrice
                        lTArticleAlter.PromoUID = Guid.ParseExact(lTWMSPPReservedStruct.UID, "B")
                    End If

                    ' Passes the server's current promo maximum for this article name to
                    ' UpdatePromoMaxQuantity. Its return code is not used.
                    UpdatePromoMaxQuantity(pTShoppingCartItem.TArticle.Name, lTWMSPPReservedStruct.PromoMaxQuantity)

                End If
            End If

            ' Totals are recalculated before the save so that the stored cart holds the new
            ' prices.
            TShoppingCartActive.CalculateTotalPrices()

            lMessage = "1.1"
            SwapWithAlternative = XmlTShoppingCartCollObsWrite()

            If SwapWithAlternative = 0 Then
                lMessage = "1.2"
            End If


        Catch ex As Exception

            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly().GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{809F51FC-9D77-40C9-8AEA-F842AD875680}")
            TLog.FriendlyCode = SwapWithAlternative
            TLog.Message = "Exception occurred"
            TLog.Position = lMessage
            TLogCollObs.Add(TLog)
            SwapWithAlternative = -1

        End Try

    End Function

    ''' <summary>
    ''' Prepares the image panel for an article. When the article has an ImageUrl, the method shows
    ''' that page and asks the Thrift service for the image bytes. When the bytes arrive, they are
    ''' stored on the article. When they do not, or when there is no ImageUrl, the page becomes a
    ''' web image search. This method only ever sets the Has... flags to True and never clears them.
    ''' </summary>
    Public Function GetImageOfSelectedArticle(pTArticle As TArticleType) As Short
        Dim lMessage As String = "?.?"
        Dim lStringArray As String()
        Dim lStringToSearchOn As String = String.Empty
        Dim lTImageStruct As New TImageStruct

        Try
            lMessage = "1.0"
            ' The search text is the second "-" segment of the name, or the whole name when it
            ' has no "-".
            lStringArray = pTArticle.Name.Split("-")
            ' For "AB-1234-X" the search text is "1234"; for "AB1234" it is "AB1234".
            lStringToSearchOn = If(lStringArray.Length > 1, lStringArray(1), pTArticle.Name)
            ImageForText = My.Resources.Resources.Image_for_article + pTArticle.Name


            If Not String.IsNullOrWhiteSpace(pTArticle.ImageUrl) Then
                lMessage = "1.1"
                ImageWebPageSource = pTArticle.ImageUrl
                HasImageToShow = True
                ' The request source sent to the service is the unit's fldRELUid.
                lTImageStruct = Thrift03Client.GetImageFromUri(pRequestSource:=Me.TRELCompa.fldRELUid,
                                                                   pUri:=pTArticle.ImageUrl)
                If lTImageStruct.TGLBReturnStruct.ReturnCode = 0 Then
                    ' The bytes are kept on the article itself, so the downloaded image stays with
                    ' the TArticleType instance that was passed in.
                    pTArticle.ImageByteArraySource = lTImageStruct.Image
                    HasByteArrayImage = True
                Else
                    HasNoByteArrayImage = True
                    ' The search uses the brand and the search text, encoded for the query.
                    ImageWebPageSource = "https://www.google.com/search?q=" + Uri.EscapeDataString(pTArticle.Brand + " " + lStringToSearchOn) + "&tbm=isch"
                End If
                lMessage = "1.2"
            Else

                lMessage = "2.1"
                ImageWebPageSource = "https://www.google.com/search?q=" + Uri.EscapeDataString(pTArticle.Brand + " " + lStringToSearchOn) + "&tbm=isch"
                HasImageToShow = True
                HasNoByteArrayImage = True

                lMessage = "2.3"
            End If


        Catch ex As Exception


            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly().GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{0B941F0F-DDFA-4EF8-9FB4-4512E85E2223}")
            TLog.FriendlyCode = GetImageOfSelectedArticle
            TLog.Message = "Exception occurred"
            TLog.Position = lMessage
            TLogCollObs.Add(TLog)
            GetImageOfSelectedArticle = -1

        End Try


    End Function

    ''' <summary>
    ''' Removes the given items from the active cart and releases each item's promo reservation. For
    ''' each affected article name it totals the quantity that was freed, hands that total to
    ''' UpdatePromoMaxQuantity through the first remaining cart item with that name, then
    ''' recalculates and saves. The save's code becomes the result.
    ''' </summary>
    Public Function DeleteItemCollObsFromTShoppingCartActive(pTShoppingCartItemCollObs As TShoppingCartItemCollObsType) As Short

        Dim lMessage As String = "?.?"
        Dim lTGLBReturnStruct As TGLBReturnStruct
        Dim lDictionary As Dictionary(Of String, Decimal)
        Dim lObservableCollection As ObservableCollection(Of String)

        Try
            lMessage = "1.0"
            lDictionary = New Dictionary(Of String, Decimal)
            lObservableCollection = New ObservableCollection(Of String)
            For Each lTShoppingCartItem In pTShoppingCartItemCollObs
                ' Removal is by reference, so an item that is not in the active cart is skipped
                ' without error, and its reservation is still released.
                TShoppingCartActive.TShoppingCartItemCollObs.Remove(lTShoppingCartItem)

                If lTShoppingCartItem.TArticle.PromoUID <> Guid.Empty Then
                    lTGLBReturnStruct = Thrift03Client.WIU00_PPSetReleaseReserved_V0(pUnitUid:=TRELCompa.fldRELUid,
                                                                          pPromoUID:=lTShoppingCartItem.TArticle.PromoUID.ToString("B"))
                    If Not lDictionary.ContainsKey(lTShoppingCartItem.TArticle.Name) Then
                        lDictionary.Add(lTShoppingCartItem.TArticle.Name, lTShoppingCartItem.TArticle.PromoMaxQuantity)
                    End If

                    ' The freed quantity is the remaining maximum plus what this item held.
                    ' Example: PromoMaxQuantity 4 and PromoQuantity 6 give 10. The remaining
                    ' maximum counts once per name, and each deleted item's PromoQuantity adds up.
                    lDictionary(lTShoppingCartItem.TArticle.Name) += lTShoppingCartItem.PromoQuantity

                End If

            Next

            ' Only names that lost a reservation are passed on. An item name is marked as handled
            ' only when that item has NormalQuantity above 0. Remaining items with NormalQuantity
            ' 0 therefore receive the update, and so does the next item with the same name.
            If lDictionary.Count > 0 Then

                For Each lTShoppingCartItem In TShoppingCartActive.TShoppingCartItemCollObs
                    If lDictionary.ContainsKey(lTShoppingCartItem.TArticle.Name) _
                    AndAlso Not lObservableCollection.Contains(lTShoppingCartItem.TArticle.Name) Then
                        If lTShoppingCartItem.NormalQuantity > 0 Then
                            lObservableCollection.Add(lTShoppingCartItem.TArticle.Name)
                        End If
                        ' This code is replaced by the save result at the end, so only the save
                        ' decides what the method returns.
                        DeleteItemCollObsFromTShoppingCartActive = UpdatePromoMaxQuantity(lTShoppingCartItem.TArticle.Name, lDictionary(lTShoppingCartItem.TArticle.Name))
                    End If
                Next

            End If

            lMessage = "1.1"
            TShoppingCartActive.CalculateTotalPrices()

            lMessage = "1.2"
            DeleteItemCollObsFromTShoppingCartActive = XmlTShoppingCartCollObsWrite()

            If DeleteItemCollObsFromTShoppingCartActive = 0 Then
                lMessage = "1.3"
            End If


        Catch ex As Exception

            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly().GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{A580F84F-8C51-43A0-A4DF-325754DBDE76}")
            TLog.FriendlyCode = DeleteItemCollObsFromTShoppingCartActive
            TLog.Message = "Exception occurred"
            TLog.Position = lMessage
            TLogCollObs.Add(TLog)
            DeleteItemCollObsFromTShoppingCartActive = -1

        End Try

    End Function

    ''' <summary>
    ''' Runs after a cart item's quantity changes. When promo prices are on and the item has a
    ''' reservation or a promo maximum, it renews an expired reservation. When the quantities
    ''' disagree, it asks the server to reserve the new quantity and copies back the promo data and
    ''' the promo/normal split. Otherwise the whole quantity is treated as normal. The carts are
    ''' then saved, unless the old quantity was 0.
    ''' </summary>
    Public Function TShoppingCartActiveItemQuantityChanged(pTShoppingCartItem As TShoppingCartItemType, pOldQuantity As Short, pNewQuantity As Short) As Short


        Dim lMessage As String = "?.?"
        Dim lTGLBReturnStruct As New TGLBReturnStruct
        Dim lTWMSPPReservedStruct As New TWMSPPReservedStruct

        Try
            lMessage = "1.0"

            If IsEnabledPromoPrices _
            AndAlso (pTShoppingCartItem.TArticle.PromoUID <> Guid.Empty OrElse pTShoppingCartItem.TArticle.PromoMaxQuantity > 0) Then

                ' An expired reservation is released and its UID cleared. The next request then
                ' sends the empty GUID in braces instead of the old UID.
                If pTShoppingCartItem.TArticle.PromoDurationExpired Then
                    Thrift03Client.WIU00_PPSetReleaseReserved_V0(pUnitUid:=TRELCompa.fldRELUid,
                                                                 pPromoUID:=pTShoppingCartItem.TArticle.PromoUID.ToString("B"))

                    pTShoppingCartItem.TArticle.PromoUID = Guid.Empty
                End If

                ' And binds tighter than OrElse. So a reservation is requested when the new
                ' quantity differs from NormalQuantity plus PromoQuantity, or when PromoQuantity
                ' is below Quantity while a promo maximum exists. With Normal 2, Promo 3, new
                ' quantity 5, Quantity 5 and maximum 0, nothing is requested.
                If (pNewQuantity <> CShort(pTShoppingCartItem.NormalQuantity + pTShoppingCartItem.PromoQuantity)) _
                    OrElse (pTShoppingCartItem.PromoQuantity < pTShoppingCartItem.Quantity) AndAlso (pTShoppingCartItem.TArticle.PromoMaxQuantity > 0) Then
                    lTWMSPPReservedStruct = Thrift03Client.WIU00_PPSetReservedArticle_V0(pUnitUid:=TRELCompa.fldRELUid,
                                                                               pPromoUID:=pTShoppingCartItem.TArticle.PromoUID.ToString("B"),
                                                                               pArticleName:=pTShoppingCartItem.TArticle.Name,
                                                                               pReservedQuantity:=pNewQuantity)
                    ' The server's ReturnCode becomes the result. A nonzero code leaves the item's
                    ' quantities untouched. A nonzero code is kept even when the save below
                    ' succeeds.
                    TShoppingCartActiveItemQuantityChanged = lTWMSPPReservedStruct.TGLBReturn.ReturnCode

                    If TShoppingCartActiveItemQuantityChanged = 0 Then
                        If Not pTShoppingCartItem.TArticle.PromoUID = Guid.ParseExact(lTWMSPPReservedStruct.UID, "B") Then
                            pTShoppingCartItem.TArticle.PromoUID = Guid.ParseExact(lTWMSPPReservedStruct.UID, "B")
                        End If
                        pTShoppingCartItem.TArticle.PromoDurationLeft = lTWMSPPReservedStruct.ReservedDurationLeft
                        pTShoppingCartItem.TArticle.PromoMaxQuantity = lTWMSPPReservedStruct.PromoMaxQuantity
                        pTShoppingCartItem.TArticle.PromoPrice = lTWMSPPReservedStruct.PromoPrice

                        ' The split uses Quantity, while the request above used pNewQuantity. For
                        ' Quantity 6 and ReservedQuantity 4, NormalQuantity becomes 2 and
                        ' PromoQuantity becomes 4.
                        pTShoppingCartItem.NormalQuantity = pTShoppingCartItem.Quantity - lTWMSPPReservedStruct.ReservedQuantity
                        pTShoppingCartItem.PromoQuantity = lTWMSPPReservedStruct.ReservedQuantity
                    End If
                End If

            Else
                ' With no promo involved, the whole quantity is sold at the normal price.
                pTShoppingCartItem.NormalQuantity = pTShoppingCartItem.Quantity
            End If


            TShoppingCartActive.CalculateTotalPrices()
            ' When no reservation was requested, lTWMSPPReservedStruct is the one created by New
            ' at the top, and its default ArticleName and PromoMaxQuantity are what get passed.
            UpdatePromoMaxQuantity(lTWMSPPReservedStruct.ArticleName, lTWMSPPReservedStruct.PromoMaxQuantity)

            lMessage = "1.1"

            ' When the old quantity was 0, nothing is saved here and the result is the code from
            ' the reservation step, or 0.
            If pOldQuantity <> 0 Then
                If TShoppingCartActiveItemQuantityChanged = 0 Then
                    TShoppingCartActiveItemQuantityChanged = XmlTShoppingCartCollObsWrite()
                Else
                    XmlTShoppingCartCollObsWrite()
                End If

                If TShoppingCartActiveItemQuantityChanged = 0 Then
                    lMessage = "1.2"
                End If
            End If

        Catch ex As Exception

            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly().GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{219A9B54-3B06-44EE-A582-B01E29BBA985}")
            TLog.FriendlyCode = TShoppingCartActiveItemQuantityChanged
            TLog.Message = "Exception occurred"
            TLog.Position = lMessage
            TLogCollObs.Add(TLog)
            TShoppingCartActiveItemQuantityChanged = -1

        End Try

    End Function

    ''' <summary>
    ''' Works like the quantity handler, with three differences: it does not check
    ''' IsEnabledPromoPrices, it requests a reservation for the item's current Quantity whenever the
    ''' item has a UID or a promo maximum, and it always saves. The save's code replaces the
    ''' server's code, so a failed reservation still returns 0 when the save succeeds.
    ''' </summary>
    Public Function TShoppingCartActiveItemPromoMaxQuantityChanged(pTShoppingCartItem As TShoppingCartItemType) As Short


        Dim lMessage As String = "?.?"
        Dim lTGLBReturnStruct As New TGLBReturnStruct
        Dim lTWMSPPReservedStruct As New TWMSPPReservedStruct

        Try
            lMessage = "1.0"

            If pTShoppingCartItem.TArticle.PromoUID <> Guid.Empty OrElse pTShoppingCartItem.TArticle.PromoMaxQuantity > 0 Then


                If pTShoppingCartItem.TArticle.PromoDurationExpired Then
                    Thrift03Client.WIU00_PPSetReleaseReserved_V0(pUnitUid:=TRELCompa.fldRELUid,
                                                                 pPromoUID:=pTShoppingCartItem.TArticle.PromoUID.ToString("B"))

                    pTShoppingCartItem.TArticle.PromoUID = Guid.Empty
                End If

                lTWMSPPReservedStruct = Thrift03Client.WIU00_PPSetReservedArticle_V0(pUnitUid:=TRELCompa.fldRELUid,
                                                                           pPromoUID:=pTShoppingCartItem.TArticle.PromoUID.ToString("B"),
                                                                           pArticleName:=pTShoppingCartItem.TArticle.Name,
                                                                           pReservedQuantity:=pTShoppingCartItem.Quantity)
                TShoppingCartActiveItemPromoMaxQuantityChanged = lTWMSPPReservedStruct.TGLBReturn.ReturnCode

                If TShoppingCartActiveItemPromoMaxQuantityChanged = 0 Then
                    If Not pTShoppingCartItem.TArticle.PromoUID = Guid.ParseExact(lTWMSPPReservedStruct.UID, "B") Then
                        pTShoppingCartItem.TArticle.PromoUID = Guid.ParseExact(lTWMSPPReservedStruct.UID, "B")
                    End If
                    pTShoppingCartItem.TArticle.PromoDurationLeft = lTWMSPPReservedStruct.ReservedDurationLeft
                    pTShoppingCartItem.TArticle.PromoMaxQuantity = lTWMSPPReservedStruct.PromoMaxQuantity
                    pTShoppingCartItem.TArticle.PromoPrice = lTWMSPPReservedStruct.PromoPrice

                    pTShoppingCartItem.NormalQuantity = pTShoppingCartItem.Quantity - lTWMSPPReservedStruct.ReservedQuantity
                    pTShoppingCartItem.PromoQuantity = lTWMSPPReservedStruct.ReservedQuantity
                End If
            Else
                pTShoppingCartItem.NormalQuantity = pTShoppingCartItem.Quantity
            End If


            TShoppingCartActive.CalculateTotalPrices()
            ' The maximum is passed as a Decimal. When no reservation was requested, the default
            ' struct's values are passed.
            UpdatePromoMaxQuantity(lTWMSPPReservedStruct.ArticleName, New Decimal(lTWMSPPReservedStruct.PromoMaxQuantity))

            lMessage = "1.1"


            TShoppingCartActiveItemPromoMaxQuantityChanged = XmlTShoppingCartCollObsWrite()

            If TShoppingCartActiveItemPromoMaxQuantityChanged = 0 Then
                lMessage = "1.2"
            End If

        Catch ex As Exception

            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly().GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{219A9B54-3B06-44EE-A582-B01E29BBA985}")
            TLog.FriendlyCode = TShoppingCartActiveItemPromoMaxQuantityChanged
            TLog.Message = "Exception occurred"
            TLog.Position = lMessage
            TLogCollObs.Add(TLog)
            TShoppingCartActiveItemPromoMaxQuantityChanged = -1

        End Try

    End Function

    ''' <summary>
    ''' Adds the given items to the active cart. It first switches carts when the active cart was
    ''' built with a different search method. It then caps the cart at 1000 items, numbers the new
    ''' items, recalculates and saves. It removes the additions again if the save fails. On success
    ''' it starts stock and alternative lookups for the added priced articles, reports the count and
    ''' returns to search mode.
    ''' </summary>
    Public Function AddToShoppingCart(pTShoppingCartItemCollObs As TShoppingCartItemCollObsType) As Short

        Dim lMessage As String = "?.?"
        Dim lNbrOfItemsShoppingCartActive As Integer
        Dim lNbrOfItemsNewlyAdded As Integer
        Dim lTWMSPPReservedStruct As TWMSPPReservedStruct

        Try
            lMessage = "1.0"

            Dim lGetAlternativesDoWorkEventArgs As New GetAlternativesDoWorkEventArgs
            Dim lGetStockInformationDoWorkEventArgs As New GetStockInformationDoWorkEventArgs

            lMessage = "1.1"

            If IsNothing(TShoppingCartActive) OrElse Not LastTSearchMethod = TShoppingCartActive.TSearchMethod Then
                lMessage = "2.1"
                ' When there is no active cart, or the active cart's search method is not the last
                ' one used, a cart is selected or created first. A nonzero code from that call
                ' skips everything below.
                AddToShoppingCart = SelectShoppingCartToActivate()
            End If

            If AddToShoppingCart = 0 Then
                lNbrOfItemsShoppingCartActive = TShoppingCartActive.TShoppingCartItemCollObs.Count
                lNbrOfItemsNewlyAdded = pTShoppingCartItemCollObs.Count
            End If

            If AddToShoppingCart = 0 Then
                ' With 995 items already in the cart, adding 6 makes 1001, so nothing is added and
                ' only a message is shown. The result stays 0.
                If lNbrOfItemsShoppingCartActive + lNbrOfItemsNewlyAdded <= 1000 Then
                    lMessage = "1.2"
                    For Each lTShoppingCartItem In pTShoppingCartItemCollObs

                        If TShoppingCartActive.TShoppingCartItemCollObs.Count = 0 Then
                            ' The first item in an empty cart gets Id 0. Every other item gets the
                            ' last item's Id plus 1, so if the last item has Id 9 the new one gets
                            ' 10.
                            lTShoppingCartItem.Id = 0
                        Else
                            lTShoppingCartItem.Id = TShoppingCartActive.TShoppingCartItemCollObs.Last.Id + 1
                        End If

                        lMessage = "1.3"
                        TShoppingCartActive.TShoppingCartItemCollObs.Add(lTShoppingCartItem)

                        lMessage = "1.4"


                        ' The names are deduplicated, and articles with a PurchasePrice of 0 or
                        ' less are left out of both lookups.
                        If Not lGetAlternativesDoWorkEventArgs.ArticleNames.Contains(lTShoppingCartItem.TArticle.Name) _
                        AndAlso lTShoppingCartItem.TArticle.PurchasePrice > 0 Then
                            lMessage = "3.1"
                            lGetAlternativesDoWorkEventArgs.ArticleNames.Add(lTShoppingCartItem.TArticle.Name)
                        End If

                        If Not lGetStockInformationDoWorkEventArgs.ArticleNames.Contains(lTShoppingCartItem.TArticle.Name) _
                        AndAlso lTShoppingCartItem.TArticle.PurchasePrice > 0 Then
                            lMessage = "3.1"
                            lGetStockInformationDoWorkEventArgs.ArticleNames.Add(lTShoppingCartItem.TArticle.Name)
                        End If
                    Next

                    If AddToShoppingCart = 0 Then

                        TShoppingCartActive.CalculateTotalPrices()

                        AddToShoppingCart = XmlTShoppingCartCollObsWrite()

                        If AddToShoppingCart = 0 Then
                            lMessage = "1.7"
                        Else
                            lMessage = "4.1"
                            ' Takes the new items back out so that the cart in memory matches the
                            ' last saved state. The nonzero save code is returned.
                            For Each lTShoppingCartItem In pTShoppingCartItemCollObs
                                TShoppingCartActive.TShoppingCartItemCollObs.Remove(lTShoppingCartItem)
                            Next
                        End If

                        If AddToShoppingCart = 0 Then
                            lGetStockInformationDoWorkEventArgs.ArticleCategoryId = ArticleCategroryId

                            ' Started on the thread pool without waiting for it, so its outcome
                            ' does not change this method's result. Only the collected names are
                            ' passed to it.
                            Task.Run(Sub() GetStockInformation(lGetStockInformationDoWorkEventArgs.ArticleNames))
                        End If

                        ' Run background worker met args
                        If AddToShoppingCart = 0 Then
                            lGetAlternativesDoWorkEventArgs.Language = Me.SelectedLanguage.TwoLetterISOLanguageName

                            ' When the worker is already busy, no alternatives are requested for
                            ' this batch by this call.
                            If Not BackgroundWorkerGetAlternatives.IsBusy Then
                                BackgroundWorkerGetAlternatives.RunWorkerAsync(argument:=lGetAlternativesDoWorkEventArgs)
                            End If
                        End If

                        If AddToShoppingCart = 0 Then
                            ' The count reported is the number of items passed in, and all of them
                            ' were added and saved at this point.
                            UpdateStatusBarMessage(My.Resources.Resources.Successfully_added & pTShoppingCartItemCollObs.Count _
                                                   & My.Resources.Resources._item_s_to_shopping_cart, TStatusBarMessageTypeEnum.Info, 0 * 1000)

                            InitializeSearchModus()
                            lMessage = "1.6"
                        End If
                    End If
                Else
                    MessageBox.Show(My.Resources.Resources.Your_shopping_cart_can_t_conta)
                End If
            End If

        Catch ex As Exception

            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly().GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{F2658DA0-BD27-415A-AAE6-C4D325E27EF5}")
            TLog.FriendlyCode = AddToShoppingCart
            TLog.Message = "Exception occurred"
            TLog.Position = lMessage
            TLogCollObs.Add(TLog)
            AddToShoppingCart = -1

        End Try

    End Function

End Class
