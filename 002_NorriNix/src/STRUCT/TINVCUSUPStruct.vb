' Serializable value record linking a customer-side pointer (table, code, Id) and a brand to a
' matching supplier-side pointer, with a flag set and a return slot.
Imports LyGLB_TYPES.STRUCT

Namespace STRUCT
    ''' <summary>
    ''' TINVCUSUPStruct, customer supplier structure
    ''' </summary>
    <Serializable>
    Public Structure TINVCUSUPStruct

#Region "PRIVATE AND PUBLIC MEMBERS OF THE TYPE STUCTURE"

        Public TGLBReturn As TGLBReturnStruct

        Public Property fldPointerTable() As String

        Public Property fldPointerCd() As String

        ''' <summary>
        ''' Defaults to 0 when the record is created without assignment, as does the supplier Id.
        ''' </summary>
        Public Property fldPointerId() As Int64

        Public Property fldBrand() As String

        Public Property fldSupplierPointerTable() As String

        Public Property fldSupplierPointerCd() As String

        Public Property fldSupplierPointerId() As Int64

        Public Property fldFlagset1() As Int16

        Public Property fldDummy18() As String

#End Region
    End Structure
End Namespace
