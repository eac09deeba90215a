Option Compare Text

Imports BriteVex.EXT
Imports Newtonsoft.Json

''' <summary>
''' A reply of the Informex parts API, read with Newtonsoft.Json (names match case-insensitively):
''' a header with status entries and a body whose members depend on the request (session/create:
''' SessionId with the vehicle's ManufacturerLabel and ModelLabel; webpad: Url; list/mmt:
''' Manufacturers; result/references: Parts). Body is Nothing when the API sends none.
''' </summary>
Public Class TInformexJsonResponseType

    Public Property Header As THeaderType

    Public Property Body As TBodyType

    ''' <summary>
    ''' The vehicle's make as a brand, for comparing with the brands of list/mmt by name.
    ''' </summary>
    <JsonIgnore>
    Public ReadOnly Property Brand As TInformexBrandType
        Get
            Return New TInformexBrandType With {.Name = Body.ManufacturerLabel}
        End Get
    End Property

    ''' <summary>
    ''' The vehicle's model, for comparing with a brand's models by name.
    ''' </summary>
    <JsonIgnore>
    Public ReadOnly Property InformexModel As TInformexModelType
        Get
            Return New TInformexModelType With {.Name = Body.ModelLabel}
        End Get
    End Property

    ''' <summary>
    ''' True when the transcode's name is the vehicle's make (case-insensitive), as
    ''' AddTShoppingCartItemCollObsFromInformex matches fldName with ManufacturerLabel.
    ''' </summary>
    Public Function TARTTransIsEqual(pTARTTrans As TARTTransType) As Boolean
        Return pTARTTrans.fldName = Body.ManufacturerLabel
    End Function

    Public Class THeaderType
        ''' <summary>
        ''' The status entries; the first one's Code.Name is "OK" or an error name such as
        ''' UNKNOWN_VEHICLE or PARTS_SELECTION_EMPTY.
        ''' </summary>
        Public Property Status As TStatusType()
    End Class

    Public Class TStatusType
        Public Property Code As TCodeType
    End Class

    Public Class TCodeType
        Public Property Name As String
    End Class

    Public Class TBodyType
        Public Property SessionId As String
        Public Property ManufacturerLabel As String
        Public Property ModelLabel As String
        Public Property Url As String
        Public Property Manufacturers As List(Of TInformexBrandType)
        Public Property Parts As List(Of TInformexArticleType)
    End Class

End Class
