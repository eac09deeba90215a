' Shows the items of a shopping cart in a Telerik RadGridView, pops up an article image over the
' grid, and exports the grid to an Excel workbook. The constructor makes the control itself the
' DataContext of GridContent, so the XAML bindings read the properties here; each setter raises
' PropertyChanged by name for that reason. Buttons, quantity spinners and row deletes do not
' change the cart in this code: they wrap the bound item in event args and raise an event for the
' host to act on. The image buttons call GetImageOfSelectedArticle, which fills either the byte
' array or a search URL and shows the canvas. After that, setting ImagePoint and the resulting
' SizeChanged place the image next to the button, and a click on the canvas clears it again.
' Option Compare Text makes every string comparison and Select Case on names here
' case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports System.IO
Imports System.Windows
Imports System.Windows.Input
Imports Microsoft.Web.WebView2.Core
Imports Microsoft.Web.WebView2.Wpf
Imports System.Windows.Controls
Imports Telerik.Windows.Controls
Imports Telerik.Windows.Data
Imports LyTRF03C_WMSExternal
Imports Telerik.Windows.Controls.GridView
Imports System.Drawing.Imaging

Partial Public Class UCRadGridViewShoppingCartItems
    Inherits System.Windows.Controls.UserControl
    Implements INotifyPropertyChanged

#Region "EnterpriseApplications"

    ''' <summary>
    ''' Each event passes its args ByRef, so a handler may swap the args object. No raising code
    ''' here reads the args back after RaiseEvent. The objects inside the args, such as the article
    ''' or cart item, are the grid's own bound objects, so a handler's changes to them show in the
    ''' grid.
    ''' </summary>
    Public Event SwapWithAlternative(sender As Object, ByRef e As TSwapWithAlternativeEventArgs)
    Public Event ShoppingCartItemCollObsDelete(sender As Object, ByRef e As TShoppingCartItemCollObsDeleteEventArgs)
    Public Event ShowImageOfArticle(sender As Object, ByRef e As TArticleEventArgs)
    Public Event ShoppingCartItemQuantityChanged(sender As Object, ByRef e As TShoppingCartItemQuantityChangedEventArgs)
    Public Event ShoppingCartItemCheckPromo(sender As Object, ByRef e As TShoppingCartItemCheckPromoEventArgs)
    Public Event ShoppingCartDescriptionChanged(sender As Object)

    ''' <summary>
    ''' The default cart is created once, when the property is registered. Until a value is set,
    ''' every instance of the control has that same object as its default.
    ''' </summary>
    Public Shared ReadOnly TShoppingCartProperty As DependencyProperty = DependencyProperty.Register("TShoppingCart", GetType(TShoppingCartType), GetType(UCRadGridViewShoppingCartItems), New FrameworkPropertyMetadata(New TShoppingCartType(), AddressOf TShoppingCartChanged))
    Public Property TShoppingCart As TShoppingCartType
        Get
            Return Me.GetValue(TShoppingCartProperty)
        End Get
        Set(ByVal value As TShoppingCartType)
            Me.SetValue(TShoppingCartProperty, value)
            NotifyPropertyChanged("TShoppingCart")
        End Set
    End Property

    ''' <summary>
    ''' ShowPromoPrices is derived from this value, so the setter also raises PropertyChanged for
    ''' it.
    ''' </summary>
    Public Shared ReadOnly IsAdminModusProperty As DependencyProperty = DependencyProperty.Register("IsAdminModus", GetType(Boolean), GetType(UCRadGridViewShoppingCartItems), New FrameworkPropertyMetadata(False, AddressOf IsAdminModusChanged))
    Public Property IsAdminModus As Boolean
        Get
            Return Me.GetValue(IsAdminModusProperty)
        End Get
        Set(ByVal value As Boolean)
            Me.SetValue(IsAdminModusProperty, value)
            NotifyPropertyChanged("IsAdminModus")
            NotifyPropertyChanged("ShowPromoPrices")
        End Set
    End Property

    ''' <summary>
    ''' Nothing here derives this value from IsAdminModus. The host must set both properties for
    ''' them to stay opposite.
    ''' </summary>
    Public Shared ReadOnly IsNotAdminModusProperty As DependencyProperty = DependencyProperty.Register("IsNotAdminModus", GetType(Boolean), GetType(UCRadGridViewShoppingCartItems), New FrameworkPropertyMetadata(False, AddressOf IsNotAdminModusChanged))
    Public Property IsNotAdminModus As Boolean
        Get
            Return Me.GetValue(IsNotAdminModusProperty)
        End Get
        Set(ByVal value As Boolean)
            Me.SetValue(IsNotAdminModusProperty, value)
            NotifyPropertyChanged("IsNotAdminModus")
        End Set
    End Property

    Public Shared ReadOnly ShowImageColumnProperty As DependencyProperty = DependencyProperty.Register("ShowImageColumn", GetType(Boolean), GetType(UCRadGridViewShoppingCartItems), New FrameworkPropertyMetadata(False, AddressOf ShowImageColumnChanged))
    Public Property ShowImageColumn As Boolean
        Get
            Return Me.GetValue(ShowImageColumnProperty)
        End Get
        Set(ByVal value As Boolean)
            Me.SetValue(ShowImageColumnProperty, value)
            NotifyPropertyChanged("ShowImageColumn")
        End Set
    End Property

    Public Shared ReadOnly ShowStockColumnsProperty As DependencyProperty = DependencyProperty.Register("ShowStockColumns", GetType(Boolean), GetType(UCRadGridViewShoppingCartItems), New FrameworkPropertyMetadata(False, AddressOf ShowStockColumnsChanged))
    Public Property ShowStockColumns As Boolean
        Get
            Return Me.GetValue(ShowStockColumnsProperty)
        End Get
        Set(ByVal value As Boolean)
            Me.SetValue(ShowStockColumnsProperty, value)
            NotifyPropertyChanged("ShowStockColumns")
        End Set
    End Property

#End Region 'EnterpriseApplications

#Region "Public properties"

    ''' <summary>
    ''' An empty array still counts as an image; only Nothing gives False.
    ''' </summary>
    Public ReadOnly Property HasImageByteArray As Boolean
        Get
            Dim pHasImageByteArray As Boolean
            If Not ImageByteArraySource Is Nothing Then pHasImageByteArray = True
            Return pHasImageByteArray
        End Get
    End Property

    ''' <summary>
    ''' This is always the inverse of HasImageByteArray. Its change notification is raised from the
    ''' ImagePoint setter, not from the ImageByteArraySource setter.
    ''' </summary>
    Public ReadOnly Property HasNoImageUrl As Boolean
        Get
            Return Not HasImageByteArray
        End Get
    End Property

    ''' <summary>
    ''' Holds the search page URL that is shown in the WebView2 when the article has no image URL.
    ''' Setting it to Nothing clears the page.
    ''' </summary>
    Public Property ImageWebPageSource As String
        Get
            Return pvImageWebPageSource
        End Get
        Set(ByVal value As String)
            pvImageWebPageSource = value
            NotifyPropertyChanged("ImageWebPageSource")
        End Set
    End Property
    Private pvImageWebPageSource As String

    ''' <summary>
    ''' Set by Grid_SizeChanged to ImagePoint.X minus the image grid's width, so the image's right
    ''' edge lines up with the clicked button.
    ''' </summary>
    Public Property Right As Double
        Get
            Return pvRight
        End Get
        Set(ByVal value As Double)
            pvRight = value
            NotifyPropertyChanged("Right")
        End Set
    End Property
    Private pvRight As Double

    ''' <summary>
    ''' Starts at ImagePoint.Y and is pulled up in Grid_SizeChanged when the image would reach past
    ''' the footer.
    ''' </summary>
    Public Property Top As Double
        Get
            Return pvTop
        End Get
        Set(ByVal value As Double)
            pvTop = value
            NotifyPropertyChanged("Top")
        End Set
    End Property
    Private pvTop As Double

    ''' <summary>
    ''' Filled from the article after the host has handled ShowImageOfArticle. Canvas_MouseDown sets
    ''' it back to Nothing.
    ''' </summary>
    Public Property ImageByteArraySource As Byte()
        Get
            Return pvImageByteArraySource
        End Get
        Set(ByVal value As Byte())
            pvImageByteArraySource = value
            NotifyPropertyChanged("ImageByteArraySource")
        End Set
    End Property
    Private pvImageByteArraySource As Byte()

    Private pvUserDataFolder As String

    ''' <summary>
    ''' RadButton_Click sets this after GetImageOfSelectedArticle has filled the image source. The
    ''' extra notifications here therefore make bindings on the image flags re-read once the new
    ''' source is in place.
    ''' </summary>
    Public Property ImagePoint As Point
        Get
            Return pvImagePoint
        End Get
        Set(ByVal value As Point)
            pvImagePoint = value
            NotifyPropertyChanged("ImagePoint")
            NotifyPropertyChanged("HasImageUrl")
            NotifyPropertyChanged("HasNoImageUrl")
        End Set
    End Property
    Private pvImagePoint As Point

    ''' <summary>
    ''' GetImageOfSelectedArticle sets this to True and Canvas_MouseDown sets it to False.
    ''' </summary>
    Public Property ShowImageCanvas As Boolean
        Get
            Return pvShowImageCanvas
        End Get
        Set(ByVal value As Boolean)
            pvShowImageCanvas = value
            NotifyPropertyChanged("ShowImageCanvas")
        End Set
    End Property
    Private pvShowImageCanvas As Boolean

    ''' <summary>
    ''' The setter also notifies ShowPromoPrices, which depends on this value. ExportToXlsx reads it
    ''' to decide whether to show both quantity columns.
    ''' </summary>
    Public Shared ReadOnly IsEnabledPromoPricesProperty As DependencyProperty = DependencyProperty.Register("IsEnabledPromoPrices", GetType(Boolean), GetType(UCRadGridViewShoppingCartItems), New FrameworkPropertyMetadata(False, AddressOf IsEnabledPromoPricesChanged))
    Public Property IsEnabledPromoPrices As Boolean
        Get
            Return Me.GetValue(IsEnabledPromoPricesProperty)
        End Get
        Set(ByVal value As Boolean)
            Me.SetValue(IsEnabledPromoPricesProperty, value)
            NotifyPropertyChanged("IsEnabledPromoPrices")
            NotifyPropertyChanged("ShowPromoPrices")
        End Set
    End Property

    ''' <summary>
    ''' True only when the control is in admin mode and promo prices are enabled. With either flag
    ''' False it is False.
    ''' </summary>
    Public ReadOnly Property ShowPromoPrices As Boolean
        Get
            Return Me.IsAdminModus And Me.IsEnabledPromoPrices
        End Get
    End Property
#End Region 'Public properties

#Region "DependencyPropertyChanged-Callbacks"
    ''' <summary>
    ''' These callbacks copy the new value back through the CLR setter, so a value that comes in
    ''' through a binding or a direct SetValue still raises PropertyChanged. Inside that setter,
    ''' SetValue gets the value the property already has, so the callback does not run again and no
    ''' loop occurs. A call to the setter itself therefore raises PropertyChanged twice for the same
    ''' change.
    ''' </summary>
    Private Shared Sub TShoppingCartChanged(ByVal sender As DependencyObject, ByVal e As System.Windows.DependencyPropertyChangedEventArgs)
        Dim pUCRadGridViewShoppingCartItems As UCRadGridViewShoppingCartItems = DirectCast(sender, UCRadGridViewShoppingCartItems)
        pUCRadGridViewShoppingCartItems.TShoppingCart = e.NewValue
    End Sub

    Private Shared Sub IsAdminModusChanged(ByVal sender As DependencyObject, ByVal e As System.Windows.DependencyPropertyChangedEventArgs)
        Dim pUCRadGridViewShoppingCartItems As UCRadGridViewShoppingCartItems = DirectCast(sender, UCRadGridViewShoppingCartItems)
        pUCRadGridViewShoppingCartItems.IsAdminModus = e.NewValue
    End Sub

    Private Shared Sub IsNotAdminModusChanged(ByVal sender As DependencyObject, ByVal e As System.Windows.DependencyPropertyChangedEventArgs)
        Dim pUCRadGridViewShoppingCartItems As UCRadGridViewShoppingCartItems = DirectCast(sender, UCRadGridViewShoppingCartItems)
        pUCRadGridViewShoppingCartItems.IsNotAdminModus = e.NewValue
    End Sub

    Private Shared Sub ShowImageColumnChanged(ByVal sender As DependencyObject, ByVal e As System.Windows.DependencyPropertyChangedEventArgs)
        Dim pUCRadGridViewShoppingCartItems As UCRadGridViewShoppingCartItems = DirectCast(sender, UCRadGridViewShoppingCartItems)
        pUCRadGridViewShoppingCartItems.ShowImageColumn = e.NewValue
    End Sub

    Private Shared Sub ShowStockColumnsChanged(ByVal sender As DependencyObject, ByVal e As System.Windows.DependencyPropertyChangedEventArgs)
        Dim pUCRadGridViewShoppingCartItems As UCRadGridViewShoppingCartItems = DirectCast(sender, UCRadGridViewShoppingCartItems)
        pUCRadGridViewShoppingCartItems.ShowStockColumns = e.NewValue
    End Sub

    Private Shared Sub IsEnabledPromoPricesChanged(ByVal sender As DependencyObject, ByVal e As System.Windows.DependencyPropertyChangedEventArgs)
        Dim pUCRadGridViewShoppingCartItems As UCRadGridViewShoppingCartItems = DirectCast(sender, UCRadGridViewShoppingCartItems)
        pUCRadGridViewShoppingCartItems.IsEnabledPromoPrices = e.NewValue
    End Sub

#End Region 'DependencyPropertyChanged-Callbacks

#Region "Constructor"
    ''' <summary>
    ''' InitializeComponent must run first, because Constructor uses GridContent, which XAML
    ''' creates.
    ''' </summary>
    Public Sub New()
        ' pCurrentMethod records how far the method has got, as a step marker. The same pattern
        ' recurs in the methods below.
        Dim pCurrentMethod As String = "?.?"
        pCurrentMethod = "1.0"
        Me.InitializeComponent()

        pCurrentMethod = "1.1"
        ' Constructor never assigns its return value, so it returns 0 and the last marker is
        ' always reached.
        Dim pHRESULT As Short = Constructor()
        If pHRESULT = 0 Then pCurrentMethod = "1.2"
    End Sub

    Private Function Constructor() As Short
        Dim pCurrentMethod As String = "?.?"

        pCurrentMethod = "1.0"
        ' Every binding inside GridContent resolves against this control, which is why the plain
        ' CLR properties raise PropertyChanged themselves.
        Me.GridContent.DataContext = Me
        pCurrentMethod = "1.1"
    End Function
#End Region 'Constructor

#Region "INotifyPropertyChanged"
    ''' <summary>
    ''' The name must match the property name exactly, because a misspelt name makes bindings to
    ''' that property stop refreshing without any error.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal name As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(name))
    End Sub
    Public Event PropertyChanged(sender As Object, e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged
#End Region 'INotifyPropertyChanged

#Region "Eventhandlers"

    ''' <summary>
    ''' Hides the image overlay and clears both possible image sources.
    ''' </summary>
    Private Sub Canvas_MouseDown(sender As Object, e As MouseButtonEventArgs)
        ShowImageCanvas = False
        ImageByteArraySource = Nothing
        ImageWebPageSource = Nothing
        ' The grid is first set to a zero size, the dispatcher runs, and then auto size (NaN) is
        ' restored. The grid thus goes through a real size change, so the next image shown raises
        ' SizeChanged again and Grid_SizeChanged positions it afresh.
        Me.GridImage.Height = 0
        Me.GridImage.Width = 0
        UCRadGridViewShoppingCartItems.DoEvents()
        Me.GridImage.Height = Double.NaN ' Een constante met waarde "niet-een-getal" (== automatisch formaat) = Double.NaN
        Me.GridImage.Width = Double.NaN ' Een constante met waarde "niet-een-getal" (== automatisch formaat) = Double.NaN
    End Sub

    ''' <summary>
    ''' Places the image grid each time its size changes. Example: ImagePoint (800, 300) and
    ''' ActualWidth 600 give Right = 200 and Top = 300. If the footer's top is at Y = 700 in
    ''' GridContent and ActualHeight is 500, then pDelta = 300 + 500 - 700 = 100 and Top becomes
    ''' 200, so the image's bottom sits at the footer's top. A pDelta of 0 or less leaves Top
    ''' unchanged.
    ''' </summary>
    Private Sub Grid_SizeChanged(sender As Object, e As SizeChangedEventArgs)
        Dim pCurrentMethod As String = "?.?"
        pCurrentMethod = "1.0"
        ' Only a Grid named GridImage is handled; any other sender is ignored.
        If TypeOf sender Is Grid Then
            Dim pGrid As Grid = DirectCast(sender, Grid)
            pCurrentMethod = "1.1"
            Select Case pGrid.Name
                Case "GridImage"
                    Me.Right = ImagePoint.X - Me.GridImage.ActualWidth
                    Me.Top = ImagePoint.Y

                    Dim pPointFooterRelativeToContent As Point = GridFooter.TranslatePoint(New Point(0, 0), GridContent)
                    Dim pDelta As Double = Me.Top + Me.GridImage.ActualHeight - pPointFooterRelativeToContent.Y
                    If pDelta > 0 Then
                        Me.Top = Me.Top - pDelta
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all the grid's buttons and picks the action by the button's Name. A
    ''' button with any other name does nothing.
    ''' </summary>
    Private Sub RadButton_Click(sender As Object, e As RoutedEventArgs)
        Dim pCurrentMethod As String = "?.?"
        pCurrentMethod = "1.0"
        If TypeOf sender Is RadButton Then
            Dim pRadButton As RadButton = DirectCast(sender, RadButton)
            pCurrentMethod = "1.1"
            Select Case pRadButton.Name
                ' This button sits in an alternatives row, so its DataContext is the alternative
                ' article. The cart item is the DataContext of the nearest RadGridView above it,
                ' and DirectCast throws if that context is not a cart item.
                Case "RadButtonSwapWithAlternative"
                    pCurrentMethod = "2.0"
                    Dim pTArticle As TArticleType = DirectCast(pRadButton.DataContext, TArticleType)
                    Dim pTShoppingCartItem As TShoppingCartItemType = DirectCast(pRadButton.GetVisualParent(Of RadGridView).DataContext, TShoppingCartItemType)
                    pCurrentMethod = "2.1"
                    Dim pTSwapWithAlternativeEventArgs As New TSwapWithAlternativeEventArgs
                    pTSwapWithAlternativeEventArgs.TArticle = pTArticle
                    pTSwapWithAlternativeEventArgs.TShoppingCartItem = pTShoppingCartItem
                    pCurrentMethod = "2.2"
                    RaiseEvent SwapWithAlternative(Me, pTSwapWithAlternativeEventArgs)
                    pCurrentMethod = "2.3"
                ' A single item is wrapped in the same collection event that RadGridView_Deleting
                ' raises for several rows, so the host handles one event for both kinds of delete.
                Case "RadButtonShoppingCartItemDelete"
                    pCurrentMethod = "3.0"
                    Dim pTShoppingCartItem As TShoppingCartItemType = DirectCast(pRadButton.DataContext, TShoppingCartItemType)
                    pCurrentMethod = "3.1"
                    Dim pTShoppingCartItemCollObsDeleteEventArgs As New TShoppingCartItemCollObsDeleteEventArgs
                    pTShoppingCartItemCollObsDeleteEventArgs.TShoppingCartItemCollObs.Add(pTShoppingCartItem)
                    pCurrentMethod = "3.2"
                    RaiseEvent ShoppingCartItemCollObsDelete(Me, pTShoppingCartItemCollObsDeleteEventArgs)
                    pCurrentMethod = "3.3"
                ' The image is loaded first and ImagePoint is set after it. The PropertyChanged
                ' raised by ImagePoint then comes when the image source is already filled. The
                ' point is the button's top-left corner in GridContent coordinates, which
                ' Grid_SizeChanged uses as its anchor.
                Case "RadButtonShoppingCartItemImage"
                    pCurrentMethod = "4.0"
                    Dim pTShoppingCartItem As TShoppingCartItemType = DirectCast(pRadButton.DataContext, TShoppingCartItemType)
                    pCurrentMethod = "4.1"
                    GetImageOfSelectedArticle(pTShoppingCartItem.TArticle)
                    pCurrentMethod = "4.2"
                    ImagePoint = pRadButton.TranslatePoint(New Point(0, 0), GridContent)
                ' Same flow as the cart-item image button, but the button's DataContext is the
                ' article itself.
                Case "RadButtonTArticleImage"
                    pCurrentMethod = "5.0"
                    Dim pTArticle As TArticleType = DirectCast(pRadButton.DataContext, TArticleType)
                    pCurrentMethod = "5.1"
                    GetImageOfSelectedArticle(pTArticle)
                    pCurrentMethod = "5.2"
                    ImagePoint = pRadButton.TranslatePoint(New Point(0, 0), GridContent)
                ' The host decides what checking a promo means; this control only raises the event
                ' with the row's cart item.
                Case "RadButtonShoppingCartItemCheckPromo"
                    pCurrentMethod = "6.0"
                    Dim pTShoppingCartItem As TShoppingCartItemType = DirectCast(pRadButton.DataContext, TShoppingCartItemType)
                    pCurrentMethod = "6.1"
                    Dim pTShoppingCartItemCheckPromoEventArgs As New TShoppingCartItemCheckPromoEventArgs
                    pTShoppingCartItemCheckPromoEventArgs.TShoppingCartItem = pTShoppingCartItem
                    pCurrentMethod = "6.2"
                    RaiseEvent ShoppingCartItemCheckPromo(Me, pTShoppingCartItemCheckPromoEventArgs)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Handles the quantity spinner: it may round the quantity up to a multiple of the minimum
    ''' order quantity and then reports the change to the host.
    ''' </summary>
    Private Sub RadNumericUpDown_ValueChanged(sender As Object, e As RadRangeBaseValueChangedEventArgs)
        Dim pCurrentMethod As String = "?.?"
        pCurrentMethod = "1.0"
        If TypeOf sender Is RadNumericUpDown Then
            Dim pRadNumericUpDown As RadNumericUpDown = DirectCast(sender, RadNumericUpDown)
            pCurrentMethod = "1.1"
            Select Case pRadNumericUpDown.Name
                Case "RadNumericUpDownShoppingCartItemQuantity"
                    pCurrentMethod = "2.0"
                    Dim pTShoppingCartItem As TShoppingCartItemType = DirectCast(pRadNumericUpDown.DataContext, TShoppingCartItemType)
                    pCurrentMethod = "2.1"
                    ' A spinner with no value (a cleared field) raises no event.
                    If e.NewValue.HasValue Then
                        If Not pTShoppingCartItem Is Nothing Then
                            ' For articles sold in multiples, a quantity that is not a multiple is
                            ' rounded up. Example: minimum 6 and a new value of 8 give pRest = 2,
                            ' so Quantity becomes 8 + (6 - 2) = 12. A value that is already a
                            ' multiple leaves Quantity unchanged. A minimum of 0 makes Mod return
                            ' NaN, and the conversion to Decimal then throws.
                            If pTShoppingCartItem.TArticle.Multiply Then
                                Dim pDeviser As Double = CType(pTShoppingCartItem.TArticle.MinimumOrderQuantity, Double)
                                Dim pRest As Decimal = CType(e.NewValue Mod pDeviser, Decimal)

                                If pRest <> Decimal.Zero Then
                                    pTShoppingCartItem.Quantity = e.NewValue + CType(pTShoppingCartItem.TArticle.MinimumOrderQuantity - pRest, Double)
                                End If
                            End If

                            ' NewQuantity comes from e.NewValue, not from the rounded Quantity, so
                            ' in the example above the event reports 8.
                            Dim pTShoppingCartItemQuantityChangedEventArgs As New TShoppingCartItemQuantityChangedEventArgs
                            pTShoppingCartItemQuantityChangedEventArgs.TShoppingCartItem = pTShoppingCartItem
                            ' CType to Int16 rounds a fractional value to the nearest whole
                            ' number, with ties going to the even one. A value outside -32768 to
                            ' 32767 throws OverflowException.
                            pTShoppingCartItemQuantityChangedEventArgs.NewQuantity = CType(e.NewValue, Int16)
                            ' If there was no previous value, OldQuantity is reported as 0.
                            If e.OldValue.HasValue Then pTShoppingCartItemQuantityChangedEventArgs.OldQuantity = CType(e.OldValue, Int16) Else pTShoppingCartItemQuantityChangedEventArgs.OldQuantity = 0
                            pCurrentMethod = "2.2"
                            RaiseEvent ShoppingCartItemQuantityChanged(Me, pTShoppingCartItemQuantityChangedEventArgs)
                            pCurrentMethod = "2.3"
                        End If
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Collects every row the grid is about to delete into one args object and raises a single
    ''' event. Each item is cast to TShoppingCartItemType, so a row of any other type throws
    ''' InvalidCastException.
    ''' </summary>
    Private Sub RadGridView_Deleting(sender As Object, e As GridViewDeletingEventArgs)
        Dim pCurrentMethod As String = "?.?"
        pCurrentMethod = "1.0"
        If TypeOf sender Is RadGridView Then
            Dim pRadGridView As RadGridView = DirectCast(sender, RadGridView)
            pCurrentMethod = "1.1"
            Select Case pRadGridView.Name
                Case "RadGridViewShoppingCartItems"
                    pCurrentMethod = "2.1"
                    Dim pTShoppingCartItemCollObsDeleteEventArgs As New TShoppingCartItemCollObsDeleteEventArgs
                    For Each pTShoppingCartItem As TShoppingCartItemType In e.Items
                        pTShoppingCartItemCollObsDeleteEventArgs.TShoppingCartItemCollObs.Add(pTShoppingCartItem)
                    Next
                    pCurrentMethod = "2.1"
                    RaiseEvent ShoppingCartItemCollObsDelete(Me, pTShoppingCartItemCollObsDeleteEventArgs)
                    pCurrentMethod = "2.2"
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Changes header and cell values while the grid is exported to a document. The column test
    ''' uses the exact type, so columns of types derived from GridViewDataColumn are left as the
    ''' grid renders them.
    ''' </summary>
    Private Sub RadGridView_ElementExportingToDocument(sender As Object, e As GridViewElementExportingToDocumentEventArgs)
        ' Header cells of the stock, delivery, quantity and promo columns get their text from the
        ' project resources instead of the on-screen header.
        If e.Element = ExportElement.HeaderCell Then
            Dim pGridViewCellExportingEventArgs As GridViewCellExportingEventArgs = TryCast(e, GridViewCellExportingEventArgs)
            Dim pGridViewDocumentVisualExportParameters As GridViewDocumentVisualExportParameters = TryCast(pGridViewCellExportingEventArgs.VisualParameters, GridViewDocumentVisualExportParameters)
            If pGridViewCellExportingEventArgs.Column.GetType Is GetType(GridViewDataColumn) Then

                If DirectCast(pGridViewCellExportingEventArgs.Column, GridViewDataColumn).Name = "GridViewDataColumnLocalStock" Then
                    e.Value = My.Resources.Local_stock
                End If
                If DirectCast(pGridViewCellExportingEventArgs.Column, GridViewDataColumn).Name = "GridViewDataColumnCentralStock" Then
                    e.Value = My.Resources.Central_stock
                End If
                If DirectCast(pGridViewCellExportingEventArgs.Column, GridViewDataColumn).Name = "GridViewDataColumnSupplierStock" Then
                    e.Value = My.Resources.Supplier_stock
                End If
                If DirectCast(pGridViewCellExportingEventArgs.Column, GridViewDataColumn).Name = "GridViewDataColumnEstimatedDelivery" Then
                    e.Value = My.Resources.Estimated_delivery
                End If
                If DirectCast(pGridViewCellExportingEventArgs.Column, GridViewDataColumn).Name = "GridViewDataColumnQuantity" Then
                    e.Value = My.Resources.Total_qty
                End If
                If DirectCast(pGridViewCellExportingEventArgs.Column, GridViewDataColumn).Name = "GridViewDataColumnPromoPrice" Then
                    e.Value = My.Resources.Promo_price_limited_duration
                End If
            End If
        End If

        ' For data cells, the value is taken from the row's cart item and its article by column
        ' name. A column that matches no name keeps the value the grid produced.
        If e.Element = ExportElement.Cell Then
            Try
                Dim pGridViewCellExportingEventArgs As GridViewCellExportingEventArgs = TryCast(e, GridViewCellExportingEventArgs)
                Dim pGridViewDocumentVisualExportParameters As GridViewDocumentVisualExportParameters = TryCast(pGridViewCellExportingEventArgs.VisualParameters, GridViewDocumentVisualExportParameters)
                If pGridViewCellExportingEventArgs.Column.GetType Is GetType(GridViewDataColumn) Then
                    Dim pTShoppingCartItem As TShoppingCartItemType = DirectCast(pGridViewCellExportingEventArgs.DataContext, TShoppingCartItemType)
                    If DirectCast(pGridViewCellExportingEventArgs.Column, GridViewDataColumn).Name = "GridViewDataColumnName" Then
                        e.Value = pTShoppingCartItem.TArticle.Name
                    End If
                    If DirectCast(pGridViewCellExportingEventArgs.Column, GridViewDataColumn).Name = "GridViewDataColumnDescription" Then
                        e.Value = pTShoppingCartItem.TArticle.Description2
                    End If
                    If DirectCast(pGridViewCellExportingEventArgs.Column, GridViewDataColumn).Name = "GridViewDataColumnLocalStock" Then
                        e.Value = pTShoppingCartItem.TArticle.QuantityLocalStockText
                    End If
                    If DirectCast(pGridViewCellExportingEventArgs.Column, GridViewDataColumn).Name = "GridViewDataColumnCentralStock" Then
                        e.Value = pTShoppingCartItem.TArticle.QuantityCentralStockText
                    End If
                    If DirectCast(pGridViewCellExportingEventArgs.Column, GridViewDataColumn).Name = "GridViewDataColumnSupplierStock" Then
                        e.Value = pTShoppingCartItem.TArticle.QuantitySupplierStockText
                    End If
                    If DirectCast(pGridViewCellExportingEventArgs.Column, GridViewDataColumn).Name = "GridViewDataColumnEstimatedDelivery" Then
                        e.Value = pTShoppingCartItem.TArticle.EstimatedDeliveryTimeText
                    End If
                    If DirectCast(pGridViewCellExportingEventArgs.Column, GridViewDataColumn).Name = "GridViewDataColumnRetail" Then
                        e.Value = pTShoppingCartItem.TArticle.SalesPriceText
                    End If
                    If DirectCast(pGridViewCellExportingEventArgs.Column, GridViewDataColumn).Name = "GridViewDataColumnDiscount" Then
                        e.Value = pTShoppingCartItem.TArticle.DiscountText
                    End If
                    If DirectCast(pGridViewCellExportingEventArgs.Column, GridViewDataColumn).Name = "GridViewDataColumnQuantity" Then
                        e.Value = pTShoppingCartItem.Quantity
                    End If
                    If DirectCast(pGridViewCellExportingEventArgs.Column, GridViewDataColumn).Name = "GridViewDataColumnPurchase" Then
                        e.Value = pTShoppingCartItem.TArticle.PurchasePriceText
                    End If
                    If DirectCast(pGridViewCellExportingEventArgs.Column, GridViewDataColumn).Name = "GridViewDataColumnPromoPrice" Then
                        e.Value = pTShoppingCartItem.TArticle.PromoPriceText
                    End If
                    If DirectCast(pGridViewCellExportingEventArgs.Column, GridViewDataColumn).Name = "GridViewDataColumnScrap" Then
                        e.Value = pTShoppingCartItem.TArticle.ScrapValueText
                    End If

                    ' Discount columns are found by Tag, not by name. Example: "12.5%" becomes
                    ' "12.5" and then "12,5", and the cell gets the "0,00" format.
                    If CStr(DirectCast(pGridViewCellExportingEventArgs.Column, GridViewDataColumn).Tag) = "Discount" Then
                        e.Value = CStr(e.Value).TrimEnd("%"c)
                        e.Value = CStr(e.Value).Replace("."c, ","c)
                        pGridViewDocumentVisualExportParameters.Style = New Telerik.Windows.Controls.GridView.CellSelectionStyle() With {
                                                .Format = New Telerik.Windows.Documents.Spreadsheet.Model.CellValueFormat("0,00")}
                    End If

                    ' The "On demand" test is case-insensitive because of Option Compare Text, and
                    ' such a price exports as an empty cell. Example: "€12.50" becomes "12.50" and
                    ' then "12,50". A leading "€" is trimmed first and a leading "£" after it.
                    If CStr(DirectCast(pGridViewCellExportingEventArgs.Column, GridViewDataColumn).Tag) = "Price" Then
                        If CStr(e.Value) = "On demand" Then e.Value = ""
                        e.Value = CStr(e.Value).TrimStart("€"c)
                        e.Value = CStr(e.Value).TrimStart("£"c)
                        e.Value = CStr(e.Value).Replace("."c, ","c)
                        pGridViewDocumentVisualExportParameters.Style = New Telerik.Windows.Controls.GridView.CellSelectionStyle() With {
                                                .Format = New Telerik.Windows.Documents.Spreadsheet.Model.CellValueFormat("0,00")}

                    End If

                End If
            Catch ex As Exception
                ' The caught exception is discarded, so a failing cell exports with whatever
                ' e.Value held at that point and the export goes on.
                Dim pval As Integer = 0
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Raised after an edit in any column, not only the description column, and without the edited
    ''' item or value.
    ''' </summary>
    Private Sub RadGridViewShoppingCartItems_CellEditEnded(sender As Object, e As GridViewCellEditEndedEventArgs)
        RaiseEvent ShoppingCartDescriptionChanged(Me)
    End Sub

    ''' <summary>
    ''' The creation properties must be set before the CoreWebView2 is created, which is why this
    ''' runs on Initialized. The user data folder is a folder named after the application under the
    ''' roaming application data folder.
    ''' </summary>
    Private Sub WebView2_Initialized(sender As Object, e As EventArgs)
        Dim pWebView2 As WebView2 = Nothing
        Dim pCurrentMethod As String = "?.?"
        Try
            pCurrentMethod = "1.0"
            If TypeOf sender Is WebView2 Then
                pWebView2 = DirectCast(sender, WebView2)
                pCurrentMethod = "1.1"
                pWebView2.CreationProperties = New CoreWebView2CreationProperties
                pCurrentMethod = "1.2"
                pWebView2.CreationProperties.UserDataFolder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Application.ApplicationName)
                pCurrentMethod = "1.3"
            End If
        Catch ex As Exception

        Finally
            ' Clearing the override cursor is in Finally, so it runs even when the setup throws;
            ' the exception itself is discarded.
            Mouse.OverrideCursor = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' CoreWebView2 exists only once initialization has completed, so its settings can only be
    ''' changed here. The default context menu and the browser shortcut keys are turned off for the
    ''' image view. If initialization failed, the exception from reaching CoreWebView2 is discarded.
    ''' </summary>
    Private Sub WebView2_CoreWebView2InitializationCompleted(sender As Object, e As CoreWebView2InitializationCompletedEventArgs)
        Dim pWebView2 As WebView2 = Nothing
        Dim pCurrentMethod As String = "?.?"
        Try
            pCurrentMethod = "1.0"
            If TypeOf sender Is WebView2 Then
                pWebView2 = DirectCast(sender, WebView2)
                pCurrentMethod = "1.1"
                ' Contextmenu verbergen
                pWebView2.CoreWebView2.Settings.AreDefaultContextMenusEnabled = False
                pWebView2.CoreWebView2.Settings.AreBrowserAcceleratorKeysEnabled = False
                pCurrentMethod = "1.3"
            End If
        Catch ex As Exception

        Finally
            Mouse.OverrideCursor = Nothing
        End Try
    End Sub

#End Region 'Eventhandlers

#Region "Public methods"
    ''' <summary>
    ''' Fills the overlay either with the article's image bytes or with an image search page, and
    ''' then shows the canvas. The return value is never assigned, so it is always 0. Neither branch
    ''' clears the source that the other branch fills; Canvas_MouseDown clears both.
    ''' </summary>
    Public Function GetImageOfSelectedArticle(pTArticle As TArticleType) As Short
        Dim pCurrentMethod As String = "?.?"
        Dim pArray() As String = Nothing
        Dim pMatnr As String = String.Empty
        Dim pTImageStruct As New TImageStruct

        pCurrentMethod = "1.0"
        ' The second "-" segment of the name is used for the search. For example, "AB-123-C" gives
        ' "123". Without a "-", the whole name is used.
        pArray = pTArticle.Name.Split("-"c)
        pMatnr = If(pArray.Length > 1, pArray(1), pTArticle.Name)

        ' The event is raised before ImageByteArraySource is read, because the host handles it
        ' synchronously and can load the bytes into the article first. Whatever the article holds
        ' afterwards, Nothing included, becomes the overlay's source.
        If Not String.IsNullOrWhiteSpace(pTArticle.ImageUrl) Then
            pCurrentMethod = "1.1"
            pCurrentMethod = "4.1"
            Dim pTArticleEventArgs As New TArticleEventArgs
            pTArticleEventArgs.TArticle = pTArticle

            pCurrentMethod = "4.2"
            RaiseEvent ShowImageOfArticle(Me, pTArticleEventArgs)

            Me.ImageByteArraySource = pTArticle.ImageByteArraySource
            pCurrentMethod = "1.2"
        Else
            ' Without an image URL, the browser shows an image search for brand plus part number.
            ' Example: brand "Foo" and name "AB-123-C" give q=Foo%20123, since EscapeDataString
            ' encodes the space and any reserved characters.
            pCurrentMethod = "2.1"
            ' Zoeken van het plaatje op Google
            Me.ImageWebPageSource = "https://www.google.com/search?q=" & Uri.EscapeDataString(pTArticle.Brand & " " & pMatnr) & "&tbm=isch"
            ' Het plaatje volledig tonen
            Me.WebView2Browser.Height = 500

            Me.WebView2Browser.Width = 1000
            pCurrentMethod = "2.3"
        End If

        ' Toon het canvas
        Me.ShowImageCanvas = True
    End Function

    ''' <summary>
    ''' Asks for a file name and writes the grid to that file as XLSX. It returns -1 if anything
    ''' throws; it returns 0 on success and also when the user cancels the dialog.
    ''' </summary>
    Public Function ExportToXlsx(pDefaultFileName As String) As Short
        Dim pCurrentMethod As String = "?.?"
        Try
            pCurrentMethod = "1.0"
            Dim pSaveFileDialog As New Windows.Forms.SaveFileDialog
            pSaveFileDialog.DefaultExt = ".xlsx"
            pSaveFileDialog.Filter = "Excel Worksheets|*.xlsx"
            pSaveFileDialog.FilterIndex = 1
            pSaveFileDialog.FileName = pDefaultFileName & ".xlsx"

            ' Tonen van het bestandswisselvenster
            If pSaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim pGridViewDocumentExportOptions As GridViewDocumentExportOptions
                ' OpenFile creates the chosen file or overwrites it. The Using block closes the
                ' stream even when the export throws.
                Using pstream = pSaveFileDialog.OpenFile
                    ' The current visibility of the four columns is saved first, so the Finally
                    ' block can restore exactly what the user had.
                    Dim pImageVisible As Boolean = GridViewDataColumnImage.IsVisible
                    Dim pDeleteVisible As Boolean = GridViewDataColumnDelete.IsVisible
                    Dim pNormalQuantityVisible As Boolean = GridViewDataColumnNormalQuantity.IsVisible
                    Dim pPromoQuantityVisible As Boolean = GridViewDataColumnPromoQuantity.IsVisible
                    Try
                        ' The image and delete columns are hidden for the export. The normal and
                        ' promo quantity columns are forced visible only when promo prices are
                        ' enabled; otherwise they export as they are shown.
                        GridViewDataColumnImage.IsVisible = False
                        GridViewDataColumnDelete.IsVisible = False
                        If IsEnabledPromoPrices Then
                            GridViewDataColumnNormalQuantity.IsVisible = True
                            GridViewDataColumnPromoQuantity.IsVisible = True
                        End If
                        pGridViewDocumentExportOptions = New GridViewDocumentExportOptions
                        ' Remove FooterGrid
                        pGridViewDocumentExportOptions.ShowColumnFooters = False
                        pGridViewDocumentExportOptions.ShowColumnHeaders = True
                        ' Remove Group Footers
                        pGridViewDocumentExportOptions.ShowGroupFooters = False
                        pGridViewDocumentExportOptions.AutoFitColumnsWidth = True
                        ' The current thread's culture controls how the exporter formats numbers
                        ' and dates.
                        pGridViewDocumentExportOptions.Culture = System.Threading.Thread.CurrentThread.CurrentCulture
                        RadGridViewShoppingCartItems.ExportToXlsx(pstream, pGridViewDocumentExportOptions)
                    Finally
                        ' This resets the columns to the visibility they had before the export.
                        GridViewDataColumnImage.IsVisible = pImageVisible
                        GridViewDataColumnDelete.IsVisible = pDeleteVisible
                        GridViewDataColumnNormalQuantity.IsVisible = pNormalQuantityVisible
                        GridViewDataColumnPromoQuantity.IsVisible = pPromoQuantityVisible
                    End Try
                End Using
            End If
        Catch ex As Exception
            ExportToXlsx = -1
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Synchronously queues a no-op at Background priority. The dispatcher therefore first runs all
    ''' pending work of higher priority, such as layout and rendering, before the call returns.
    ''' Canvas_MouseDown uses it so that the zero size is laid out before auto size is restored. It
    ''' relies on Application.Current and its dispatcher.
    ''' </summary>
    Public Shared Sub DoEvents()
        System.Windows.Application.Current.Dispatcher.Invoke(Windows.Threading.DispatcherPriority.Background, New Action(Function() As Short
                                                                                                                             Return 0
                                                                                                                         End Function))
    End Sub

End Class
