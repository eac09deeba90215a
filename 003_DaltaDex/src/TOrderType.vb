''' <summary>
''' One order of the customer as the order overview shows it.
''' </summary>
<Serializable()>
Public Class TOrderType
    Inherits TBaseType

#Region "Fields"
    Private pvOrderId As Long
    Private pvSalesCategoryId As Long
    Private pvReference As String
    Private pvWACSReference As String
    Private pvOrderStatus As TORDOrderStateEnum
    Private pvCreationDate As Date
    Private pvCurrency As String
    Private pvOrderLines As TOrderLineCollObsType
#End Region

#Region "Properties"
    Public Property OrderId As Long
        Get
            Return pvOrderId
        End Get
        Set(value As Long)
            pvOrderId = value
            NotifyPropertyChanged("OrderId")
        End Set
    End Property

    ''' <summary>
    ''' Sales category the order was booked in.
    ''' </summary>
    Public Property SalesCategoryId As Long
        Get
            Return pvSalesCategoryId
        End Get
        Set(value As Long)
            pvSalesCategoryId = value
            NotifyPropertyChanged("SalesCategoryId")
        End Set
    End Property

    ''' <summary>
    ''' The customer's reference of the order (the cart's reference).
    ''' </summary>
    Public Property Reference As String
        Get
            Return pvReference
        End Get
        Set(value As String)
            pvReference = value
            NotifyPropertyChanged("Reference")
        End Set
    End Property

    Public Property WACSReference As String
        Get
            Return pvWACSReference
        End Get
        Set(value As String)
            pvWACSReference = value
            NotifyPropertyChanged("WACSReference")
        End Set
    End Property

    Public Property OrderStatus As TORDOrderStateEnum
        Get
            Return pvOrderStatus
        End Get
        Set(value As TORDOrderStateEnum)
            pvOrderStatus = value
            NotifyPropertyChanged("OrderStatus")
        End Set
    End Property

    Public Property CreationDate As Date
        Get
            Return pvCreationDate
        End Get
        Set(value As Date)
            pvCreationDate = value
            NotifyPropertyChanged("CreationDate")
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

    ''' <summary>
    ''' The order's lines; filled by GetCompleteOrderAndDetailInformation.
    ''' </summary>
    Public Property OrderLines As TOrderLineCollObsType
        Get
            Return pvOrderLines
        End Get
        Set(value As TOrderLineCollObsType)
            pvOrderLines = value
            NotifyPropertyChanged("OrderLines")
        End Set
    End Property
#End Region

End Class

''' <summary>
''' State of an order as the back end stores it (TORDORDERStruct.FldTBL_ORDSTATE). Only the
''' numeric value is known to this program.
''' </summary>
Public Enum TORDOrderStateEnum
    Unknown = 0
End Enum

''' <summary>
''' Orders shown in the order overview.
''' </summary>
Public Class TOrderCollObsType
    Inherits System.Collections.ObjectModel.ObservableCollection(Of TOrderType)

    Public Sub New()
    End Sub

    Public Sub New(ByVal pCollection As IEnumerable(Of TOrderType))
        MyBase.New(pCollection)
    End Sub

End Class
