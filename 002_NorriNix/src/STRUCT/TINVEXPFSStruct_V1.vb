' Serializable value record tying an article brand short code and version to a pricing group,
' region, state, currency code, category and customer, plus a return slot.
Imports LyGLB_TYPES.STRUCT

Namespace STRUCT
    ''' <summary>
    ''' TINVEXPFSStruct_V1, header to articles structure
    ''' </summary>
    <Serializable>
    Public Structure TINVEXPFSStruct_V1

#Region "PRIVATE AND PUBLIC MEMBERS OF THE TYPE STUCTURE"

        Public TGLBReturn As TGLBReturnStruct

        Public Property fldArtBrandShortCode() As String

        Public Property fldVersion() As Int32

        Public Property fldTBL_INVPRGRP_ID() As Int64

        Public Property fldRegionCode() As String

        ''' <summary>
        ''' The Int16 state and the Int32 version both default to 0 in a new record.
        ''' </summary>
        Public Property fldState() As Int16

        Public Property fldTBL_CURCD00() As String

        Public Property fldCategoryId() As Int64

        Public Property fldCustomerId() As Int64

        Public Property fldDummy04() As String

#End Region

    End Structure
End Namespace
