' Bindable pricing result for one article, holding the brand, the article input text, the resolved
' article object, and gross, net, calculated and discount figures with VAT-inclusive variants.
' Each setter stores its value and raises a change notice named after the property. Clear puts
' every field in a known state. FillTBINVPricingGroupInfoSLTStruct_V1 then copies the values into
' a flat structure and turns the article object into its own structure through FillStruct. A plain
' collection class and an observable one hold lists of these results.
Imports System.Collections.ObjectModel

Imports LyGLB_TYPES
Imports BriteVex.EXT
Imports BriteVex.LIB

Namespace TYPES
''' <summary>
''' 'TINVPricingGroupInfoType' type
''' </summary>
Public Class TINVPricingGroupInfoType
    Inherits GLBTypeBase

    Private pvBrand As String

    Private pvArticleInput As String

    Private pvTARTArtic As TARTArticExt

    ''' <summary>
    ''' Decimal fields start at 0 and keep full decimal precision. No price or VAT calculation
    ''' happens in this class; callers supply every figure.
    ''' </summary>
    Private pvCalculatedPrice As Decimal
    Private pvCalculatedPriceInclVat As Decimal
    Private pvDiscount As decimal
    Private pvGrossPrice As Decimal
    Private pvGrossPriceInclVat As Decimal
    Private pvNetPrice As Decimal

    Public Property Brand() As String
        Get
            Return pvBrand
        End Get
        Set(value As String)
            pvBrand = value
            NotifyPropertyChanged("Brand")
        End Set
    End Property

    Public Property ArticleInput() As String
        Get
            Return pvArticleInput
        End Get
        Set(value As String)
            pvArticleInput = value
            NotifyPropertyChanged("ArticleInput")
        End Set
    End Property

    Public Property TARTArtic() As TARTArticExt
        Get
            Return pvTARTArtic
        End Get
        Set(value As TARTArticExt)
            pvTARTArtic = value
            NotifyPropertyChanged("TARTArtic")
        End Set
    End Property

    Public Property CalculatedPrice() As Decimal
        Get
            Return pvCalculatedPrice
        End Get
        Set(value As Decimal)
            pvCalculatedPrice = value
            NotifyPropertyChanged("CalculatedPrice")
        End Set
    End Property

    Public Property CalculatedPriceInclVat() As Decimal
        Get
            Return pvCalculatedPriceInclVat
        End Get
        Set(value As Decimal)
            pvCalculatedPriceInclVat = value
            NotifyPropertyChanged("CalculatedPriceInclVat")
        End Set
    End Property
    Public Property Discount() As Decimal
        Get
            Return pvDiscount
        End Get
        Set(value As Decimal)
            pvDiscount = value
            NotifyPropertyChanged("Discount")
        End Set
    End Property

    Public Property GrossPrice() As Decimal
        Get
            Return pvGrossPrice
        End Get
        Set(value As Decimal)
            pvGrossPrice = value
            NotifyPropertyChanged("GrossPrice")
        End Set
    End Property

    Public Property GrossPriceInclVat() As Decimal
        Get
            Return pvGrossPriceInclVat
        End Get
        Set(value As Decimal)
            pvGrossPriceInclVat = value
            NotifyPropertyChanged("GrossPriceInclVat")
        End Set
    End Property

    Public Property NetPrice() As decimal
        Get
            Return pvNetPrice
        End Get
        Set(value As Decimal)
            pvNetPrice = value
            NotifyPropertyChanged("NetPrice")
        End Set
    End Property

    ''' <summary>
    ''' Assigning Nothing to a Decimal property stores 0. After Clear, each price and the discount
    ''' read 0, and the article is a fresh TARTArticExt rather than Nothing.
    ''' </summary>
    Public Overrides Sub Clear()
        Brand = String.Empty
        ArticleInput = String.Empty
        TARTArtic = New TARTArticExt()
        CalculatedPrice = Nothing
        CalculatedPriceInclVat = Nothing
        Discount = Nothing
        GrossPrice = Nothing
        GrossPriceInclVat = Nothing
        NetPrice = Nothing
    End Sub

    ''' <summary>
    ''' Builds a new structure from the current property values in one pass. Later changes to this
    ''' object do not reach the returned price and text fields, because Decimal values are copied
    ''' and strings are immutable.
    ''' </summary>
    Public Function FillTBINVPricingGroupInfoSLTStruct_V1() As NorriNix.STRUCT.TYPES.TBINVPricingGroupInfoSLTStruct_V1
        Dim StructLocal As NorriNix.STRUCT.TYPES.TBINVPricingGroupInfoSLTStruct_V1 =
                New NorriNix.STRUCT.TYPES.TBINVPricingGroupInfoSLTStruct_V1

        StructLocal.ArticleInput = ArticleInput
        StructLocal.Brand = Brand
        StructLocal.CalculatedPrice = CalculatedPrice
        StructLocal.CalculatedPriceInclVat = CalculatedPriceInclVat
        StructLocal.Discount = Discount
        StructLocal.GrossPrice = GrossPrice
        StructLocal.GrossPriceInclVat = GrossPriceInclVat
        ' TARTArtic must not be Nothing here, or the FillStruct call throws; Clear guarantees an
        ' instance.
        StructLocal.TARTARTICStruct = TARTArtic.FillStruct()
        ' The return slot is reset to its default rather than carried over.
        StructLocal.TGLBReturn = Nothing

        Return StructLocal
    End Function
End Class

''' <summary>
''' 'TINVPricingGroupInfoCollType' collection of pricing group info types
''' </summary>
<Serializable>
Public Class TINVPricingGroupInfoCollType
    Inherits Collection(Of TINVPricingGroupInfoType)
End Class

''' <summary>
''' 'TINVPricingGroupInfoCollObsType' observable collection of pricing group info types
''' </summary>
<Serializable>
Public Class TINVPricingGroupInfoCollObsType
    Inherits ObservableCollection(Of TINVPricingGroupInfoType)
End Class

End Namespace
