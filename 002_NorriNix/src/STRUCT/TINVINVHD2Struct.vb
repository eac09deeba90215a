Imports LyGLB_TYPES.STRUCT

Namespace STRUCT
    ''' <summary>
    ''' TINVINVHD2Struct, invoice header structure
    ''' </summary>
    <Serializable>
    Public Structure TINVINVHD2Struct

#Region "PRIVATE AND PUBLIC MEMBERS OF THE TYPE STUCTURE"

        ''' <summary>
        ''' TGLBReturn is a public field, while every other member is a property. The structure is a
        ''' value type, so assigning it or passing it ByVal copies this field along with all the
        ''' properties.
        ''' </summary>
        Public TGLBReturn As TGLBReturnStruct

        ''' <summary>
        ''' The properties are auto-implemented and raise no change notification, unlike
        ''' TINVINVHD2Base. In a default instance every String is Nothing, not String.Empty; numbers
        ''' are 0 and Dates are Date.MinValue.
        ''' </summary>
        Public Property fldInvoiceId() As Int64

        Public Property fldInvoiceNr() As String

        Public Property fldTBL_INVTY00() As Int64

        Public Property fldRELCustPointerTable() As String

        Public Property fldRELCustPointerCd() As String

        Public Property fldRELCustPointerId() As Int64

        Public Property fldTBL_INVST00() As Int64

        Public Property fldTotalExclVat() As Decimal

        Public Property fldTotalInclVat() As Decimal

        Public Property fldTotalDiscount() As Decimal

        Public Property fldTotalVat() As Decimal

        Public Property fldInvoiceDate() As Date

        Public Property fldPaymentDate() As Date

        Public Property fldExpireDate() As Date

        Public Property fldExported() As Boolean

        Public Property fldExportId() As Int64

        Public Property fldExportDateTime() As Date

        Public Property fldPaymentType() As String

        Public Property fldPaymentNotice() As String

        Public Property fldTransactionType() As String

        Public Property fldCurrency() As String

        Public Property fldTBL_CATEG_ID() As Int64

        Public Property fldFlagSet1() As Int64

        ''' <summary>
        ''' Each auto-property keeps its value in a hidden field named after it with a leading
        ''' underscore. Renaming a property therefore also renames what field-based serialization of
        ''' this Serializable structure writes.
        ''' </summary>
        Public Property fldDummy_92() As String

#End Region
    End Structure
End Namespace
