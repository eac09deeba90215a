' Bindable model of one pricelist endpoint, holding its Int64 Id, the endpoint text and an
' observable list of brand strings. Each setter raises a change notice through the base class. A
' plain collection class and an observable one hold lists of these endpoints for code or for data
' binding.
Imports System.Collections.ObjectModel

Imports LyGLB_TYPES
Imports BriteVex.LIB

Namespace TYPES
''' <summary>
''' 'TINVPricelistEndpointType' type
''' </summary>
Public Class TINVPricelistEndpointType
    Inherits GLBTypeBase

    Private pvflxBrandCollObs As ObservableCollection(Of String)

    Private pvflxEndpointId As Int64
    Private pvflxEndpoint As String

    ''' <summary>
    ''' Assigning a new collection notifies listeners of this property, but edits inside the list
    ''' raise only the collection's own events.
    ''' </summary>
    Public Property flxBrandCollObs() As ObservableCollection(Of String)
        Get
            Return pvflxBrandCollObs
        End Get
        Set(value As ObservableCollection(Of String))
            pvflxBrandCollObs = value
            NotifyPropertyChanged("flxBrandCollObs")
        End Set
    End Property

    Public Property flxEndpoint() As String
        Get
            Return pvflxEndpoint
        End Get
        Set(value As String)
            pvflxEndpoint = value
            NotifyPropertyChanged("flxEndpoint")
        End Set
    End Property

    Public Property flxEndpointId() As Int64
        Get
            Return pvflxEndpointId
        End Get
        Set(value As Int64)
            pvflxEndpointId = value
            NotifyPropertyChanged("flxEndpointId")
        End Set
    End Property

    ''' <summary>
    ''' Puts in a fresh empty brand list rather than emptying the old one, so holders of the
    ''' previous list keep its items. Assigning Nothing makes the Id 0.
    ''' </summary>
    Public Overrides Sub Clear()
        flxBrandCollObs = New ObservableCollection(Of String)
        flxEndpoint = String.Empty
        flxEndpointId = Nothing
    End Sub

End Class

''' <summary>
''' 'TINVPricelistEndpointCollType' collection of pricelist types
''' </summary>
<Serializable>
Public Class TINVPricelistEndpointCollType
    Inherits Collection(Of TINVPricelistEndpointType)
End Class

''' <summary>
''' 'TINVPricelistEndpointCollObsType' observable collection of pricelist types
''' </summary>
<Serializable>
Public Class TINVPricelistEndpointCollObsType
    Inherits ObservableCollection(Of TINVPricelistEndpointType)
End Class
End Namespace
