' Represents a shopping cart: its references, the observable collection of items, stored sales and
' purchase totals with currency-formatted text, vehicle search data, delivery dates, images and
' flags, each setter raising property-change notices for binding. The totals are stored rather
' than computed on read. CalculateTotalPrices sums the items, and it runs automatically only when
' the whole item collection is replaced. DefineMinimalDeliveryDate derives the earliest delivery
' date from each article's estimated delivery time and pushes the preferred date forward to it.
' Option Compare Text makes string comparisons written with = case-insensitive, such as the
' currency check.
Option Compare Text

Imports System.ComponentModel.DataAnnotations
Imports System.ServiceModel
Imports System.Xml.Serialization
Imports BriteVex.ENUMS.AUTOMOTIVE
Imports DaltaDex.ENUMS

<Serializable()>
Public Class TShoppingCartType
    Inherits TBaseType

    Public Sub New()
        Clear()
    End Sub

#Region "Private Variables"
    Private pvId As Long
    Private pvReference As String
    Private pvOrderReference As String
    Private pvAreEqualReferences As Boolean
    Private pvTShoppingCartItemCollObs As TShoppingCartItemCollObsType
    Private pvTotalSalesPrice As Decimal
    Private pvTotalPurchasePrice As Decimal
    Private pvCurrency As String
    Private pvMinimalDeliveryDate As DateTime
    Private pvTSearchMethod As TSearchMethodEnum
    Private pvTARTSearchPlatform As TARTSearchPlatformEnum
    Private pvPlate As String
    Private pvVin As String
    Private pvModel As String
    Private pvBrand As String
    Private pvHasLastCarSearched As Boolean

    Private pvLastCarSearchedUri As String
    Private pvLastCarSearched As String
    Private pvPrefferedDeliveryDate As Date
    Private pvComment As String
    Private pvImages As System.Collections.ObjectModel.ObservableCollection(Of Byte())
    Private pvIsActive As Boolean

    Private pvWACSReference As String
    Private pvIsAlphaScaleOrder As Boolean
#End Region

#Region "Properties"

    ''' <summary>
    ''' TSearchMethod, IsActive and MinimalDeliveryDate are left as they were. Both totals are reset
    ''' indirectly through the collection setter.
    ''' </summary>
    Public Overrides Sub Clear()
        Brand = String.Empty
        Comment = String.Empty
        Currency = String.Empty
        Id = 0
        Images = New System.Collections.ObjectModel.ObservableCollection(Of Byte())
        LastCarSearched = String.Empty
        LastCarSearchedUri = String.Empty
        LicensePlate = String.Empty
        Model = String.Empty
        ' Reference is cleared before OrderReference, so AreEqualReferences is decided against the
        ' empty Reference and the two start linked.
        Reference = String.Empty
        OrderReference = String.Empty
        ' Defaults to tomorrow. DefineMinimalDeliveryDate may later move it forward.
        PrefferedDeliveryDate = Today.AddDays(1)
        TARTSearchPlatform = Nothing
        ' Assigning an empty collection runs CalculateTotalPrices, which sets both totals to zero
        ' and leaves Currency unchanged.
        TShoppingCartItemCollObs = New TShoppingCartItemCollObsType
        Vin = String.Empty
        WACSReference = String.Empty
        IsAlphaScaleOrder = False
    End Sub

    <XmlIgnoreAttribute>
    Public Property Id As Long
        Get
            Id = pvId
        End Get
        Set(value As Long)
            pvId = value
            NotifyPropertyChanged()
        End Set
    End Property
    Public Property Reference As String
        Get
            Reference = pvReference
        End Get
        Set(value As String)
            pvReference = value
            NotifyPropertyChanged()
            ' While the references are linked, the new Reference is copied into OrderReference,
            ' whose setter finds them equal and keeps the link. Once OrderReference diverges,
            ' typing the same text into Reference alone does not relink them. Only setting
            ' OrderReference equal, or setting AreEqualReferences directly, does that.
            If AreEqualReferences Then
                OrderReference = Reference
            End If
        End Set
    End Property
    Public Property OrderReference As String
        Get
            OrderReference = pvOrderReference
        End Get
        Set(value As String)
            pvOrderReference = value
            NotifyPropertyChanged()
            ' String.Equals is ordinal and case-sensitive and is not affected by Option Compare
            ' Text, so "ABC" and "abc" unlink the references. The stored OrderReference must be
            ' non-null, because Equals is called on it.
            If OrderReference.Equals(Reference) Then
                AreEqualReferences = True
            Else
                AreEqualReferences = False
            End If
        End Set
    End Property

    Public Property AreEqualReferences As Boolean
        Get
            AreEqualReferences = pvAreEqualReferences
        End Get
        Set(value As Boolean)
            pvAreEqualReferences = value

            NotifyPropertyChanged()
        End Set
    End Property

    ''' <summary>
    ''' Adding or removing items in the existing collection does not recompute the totals, because
    ''' nothing here subscribes to its events. Call CalculateTotalPrices after such changes.
    ''' </summary>
    Public Property TShoppingCartItemCollObs As TShoppingCartItemCollObsType
        Get
            TShoppingCartItemCollObs = pvTShoppingCartItemCollObs
        End Get
        Set(value As TShoppingCartItemCollObsType)
            pvTShoppingCartItemCollObs = value
            NotifyPropertyChanged()
            CalculateTotalPrices()

        End Set
    End Property

    <XmlIgnoreAttribute>
    Public Property TotalSalesPrice As Decimal
        Get
            TotalSalesPrice = pvTotalSalesPrice
        End Get
        Set(value As Decimal)
            pvTotalSalesPrice = value
            NotifyPropertyChanged()
            NotifyPropertyChanged("TotalSalesPriceText")
        End Set
    End Property
    <XmlIgnoreAttribute>
    Public ReadOnly Property TotalSalesPriceText As String
        Get
            TotalSalesPriceText = String.Empty
            ' A zero or negative total shows as empty text. Otherwise the text is the currency
            ' symbol followed by two decimals in the current culture's format, for example "GBP"
            ' and 12.5 give the pound sign and "12.50".
            If TotalSalesPrice > 0 Then
                TotalSalesPriceText = Me.CurrencyText & Format(TotalSalesPrice, "0.00")
            End If
        End Get
    End Property

    <XmlIgnoreAttribute>
    Public Property TotalPurchasePrice As Decimal
        Get
            TotalPurchasePrice = pvTotalPurchasePrice
        End Get
        Set(value As Decimal)
            pvTotalPurchasePrice = value
            NotifyPropertyChanged()
            NotifyPropertyChanged("TotalPurchasePriceText")
        End Set
    End Property

    <XmlIgnoreAttribute>
    Public ReadOnly Property TotalPurchasePriceText As String
        Get
            TotalPurchasePriceText = String.Empty
            If TotalPurchasePrice > 0 Then
                TotalPurchasePriceText = Me.CurrencyText & Format(TotalPurchasePrice, "0.00")
            End If
        End Get
    End Property


    <XmlIgnoreAttribute>
    Public Property Currency As String
        Get
            Currency = pvCurrency
        End Get
        Set(value As String)
            pvCurrency = value
            NotifyPropertyChanged()
            ' The price texts depend on CurrencyText, so they are re-raised here.
            NotifyPropertyChanged("CurrencyText")
            NotifyPropertyChanged("TotalPurchasePriceText")
            NotifyPropertyChanged("TotalSalesPriceText")
        End Set
    End Property

    <XmlIgnoreAttribute>
    Public Property MinimalDeliveryDate As Date
        Get
            MinimalDeliveryDate = pvMinimalDeliveryDate
        End Get
        Set(value As Date)
            pvMinimalDeliveryDate = value
            NotifyPropertyChanged()
        End Set
    End Property

    <XmlIgnoreAttribute>
    Public ReadOnly Property CurrencyText As String
        Get
            ' Any other currency, including an empty one, shows the euro sign. Under Option
            ' Compare Text, "gbp" also matches.
            If Currency = "GBP" Then
                CurrencyText = ChrW(163)
            Else
                CurrencyText = ChrW(8364)
            End If
        End Get
    End Property

    Public Property TSearchMethod As TSearchMethodEnum
        Get
            TSearchMethod = pvTSearchMethod
        End Get
        Set(value As TSearchMethodEnum)
            pvTSearchMethod = value
            NotifyPropertyChanged("TSearchMethod")
            ' CanEditReference is computed from the search method, so it must be re-raised when
            ' the method changes.
            NotifyPropertyChanged("CanEditReference")
        End Set
    End Property
    Public Property TARTSearchPlatform As TARTSearchPlatformEnum
        Get
            TARTSearchPlatform = pvTARTSearchPlatform
        End Get
        Set(value As TARTSearchPlatformEnum)
            pvTARTSearchPlatform = value
            NotifyPropertyChanged()
        End Set
    End Property
    Public Property LicensePlate As String
        Get
            LicensePlate = pvPlate
        End Get
        Set(value As String)
            pvPlate = value
            NotifyPropertyChanged()
        End Set
    End Property
    Public Property Vin As String
        Get
            Vin = pvVin
        End Get
        Set(value As String)
            pvVin = value
            NotifyPropertyChanged()
        End Set
    End Property
    Public Property Model As String
        Get
            Model = pvModel
        End Get
        Set(value As String)
            pvModel = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property Brand As String
        Get
            Brand = pvBrand
        End Get
        Set(value As String)
            pvBrand = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public ReadOnly Property HasLastCarSearched As Boolean
        Get
            HasLastCarSearched = False
            ' A value that is only whitespace counts as no car searched.
            If Not String.IsNullOrWhiteSpace(LastCarSearched) Then
                HasLastCarSearched = True
            End If
        End Get
    End Property
    Public Property LastCarSearched As String
        Get
            LastCarSearched = pvLastCarSearched
        End Get
        Set(value As String)
            pvLastCarSearched = value
            NotifyPropertyChanged()
            NotifyPropertyChanged("HasLastCarSearched")
        End Set
    End Property
    Public Property LastCarSearchedUri As String
        Get
            LastCarSearchedUri = pvLastCarSearchedUri
        End Get
        Set(value As String)
            pvLastCarSearchedUri = value
            NotifyPropertyChanged()

        End Set
    End Property

    Public Property PrefferedDeliveryDate As Date
        Get
            PrefferedDeliveryDate = pvPrefferedDeliveryDate
        End Get
        Set(value As Date)
            pvPrefferedDeliveryDate = value
            NotifyPropertyChanged()
        End Set
    End Property
    Public Property Comment As String
        Get
            Comment = pvComment
        End Get
        Set(value As String)
            pvComment = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property Images As System.Collections.ObjectModel.ObservableCollection(Of Byte())
        Get
            Images = pvImages
        End Get
        Set(value As System.Collections.ObjectModel.ObservableCollection(Of Byte()))
            pvImages = value
            NotifyPropertyChanged("Images")
        End Set
    End Property

    Public Property IsActive As Boolean
        Get
            IsActive = pvIsActive
        End Get
        Set(value As Boolean)
            pvIsActive = value
            NotifyPropertyChanged()
        End Set
    End Property

    <XmlIgnoreAttribute>
    Public ReadOnly Property CanEditReference As Boolean
        Get
            CanEditReference = False
            ' Only the ArticleName search method allows editing the reference.
            If TSearchMethod = TSearchMethodEnum.ArticleName Then
                CanEditReference = True
            End If
        End Get
    End Property

    Public Property WACSReference As String
        Get
            WACSReference = pvWACSReference
        End Get
        Set(value As String)
            pvWACSReference = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property IsAlphaScaleOrder As Boolean
        Get
            IsAlphaScaleOrder = pvIsAlphaScaleOrder
        End Get
        Set(value As Boolean)
            pvIsAlphaScaleOrder = value
            NotifyPropertyChanged()
        End Set
    End Property

#End Region

#Region "Methods"
    ''' <summary>
    ''' Currency is overwritten for each item, so the cart takes the currency of the last item, and
    ''' prices in different currencies are summed as they are. With no items, Currency is kept and
    ''' both totals become zero. The totals are assigned once after the loop, so each raises its
    ''' notices only once. Example: items with sales totals 10 and 5.50 give 15.50.
    ''' </summary>
    Public Sub CalculateTotalPrices()
        Dim lTotalSalesPrice As Decimal = 0D
        Dim lTotalPurchasePrice As Decimal = 0D
        For Each lTShoppingCartItem As TShoppingCartItemType In TShoppingCartItemCollObs
            Me.Currency = lTShoppingCartItem.TArticle.Currency
            lTotalSalesPrice += lTShoppingCartItem.TotalSalesPrice
            lTotalPurchasePrice += lTShoppingCartItem.TotalPurchasePrice
        Next
        If TShoppingCartItemCollObs.ContainsSalesOnDemand Then
        End If
        Me.TotalSalesPrice = lTotalSalesPrice
        Me.TotalPurchasePrice = lTotalPurchasePrice
    End Sub

    ''' <summary>
    ''' Each article's EstimatedDeliveryTime is read as "unit-n", where WD counts weekdays and D
    ''' counts calendar days, both starting after today. The latest date across all items becomes
    ''' MinimalDeliveryDate, and that value is never earlier than today. With no items, the
    ''' preferred date is left untouched.
    ''' </summary>
    Public Sub DefineMinimalDeliveryDate()
        Dim lArr As String()
        Dim lDays As String
        Dim lTempDate As DateTime
        Dim lLoop As Boolean
        Dim lDeliveryDateCount As Integer
        Dim lCount1 As Integer

        lDeliveryDateCount = 0

        Me.MinimalDeliveryDate = Today

        For Each lITem As TShoppingCartItemType In TShoppingCartItemCollObs

            ' Text containing "-" always splits into at least two parts, so the index of 1 exists.
            ' Only the part after the first "-" is used as the count.
            If lITem.TArticle.EstimatedDeliveryTime.Contains("-") Then
                lLoop = True
                lDeliveryDateCount = 0
                lArr = lITem.TArticle.EstimatedDeliveryTime.Split("-"c)
                lDays = lArr(1)
                lTempDate = Now.Date
                ' A non-numeric count, a count of zero or less, or an unknown unit leaves the date
                ' at today for that item.
                If IsNumeric(lDays) Then
                    lCount1 = CInt(lDays)
                    If lCount1 > 0 Then
                        Select Case UCase(lArr(0))
                            Case "WD"
                                ' Example: "WD-3" on a Friday skips Saturday and Sunday and counts
                                ' Monday, Tuesday and Wednesday, giving Wednesday. "D-3" on the
                                ' same Friday gives Monday. The loop ends because the count is at
                                ' least 1.
                                While lLoop
                                    lTempDate = lTempDate.AddDays(1)
                                    If Not lTempDate.DayOfWeek = DayOfWeek.Saturday And
                                        Not lTempDate.DayOfWeek = DayOfWeek.Sunday Then
                                        lDeliveryDateCount += 1
                                    End If
                                    If lDeliveryDateCount >= lCount1 Then
                                        lLoop = False
                                    End If
                                End While
                            Case "D"
                                While lLoop
                                    lTempDate = lTempDate.AddDays(1)
                                    lDeliveryDateCount += 1
                                    If lDeliveryDateCount >= lCount1 Then
                                        lLoop = False
                                    End If
                                End While
                        End Select
                    End If
                End If

            End If

            ' An item without "-" keeps the previous item's date, which is already no later than
            ' the current minimum, so it cannot raise the minimum.
            If lTempDate > Me.MinimalDeliveryDate Then
                Me.MinimalDeliveryDate = lTempDate
            End If

            ' The comparison uses only the date part of the preferred date, so any time of day on
            ' it does not matter.
            If Me.PrefferedDeliveryDate.Date < Me.MinimalDeliveryDate Then
                Me.PrefferedDeliveryDate = Me.MinimalDeliveryDate
            End If

        Next

    End Sub


#End Region

End Class
