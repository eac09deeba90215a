''' <summary>
''' One line of an order with its status at the supplier.
''' </summary>
<Serializable()>
Public Class TOrderLineType
    Inherits TBaseType

#Region "Fields"
    Private pvOrderLineId As Integer
    Private pvArticleName As String
    ''' <summary>
    ''' Short holds at most 32767; comparing it with the Decimal in-handling and shipped quantities
    ''' widens it to Decimal.
    ''' </summary>
    Private pvQuantityOrdered As Short
    Private pvQuantityInHandling As Decimal
    Private pvQuantityShipped As Decimal
    Private pvGrossPrice As Decimal
    Private pvCalculatedPrice As Decimal
    ''' <summary>
    ''' Double, unlike the Decimal prices, so arithmetic that mixes the discount with a price gives
    ''' a Double.
    ''' </summary>
    Private pvDiscount As Double
    ''' <summary>
    ''' Clear is not overridden, so TBaseType's empty Clear leaves every field here as it is.
    ''' </summary>
    Private pvCurrency As String
#End Region

#Region "Properties"
    Public Property OrderLineId As Integer
        Get
            Return pvOrderLineId
        End Get
        Set(value As Integer)
            pvOrderLineId = value
            ' Each setter passes its own name as a literal rather than relying on
            ' CallerMemberName, and it notifies even when the value is unchanged; a literal that
            ' differs from the property name leaves bindings stale.
            NotifyPropertyChanged("OrderLineId")
        End Set
    End Property

    Public Property ArticleName As String
        Get
            Return pvArticleName
        End Get
        Set(value As String)
            pvArticleName = value
            NotifyPropertyChanged("ArticleName")
        End Set
    End Property

    Public Property QuantityOrdered As Short
        Get
            Return pvQuantityOrdered
        End Get
        Set(value As Short)
            pvQuantityOrdered = value
            NotifyPropertyChanged("QuantityOrdered")
        End Set
    End Property

    Public Property QuantityInHandling As Decimal
        Get
            Return pvQuantityInHandling
        End Get
        Set(value As Decimal)
            pvQuantityInHandling = value
            NotifyPropertyChanged("QuantityInHandling")
        End Set
    End Property

    Public Property QuantityShipped As Decimal
        Get
            Return pvQuantityShipped
        End Get
        Set(value As Decimal)
            pvQuantityShipped = value
            NotifyPropertyChanged("QuantityShipped")
        End Set
    End Property

    Public Property GrossPrice As Decimal
        Get
            Return pvGrossPrice
        End Get
        Set(value As Decimal)
            pvGrossPrice = value
            NotifyPropertyChanged("GrossPrice")
        End Set
    End Property

    ''' <summary>
    ''' Kept apart from GrossPrice, so the line shows both the gross price and the price after
    ''' calculation.
    ''' </summary>
    Public Property CalculatedPrice As Decimal
        Get
            Return pvCalculatedPrice
        End Get
        Set(value As Decimal)
            pvCalculatedPrice = value
            NotifyPropertyChanged("CalculatedPrice")
        End Set
    End Property

    Public Property Discount As Double
        Get
            Return pvDiscount
        End Get
        Set(value As Double)
            pvDiscount = value
            NotifyPropertyChanged("Discount")
        End Set
    End Property

    Public Property Currency As String
        Get
            Return pvCurrency
        End Get
        Set(value As String)
            pvCurrency = value
            NotifyPropertyChanged("Currency")
        End Set
    End Property
#End Region

End Class

''' <summary>
''' The lines of one order.
''' </summary>
Public Class TOrderLineCollObsType
    Inherits System.Collections.ObjectModel.ObservableCollection(Of TOrderLineType)

    ''' <summary>
    ''' Starts empty; TOrderType.OrderLines holds one list of this type for each order.
    ''' </summary>
    Public Sub New()
    End Sub

End Class
