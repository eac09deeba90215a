Imports LyGLB_TYPES.STRUCT

Namespace STRUCT.TYPES
    ''' <summary>
    ''' TINVArticlePriceInfoStruct, price information of one article with its alternatives
    ''' </summary>
    <Serializable>
    Public Structure TINVArticlePriceInfoStruct

        Public flxArticleName As String
        Public flxCalculatedPrice As Decimal
        Public flxCalculatedPriceInclVat As Decimal
        Public flxDiscount As Decimal
        Public flxGrossPrice As Decimal
        Public flxGrossPriceInclVat As Decimal
        Public flxIsCalculated As Boolean
        Public flxMinimumOrderQuantity As Decimal
        Public flxMultiply As Boolean
        Public flxScrapValue As Decimal
        Public flxScrapValueInclVat As Decimal
        Public flxTARTARTICStruct_V1 As BriteVex.STRUCT.TARTARTICStruct_V1
        Public flxTGLBReturn As TGLBReturnStruct
        Public flxTINVArticlePriceInfoAlternativesStructColl() As TINVArticlePriceInfoCollItemStruct

        ''' <summary>
        ''' With pInitialize True, texts start empty, arrays empty and the nested structures new;
        ''' numbers start at 0 either way.
        ''' </summary>
        Public Sub New(ByVal pInitialize As Boolean)
            If pInitialize Then
                flxArticleName = String.Empty
                flxTARTARTICStruct_V1 = New BriteVex.STRUCT.TARTARTICStruct_V1()
                flxTGLBReturn = New TGLBReturnStruct()
                flxTINVArticlePriceInfoAlternativesStructColl = New TINVArticlePriceInfoCollItemStruct() {}
            End If
        End Sub

    End Structure

    ''' <summary>
    ''' TINVArticlePriceInfoCollItemStruct, price information of one alternative article
    ''' </summary>
    <Serializable>
    Public Structure TINVArticlePriceInfoCollItemStruct

        Public flxArticleName As String
        Public flxCalculatedPrice As Decimal
        Public flxCalculatedPriceInclVat As Decimal
        Public flxDiscount As Decimal
        Public flxGrossPrice As Decimal
        Public flxGrossPriceInclVat As Decimal
        Public flxIsCalculated As Boolean
        Public flxMinimumOrderQuantity As Decimal
        Public flxMultiply As Boolean
        Public flxScrapValue As Decimal
        Public flxScrapValueInclVat As Decimal
        Public flxTARTARTICStruct_V1 As BriteVex.STRUCT.TARTARTICStruct_V1
        Public flxTGLBReturn As TGLBReturnStruct

        ''' <summary>
        ''' With pInitialize True, texts start empty, arrays empty and the nested structures new;
        ''' numbers start at 0 either way.
        ''' </summary>
        Public Sub New(ByVal pInitialize As Boolean)
            If pInitialize Then
                flxArticleName = String.Empty
                flxTARTARTICStruct_V1 = New BriteVex.STRUCT.TARTARTICStruct_V1()
                flxTGLBReturn = New TGLBReturnStruct()
            End If
        End Sub

    End Structure

    ''' <summary>
    ''' TINVArticlePriceInfoStruct_V2, price information of one article with image, promotion and alternatives
    ''' </summary>
    <Serializable>
    Public Structure TINVArticlePriceInfoStruct_V2

        Public flxArticleName As String
        Public flxCalculatedPrice As Decimal
        Public flxCalculatedPriceInclVat As Decimal
        Public flxDiscount As Decimal
        Public flxGrossPrice As Decimal
        Public flxGrossPriceInclVat As Decimal
        Public flxIsCalculated As Boolean
        Public flxMinimumOrderQuantity As Decimal
        Public flxMultiply As Boolean
        Public flxScrapValue As Decimal
        Public flxScrapValueInclVat As Decimal
        Public flxTARTARTICStruct_V1 As BriteVex.STRUCT.TARTARTICStruct_V1
        Public flxTGLBReturn As TGLBReturnStruct
        Public flxImageUri As String
        Public flxPromoCode As String
        Public flxPromoPrice As Decimal
        Public flxPromoPriceInclVat As Decimal
        Public flxPromoMaxQuantity As Decimal
        Public flxTINVArticlePriceInfoAlternativesStructColl() As TINVArticlePriceInfoCollItemStruct_V2

        ''' <summary>
        ''' With pInitialize True, texts start empty, arrays empty and the nested structures new;
        ''' numbers start at 0 either way.
        ''' </summary>
        Public Sub New(ByVal pInitialize As Boolean)
            If pInitialize Then
                flxArticleName = String.Empty
                flxTARTARTICStruct_V1 = New BriteVex.STRUCT.TARTARTICStruct_V1()
                flxTGLBReturn = New TGLBReturnStruct()
                flxImageUri = String.Empty
                flxPromoCode = String.Empty
                flxTINVArticlePriceInfoAlternativesStructColl = New TINVArticlePriceInfoCollItemStruct_V2() {}
            End If
        End Sub

    End Structure

    ''' <summary>
    ''' TINVArticlePriceInfoCollItemStruct_V2, price information of one alternative article with image and promotion
    ''' </summary>
    <Serializable>
    Public Structure TINVArticlePriceInfoCollItemStruct_V2

        Public flxArticleName As String
        Public flxCalculatedPrice As Decimal
        Public flxCalculatedPriceInclVat As Decimal
        Public flxDiscount As Decimal
        Public flxGrossPrice As Decimal
        Public flxGrossPriceInclVat As Decimal
        Public flxIsCalculated As Boolean
        Public flxMinimumOrderQuantity As Decimal
        Public flxMultiply As Boolean
        Public flxScrapValue As Decimal
        Public flxScrapValueInclVat As Decimal
        Public flxTARTARTICStruct_V1 As BriteVex.STRUCT.TARTARTICStruct_V1
        Public flxTGLBReturn As TGLBReturnStruct
        Public flxImageUri As String
        Public flxPromoCode As String
        Public flxPromoPrice As Decimal
        Public flxPromoPriceInclVat As Decimal
        Public flxPromoMaxQuantity As Decimal

        ''' <summary>
        ''' With pInitialize True, texts start empty, arrays empty and the nested structures new;
        ''' numbers start at 0 either way.
        ''' </summary>
        Public Sub New(ByVal pInitialize As Boolean)
            If pInitialize Then
                flxArticleName = String.Empty
                flxTARTARTICStruct_V1 = New BriteVex.STRUCT.TARTARTICStruct_V1()
                flxTGLBReturn = New TGLBReturnStruct()
                flxImageUri = String.Empty
                flxPromoCode = String.Empty
            End If
        End Sub

    End Structure

    ''' <summary>
    ''' TINVArticlePriceInfoCollStruct, price information of several articles
    ''' </summary>
    <Serializable>
    Public Structure TINVArticlePriceInfoCollStruct

        Public flxAlternativesRequestUid As String
        Public flxTGLBReturn As TGLBReturnStruct
        Public flxTINVArticlePriceInfoStructColl() As TINVArticlePriceInfoStruct

        ''' <summary>
        ''' With pInitialize True, texts start empty, arrays empty and the nested structures new;
        ''' numbers start at 0 either way.
        ''' </summary>
        Public Sub New(ByVal pInitialize As Boolean)
            If pInitialize Then
                flxAlternativesRequestUid = String.Empty
                flxTGLBReturn = New TGLBReturnStruct()
                flxTINVArticlePriceInfoStructColl = New TINVArticlePriceInfoStruct() {}
            End If
        End Sub

    End Structure

    ''' <summary>
    ''' TINVArticlePriceInfoCollStruct_V2, price information of several articles, V2 form
    ''' </summary>
    <Serializable>
    Public Structure TINVArticlePriceInfoCollStruct_V2

        Public flxAlternativesRequestUid As String
        Public flxTGLBReturn As TGLBReturnStruct
        Public flxTINVArticlePriceInfoStructColl() As TINVArticlePriceInfoStruct_V2

        ''' <summary>
        ''' With pInitialize True, texts start empty, arrays empty and the nested structures new;
        ''' numbers start at 0 either way.
        ''' </summary>
        Public Sub New(ByVal pInitialize As Boolean)
            If pInitialize Then
                flxAlternativesRequestUid = String.Empty
                flxTGLBReturn = New TGLBReturnStruct()
                flxTINVArticlePriceInfoStructColl = New TINVArticlePriceInfoStruct_V2() {}
            End If
        End Sub

    End Structure

    ''' <summary>
    ''' TBINVPricingGroupInfoSLTStruct_V1, price of one article in its pricing group
    ''' </summary>
    <Serializable>
    Public Structure TBINVPricingGroupInfoSLTStruct_V1

        Public ArticleInput As String
        Public Brand As String
        Public CalculatedPrice As Decimal
        Public CalculatedPriceInclVat As Decimal
        Public Discount As Decimal
        Public GrossPrice As Decimal
        Public GrossPriceInclVat As Decimal
        Public TARTARTICStruct As BriteVex.STRUCT.TARTARTICStruct
        Public TGLBReturn As TGLBReturnStruct

    End Structure
End Namespace
