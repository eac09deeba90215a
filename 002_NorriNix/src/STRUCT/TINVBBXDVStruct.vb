' Serializable value record carrying a brand with pricing-group, category, customer and blackbox
' Ids, plus a return slot.
Imports LyGLB_TYPES.STRUCT

Namespace STRUCT
    ''' <summary>
    ''' TINVBBXDVStruct, blackbox derived structure
    ''' </summary>
    <Serializable>
    Public Structure TINVBBXDVStruct

#Region "PRIVATE AND PUBLIC MEMBERS OF THE TYPE STUCTURE"

        Public TGLBReturn As TGLBReturnStruct

        ''' <summary>
        ''' No constructor exists, so unset strings stay Nothing and Int64 Ids stay 0.
        ''' </summary>
        Public Property fldBrand() As String

        Public Property fldINVPRGRP_ID() As Int64

        Public Property fldCategoryId() As Int64

        Public Property fldCustomerId() As Int64

        Public Property fldBlackboxId() As Int64

        Public Property fldDummy_50() As String

#End Region
    End Structure
End Namespace
