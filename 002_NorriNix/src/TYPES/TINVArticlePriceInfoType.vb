' Carries the prices, discount, promotion data and article details computed for one article,
' together with a list of alternative articles. Every property set raises a change notification
' through the base class. Clear resets every value and gives the article and alternatives fresh
' objects, which the conversion methods rely on because they read both without a null check.
' FillStruct and FillStruct_V2 build the top-level transport structs and convert each alternative
' through FillCollItemStruct or FillCollItemStruct_V2. Those item methods do not look at an
' alternative's own alternatives, so nesting is flattened to one level. The V2 shapes add the
' image uri and promotion fields.
Option Strict Off
Option Explicit On
Imports LyGLB_TYPES.STRUCT
Imports NorriNix.STRUCT.TYPES
Imports BriteVex.EXT
Namespace TYPES
Public Class TINVArticlePriceInfoType 
    Inherits LyGLB_TYPES.GLBTypeBase

    Private pvflxArticleName As String
    Public Property flxArticleName() As String
        Get
            Return pvflxArticleName
        End Get
        Set(ByVal Value As String)
            pvflxArticleName = Value
            ' Each setter stores the value first and then notifies, so a listener that reads the
            ' property back sees the new value. The setter does not compare old and new values
            ' before notifying, so assigning the same value still raises the notification.
            MyBase.NotifyPropertyChanged("flxArticleName")
        End Set
    End Property

    ''' <summary>
    ''' Each price comes as an amount plus an InclVat counterpart. The class stores both exactly as
    ''' set and never derives one from the other, so callers must keep each pair consistent.
    ''' </summary>
    Private pvflxCalculatedPrice As Decimal
    Public Property flxCalculatedPrice() As Decimal
        Get
            Return pvflxCalculatedPrice
        End Get
        Set(ByVal Value As Decimal)
            pvflxCalculatedPrice = Value
            MyBase.NotifyPropertyChanged("flxCalculatedPrice")
        End Set
    End Property

    Private pvflxCalculatedPriceInclVat As Decimal
    Public Property flxCalculatedPriceInclVat() As Decimal
        Get
            Return pvflxCalculatedPriceInclVat
        End Get
        Set(ByVal Value As Decimal)
            pvflxCalculatedPriceInclVat = Value
            MyBase.NotifyPropertyChanged("flxCalculatedPriceInclVat")
        End Set
    End Property

    ''' <summary>
    ''' Discount is stored as given; nothing in this class applies it to a price.
    ''' </summary>
    Private pvflxDiscount As Decimal
    Public Property flxDiscount() As Decimal
        Get
            Return pvflxDiscount
        End Get
        Set(ByVal Value As Decimal)
            pvflxDiscount = Value
            MyBase.NotifyPropertyChanged("flxDiscount")
        End Set
    End Property

    Private pvflxGrossPrice As Decimal
    Public Property flxGrossPrice() As Decimal
        Get
            Return pvflxGrossPrice
        End Get
        Set(ByVal Value As Decimal)
            pvflxGrossPrice = Value
            MyBase.NotifyPropertyChanged("flxGrossPrice")
        End Set
    End Property

    Private pvflxGrossPriceInclVat As Decimal
    Public Property flxGrossPriceInclVat() As Decimal
        Get
            Return pvflxGrossPriceInclVat
        End Get
        Set(ByVal Value As Decimal)
            pvflxGrossPriceInclVat = Value
            MyBase.NotifyPropertyChanged("flxGrossPriceInclVat")
        End Set
    End Property

    ''' <summary>
    ''' PromoMaxQuantity, PromoUID, PromoPrice and PromoPriceInclVat reach only the V2 structs;
    ''' FillStruct and FillCollItemStruct leave them out.
    ''' </summary>
    Private pvflxPromoMaxQuantity As Decimal
    Public Property flxPromoMaxQuantity() As Decimal
        Get
            Return pvflxPromoMaxQuantity
        End Get
        Set(ByVal Value As Decimal)
            pvflxPromoMaxQuantity = Value
            MyBase.NotifyPropertyChanged("flxPromoMaxQuantity")
        End Set
    End Property

    ''' <summary>
    ''' PromoUID is a Guid value, so it is never Nothing; FillStruct_V2 turns it into the promo code
    ''' string.
    ''' </summary>
    Private pvflxPromoUID As Guid
    Public Property flxPromoUID() As Guid
        Get
            Return pvflxPromoUID
        End Get
        Set(ByVal Value As Guid)
            pvflxPromoUID = Value
            MyBase.NotifyPropertyChanged("flxPromoUID")
        End Set
    End Property

    Private pvflxPromoPrice As Decimal
    Public Property flxPromoPrice() As Decimal
        Get
            Return pvflxPromoPrice
        End Get
        Set(ByVal Value As Decimal)
            pvflxPromoPrice = Value
            MyBase.NotifyPropertyChanged("flxPromoPrice")
        End Set
    End Property

    Private pvflxPromoPriceInclVat As Decimal
    Public Property flxPromoPriceInclVat() As Decimal
        Get
            Return pvflxPromoPriceInclVat
        End Get
        Set(ByVal Value As Decimal)
            pvflxPromoPriceInclVat = Value
            MyBase.NotifyPropertyChanged("flxPromoPriceInclVat")
        End Set
    End Property

    ''' <summary>
    ''' IsCalculated is a plain flag that is copied into every struct shape; setting a price does
    ''' not change it.
    ''' </summary>
    Private pvflxIsCalculated As Boolean
    Public Property flxIsCalculated() As Boolean
        Get
            Return pvflxIsCalculated
        End Get
        Set(ByVal Value As Boolean)
            pvflxIsCalculated = Value
            MyBase.NotifyPropertyChanged("flxIsCalculated")
        End Set
    End Property

    Private pvflxNetPrice As Decimal
    Public Property flxNetPrice() As Decimal
        Get
            Return pvflxNetPrice
        End Get
        Set(ByVal Value As Decimal)
            pvflxNetPrice = Value
            MyBase.NotifyPropertyChanged("flxNetPrice")
        End Set
    End Property

    Private pvflxNetPriceInclVat As Decimal
    Public Property flxNetPriceInclVat() As Decimal
        Get
            Return pvflxNetPriceInclVat
        End Get
        Set(ByVal Value As Decimal)
            pvflxNetPriceInclVat = Value
            MyBase.NotifyPropertyChanged("flxNetPriceInclVat")
        End Set
    End Property

    Private pvflxScrapValue As Decimal
    Public Property flxScrapValue() As Decimal
        Get
            Return pvflxScrapValue
        End Get
        Set(ByVal Value As Decimal)
            pvflxScrapValue = Value
            MyBase.NotifyPropertyChanged("flxScrapValue")
        End Set
    End Property

    Private pvflxScrapValueInclVat As Decimal
    Public Property flxScrapValueInclVat() As Decimal
        Get
            Return pvflxScrapValueInclVat
        End Get
        Set(ByVal Value As Decimal)
            pvflxScrapValueInclVat = Value
            MyBase.NotifyPropertyChanged("flxScrapValueInclVat")
        End Set
    End Property

    ''' <summary>
    ''' Every Fill method reads this article object, through FillStruct_V1 and, in the V2 methods,
    ''' through its ImageUri. If it is Nothing, those calls throw NullReferenceException.
    ''' </summary>
    Private pvflxTARTArtic As TARTArticExt
    Public Property flxTARTArtic() As TARTArticExt
        Get
            Return pvflxTARTArtic
        End Get
        Set(ByVal Value As TARTArticExt)
            pvflxTARTArtic = Value
            MyBase.NotifyPropertyChanged("flxTARTArtic")
        End Set
    End Property

    ''' <summary>
    ''' MinimumOrderQuantity and Multiply are copied unchanged into every struct shape.
    ''' </summary>
    Private pvflxMinimumOrderQuantity As Decimal
    Public Property flxMinimumOrderQuantity() As Decimal
        Get
            Return pvflxMinimumOrderQuantity
        End Get
        Set(ByVal Value As Decimal)
            pvflxMinimumOrderQuantity = Value
            MyBase.NotifyPropertyChanged("flxMinimumOrderQuantity")
        End Set
    End Property

    Private pvflxMultiply As Boolean
    Public Property flxMultiply() As Boolean
        Get
            Return pvflxMultiply
        End Get
        Set(ByVal Value As Boolean)
            pvflxMultiply = Value
            MyBase.NotifyPropertyChanged("flxMultiply")
        End Set
    End Property

    ''' <summary>
    ''' Alternatives use the same type as this class, so an alternative can hold alternatives of its
    ''' own, but the Fill methods convert only the first level.
    ''' </summary>
    Private pvflxTINVArticlePriceInfoCollObsAlternatives As TINVArticlePriceInfoCollObsType
    Public Property flxTINVArticlePriceInfoCollObsAlternatives() As TINVArticlePriceInfoCollObsType
        Get
            Return pvflxTINVArticlePriceInfoCollObsAlternatives
        End Get
        Set(ByVal Value As TINVArticlePriceInfoCollObsType)
            pvflxTINVArticlePriceInfoCollObsAlternatives = Value
            MyBase.NotifyPropertyChanged("flxTINVArticlePriceInfoCollObsAlternatives")
        End Set
    End Property

    ''' <summary>
    ''' Clear assigns through the public properties, so each field it resets raises its own
    ''' notification. The article and alternatives get new empty objects rather than Nothing, which
    ''' keeps the Fill methods from hitting a null reference after a reset.
    ''' </summary>
    Public Overrides Sub Clear()
        flxArticleName = String.Empty
        flxCalculatedPrice = Decimal.Zero
        flxCalculatedPriceInclVat = Decimal.Zero
        flxDiscount = Decimal.Zero
        flxGrossPrice = Decimal.Zero
        flxGrossPriceInclVat = Decimal.Zero
        flxIsCalculated = False
        flxMinimumOrderQuantity = Decimal.Zero
        flxMultiply = False
        flxNetPrice = Decimal.Zero
        flxNetPriceInclVat = Decimal.Zero
        flxPromoMaxQuantity = Decimal.Zero
        flxPromoPrice = Decimal.Zero
        flxPromoPriceInclVat = Decimal.Zero
        flxPromoUID = Guid.Empty
        flxScrapValue = Decimal.Zero
        flxScrapValueInclVat = Decimal.Zero
        flxTARTArtic = New BriteVex.EXT.TARTArticExt()
        flxTINVArticlePriceInfoCollObsAlternatives = New NorriNix.TYPES.TINVArticlePriceInfoCollObsType()
    End Sub

    ''' <summary>
    ''' Builds the V1 transport struct. It copies the shared price fields and the article's V1
    ''' struct, starts a fresh return struct, and sizes the alternatives array to the list count
    ''' before filling it in order. With three alternatives the array is redimensioned to bound 2,
    ''' holding indices 0 to 2. With none, the bound is -1, which gives an empty array, and the loop
    ''' does not run.
    ''' </summary>
    Public Overloads Function FillStruct() As TINVArticlePriceInfoStruct
        Dim lTINVArticlePriceInfoStruct As TINVArticlePriceInfoStruct = New TINVArticlePriceInfoStruct(True)

        lTINVArticlePriceInfoStruct.flxArticleName = Me.flxArticleName
        lTINVArticlePriceInfoStruct.flxCalculatedPrice = Me.flxCalculatedPrice
        lTINVArticlePriceInfoStruct.flxCalculatedPriceInclVat = Me.flxCalculatedPriceInclVat
        lTINVArticlePriceInfoStruct.flxDiscount = Me.flxDiscount
        lTINVArticlePriceInfoStruct.flxGrossPrice = Me.flxGrossPrice
        lTINVArticlePriceInfoStruct.flxGrossPriceInclVat = Me.flxGrossPriceInclVat
        lTINVArticlePriceInfoStruct.flxIsCalculated = Me.flxIsCalculated
        lTINVArticlePriceInfoStruct.flxMinimumOrderQuantity = Me.flxMinimumOrderQuantity
        lTINVArticlePriceInfoStruct.flxMultiply = Me.flxMultiply
        lTINVArticlePriceInfoStruct.flxScrapValue = Me.flxScrapValue
        lTINVArticlePriceInfoStruct.flxScrapValueInclVat = Me.flxScrapValueInclVat
        ' FillStruct_V1 is used here and in the V2 methods alike, so every struct shape carries
        ' the article in its V1 struct form.
        lTINVArticlePriceInfoStruct.flxTARTARTICStruct_V1 = Me.flxTARTArtic.FillStruct_V1
        ' Each conversion sets a new default TGLBReturnStruct, replacing whatever the struct
        ' constructor put there.
        lTINVArticlePriceInfoStruct.flxTGLBReturn = New TGLBReturnStruct()
        ReDim lTINVArticlePriceInfoStruct.flxTINVArticlePriceInfoAlternativesStructColl(Me.flxTINVArticlePriceInfoCollObsAlternatives.Count - 1)
        For lInd As Integer = 0 To Me.flxTINVArticlePriceInfoCollObsAlternatives.Count - 1
            ' Alternatives go through FillCollItemStruct, which has no alternatives array, so
            ' their own alternatives are dropped.
            lTINVArticlePriceInfoStruct.flxTINVArticlePriceInfoAlternativesStructColl(lInd) = Me.flxTINVArticlePriceInfoCollObsAlternatives.Item(lInd).FillCollItemStruct()
        Next

        Return lTINVArticlePriceInfoStruct
    End Function

    ''' <summary>
    ''' Copies the same fields as FillStruct except the alternatives array, so its only precondition
    ''' is that flxTARTArtic is not Nothing.
    ''' </summary>
    Public Function FillCollItemStruct() As TINVArticlePriceInfoCollItemStruct
        Dim lTINVArticlePriceInfoCollItemStruct As TINVArticlePriceInfoCollItemStruct = New TINVArticlePriceInfoCollItemStruct(True)

        lTINVArticlePriceInfoCollItemStruct.flxArticleName = Me.flxArticleName
        lTINVArticlePriceInfoCollItemStruct.flxCalculatedPrice = Me.flxCalculatedPrice
        lTINVArticlePriceInfoCollItemStruct.flxCalculatedPriceInclVat = Me.flxCalculatedPriceInclVat
        lTINVArticlePriceInfoCollItemStruct.flxDiscount = Me.flxDiscount
        lTINVArticlePriceInfoCollItemStruct.flxGrossPrice = Me.flxGrossPrice
        lTINVArticlePriceInfoCollItemStruct.flxGrossPriceInclVat = Me.flxGrossPriceInclVat
        lTINVArticlePriceInfoCollItemStruct.flxIsCalculated = Me.flxIsCalculated
        lTINVArticlePriceInfoCollItemStruct.flxMinimumOrderQuantity = Me.flxMinimumOrderQuantity
        lTINVArticlePriceInfoCollItemStruct.flxMultiply = Me.flxMultiply
        lTINVArticlePriceInfoCollItemStruct.flxScrapValue = Me.flxScrapValue
        lTINVArticlePriceInfoCollItemStruct.flxScrapValueInclVat = Me.flxScrapValueInclVat
        lTINVArticlePriceInfoCollItemStruct.flxTARTARTICStruct_V1 = Me.flxTARTArtic.FillStruct_V1
        lTINVArticlePriceInfoCollItemStruct.flxTGLBReturn = New TGLBReturnStruct()

        Return lTINVArticlePriceInfoCollItemStruct
    End Function

    ''' <summary>
    ''' Builds the V2 transport struct: the V1 fields plus image uri, promo code, promo prices and
    ''' promo max quantity. Alternatives are converted through FillCollItemStruct_V2 so the array
    ''' element type matches.
    ''' </summary>
    Public Function FillStruct_V2() As TINVArticlePriceInfoStruct_V2
        Dim lTINVArticlePriceInfoStruct As TINVArticlePriceInfoStruct_V2 = New TINVArticlePriceInfoStruct_V2(True)

        lTINVArticlePriceInfoStruct.flxArticleName = Me.flxArticleName
        lTINVArticlePriceInfoStruct.flxCalculatedPrice = Me.flxCalculatedPrice
        lTINVArticlePriceInfoStruct.flxCalculatedPriceInclVat = Me.flxCalculatedPriceInclVat
        lTINVArticlePriceInfoStruct.flxDiscount = Me.flxDiscount
        lTINVArticlePriceInfoStruct.flxGrossPrice = Me.flxGrossPrice
        lTINVArticlePriceInfoStruct.flxGrossPriceInclVat = Me.flxGrossPriceInclVat
        ' The image uri is copied only when the article has one; otherwise flxImageUri keeps
        ' whatever the struct constructor gave it. AbsoluteUri works only on an absolute Uri and
        ' throws InvalidOperationException for a relative one.
        If Not Me.flxTARTArtic.ImageUri Is Nothing Then lTINVArticlePriceInfoStruct.flxImageUri = Me.flxTARTArtic.ImageUri.AbsoluteUri
        lTINVArticlePriceInfoStruct.flxIsCalculated = Me.flxIsCalculated
        lTINVArticlePriceInfoStruct.flxMinimumOrderQuantity = Me.flxMinimumOrderQuantity
        lTINVArticlePriceInfoStruct.flxMultiply = Me.flxMultiply
        ' The Guid is written with its default ToString, which is the hyphenated 36-character form
        ' without braces.
        lTINVArticlePriceInfoStruct.flxPromoCode = Me.flxPromoUID.ToString()
        lTINVArticlePriceInfoStruct.flxPromoPrice = Me.flxPromoPrice
        lTINVArticlePriceInfoStruct.flxPromoPriceInclVat = Me.flxPromoPriceInclVat
        lTINVArticlePriceInfoStruct.flxPromoMaxQuantity = Me.flxPromoMaxQuantity
        lTINVArticlePriceInfoStruct.flxScrapValue = Me.flxScrapValue
        lTINVArticlePriceInfoStruct.flxScrapValueInclVat = Me.flxScrapValueInclVat
        lTINVArticlePriceInfoStruct.flxTARTARTICStruct_V1 = Me.flxTARTArtic.FillStruct_V1
        lTINVArticlePriceInfoStruct.flxTGLBReturn = New TGLBReturnStruct()
        ' Uses the same sizing rule as FillStruct: the bound is Count - 1, and the array is empty
        ' when there are no alternatives.
        ReDim lTINVArticlePriceInfoStruct.flxTINVArticlePriceInfoAlternativesStructColl(Me.flxTINVArticlePriceInfoCollObsAlternatives.Count - 1)
        For lInd As Integer = 0 To Me.flxTINVArticlePriceInfoCollObsAlternatives.Count - 1
            lTINVArticlePriceInfoStruct.flxTINVArticlePriceInfoAlternativesStructColl(lInd) = Me.flxTINVArticlePriceInfoCollObsAlternatives.Item(lInd).FillCollItemStruct_V2()
        Next

        Return lTINVArticlePriceInfoStruct
    End Function

    ''' <summary>
    ''' Copies the same fields as FillStruct_V2 except the alternatives array, with the same guarded
    ''' image uri copy.
    ''' </summary>
    Public Function FillCollItemStruct_V2() As TINVArticlePriceInfoCollItemStruct_V2
        Dim lTINVArticlePriceInfoCollItemStruct As TINVArticlePriceInfoCollItemStruct_V2 = New TINVArticlePriceInfoCollItemStruct_V2(True)

        lTINVArticlePriceInfoCollItemStruct.flxArticleName = Me.flxArticleName
        lTINVArticlePriceInfoCollItemStruct.flxCalculatedPrice = Me.flxCalculatedPrice
        lTINVArticlePriceInfoCollItemStruct.flxCalculatedPriceInclVat = Me.flxCalculatedPriceInclVat
        lTINVArticlePriceInfoCollItemStruct.flxDiscount = Me.flxDiscount
        lTINVArticlePriceInfoCollItemStruct.flxGrossPrice = Me.flxGrossPrice
        lTINVArticlePriceInfoCollItemStruct.flxGrossPriceInclVat = Me.flxGrossPriceInclVat
        If Not Me.flxTARTArtic.ImageUri Is Nothing Then lTINVArticlePriceInfoCollItemStruct.flxImageUri = Me.flxTARTArtic.ImageUri.AbsoluteUri
        lTINVArticlePriceInfoCollItemStruct.flxIsCalculated = Me.flxIsCalculated
        lTINVArticlePriceInfoCollItemStruct.flxMinimumOrderQuantity = Me.flxMinimumOrderQuantity
        lTINVArticlePriceInfoCollItemStruct.flxMultiply = Me.flxMultiply
        lTINVArticlePriceInfoCollItemStruct.flxPromoCode = Me.flxPromoUID.ToString()
        lTINVArticlePriceInfoCollItemStruct.flxPromoMaxQuantity = Me.flxPromoMaxQuantity
        lTINVArticlePriceInfoCollItemStruct.flxPromoPrice = Me.flxPromoPrice
        lTINVArticlePriceInfoCollItemStruct.flxPromoPriceInclVat = Me.flxPromoPriceInclVat
        lTINVArticlePriceInfoCollItemStruct.flxScrapValue = Me.flxScrapValue
        lTINVArticlePriceInfoCollItemStruct.flxScrapValueInclVat = Me.flxScrapValueInclVat
        lTINVArticlePriceInfoCollItemStruct.flxTARTARTICStruct_V1 = Me.flxTARTArtic.FillStruct_V1
        lTINVArticlePriceInfoCollItemStruct.flxTGLBReturn = New TGLBReturnStruct()

        Return lTINVArticlePriceInfoCollItemStruct
    End Function

End Class
End Namespace
