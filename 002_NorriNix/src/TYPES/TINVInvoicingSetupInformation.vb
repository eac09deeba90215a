' Holds invoicing setup values: a currency, invoicing mode flags, an expiry date, and a VAT code
' with its percentage. Each sits behind a property that notifies on set. Clear puts them back to
' empty, False, Date.MinValue and zero.
Option Strict Off
Option Explicit On
Namespace TYPES
Public Class TINVInvoicingSetupInformation 
    Inherits LyGLB_TYPES.GLBTypeBase

    Private pvCurrency As String
    Public Property Currency() As String
        Get
            Return pvCurrency
        End Get
        Set(ByVal Value As String)
            pvCurrency = Value
            MyBase.NotifyPropertyChanged("Currency")
        End Set
    End Property

    Private pvInvoiceCollection As Decimal
    Public Property InvoiceCollection() As Boolean
        Get
            Return pvInvoiceCollection
        End Get
        Set(ByVal Value As Boolean)
            pvInvoiceCollection = Value
            MyBase.NotifyPropertyChanged("InvoiceCollection")
        End Set
    End Property

    Private pvInvoiceExpireDate As Date
    Public Property InvoiceExpireDate() As Date
        Get
            Return pvInvoiceExpireDate
        End Get
        Set(ByVal Value As Date)
            pvInvoiceExpireDate = Value
            MyBase.NotifyPropertyChanged("InvoiceExpireDate")
        End Set
    End Property

    ''' <summary>
    ''' InvoicePerColli and InvoicePerOrder are separate flags, and nothing here stops both from
    ''' being True. Code that reads them must decide which one wins.
    ''' </summary>
    Private pvInvoicePerColli As Boolean
    Public Property InvoicePerColli() As Boolean
        Get
            Return pvInvoicePerColli
        End Get
        Set(ByVal Value As Boolean)
            pvInvoicePerColli = Value
            MyBase.NotifyPropertyChanged("InvoicePerColli")
        End Set
    End Property

    Private pvInvoicePerOrder As Boolean
    Public Property InvoicePerOrder() As Boolean
        Get
            Return pvInvoicePerOrder
        End Get
        Set(ByVal Value As Boolean)
            pvInvoicePerOrder = Value
            MyBase.NotifyPropertyChanged("InvoicePerOrder")
        End Set
    End Property

    Private pvVATCode As String
    Public Property VATCode() As String
        Get
            Return pvVATCode
        End Get
        Set(ByVal Value As String)
            pvVATCode = Value
            MyBase.NotifyPropertyChanged("VATCode")
        End Set
    End Property

    ''' <summary>
    ''' VATPercentage is stored as given with no range check, and nothing here fixes whether a rate
    ''' is written as 21 or as 0.21. Callers must agree on the scale.
    ''' </summary>
    Private pvVATPercentage As Decimal
    Public Property VATPercentage() As Decimal
        Get
            Return pvVATPercentage
        End Get
        Set(ByVal Value As Decimal)
            pvVATPercentage = Value
            MyBase.NotifyPropertyChanged("VATPercentage")
        End Set
    End Property

    Public Overrides Sub Clear()
        Currency = String.Empty
        InvoiceCollection = False
        ' Date is a value type, so it cannot hold Nothing here; Date.MinValue is the reset value.
        ' Callers testing for an unset expiry must compare against it.
        InvoiceExpireDate = Date.MinValue
        InvoicePerColli = False
        InvoicePerOrder = False
        VATCode = String.Empty
        VATPercentage = Decimal.Zero
    End Sub

End Class
End Namespace
