Imports System.ComponentModel

Namespace ENUMS
    ''' <summary>
    ''' Status of an invoice (table INVST00); the description is the text shown for it.
    ''' </summary>
    Public Enum TINVInvoiceStateEnum As Int64
        <Description("Draft")> Draft = 0
        <Description("Final")> Final = 1
        <Description("Paid")> Paid = 2
        <Description("Cancelled")> Cancelled = 3
    End Enum

    ''' <summary>
    ''' Type of an invoice document (table INVTY00); the description is the text shown for it.
    ''' </summary>
    Public Enum InvoiceTypeEnum As Int64
        <Description("Invoice")> Invoice = 0
        <Description("Credit note")> CreditNote = 1
        <Description("Pro forma")> Proforma = 2
    End Enum

    ''' <summary>
    ''' Text of an enumeration value: its Description attribute, else its name, else (a value the
    ''' enumeration does not name) the number.
    ''' </summary>
    Public Class EnumHelper

        Public Shared Function GetEnumDescription(ByVal pValue As [Enum]) As String
            Dim lFieldInfo As Reflection.FieldInfo = pValue.GetType().GetField(pValue.ToString())
            If lFieldInfo Is Nothing Then Return pValue.ToString()
            Dim lAttributes() As DescriptionAttribute = CType(lFieldInfo.GetCustomAttributes(GetType(DescriptionAttribute), False), DescriptionAttribute())
            If lAttributes.Length > 0 Then Return lAttributes(0).Description
            Return pValue.ToString()
        End Function

    End Class
End Namespace
