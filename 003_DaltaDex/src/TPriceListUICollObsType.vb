Imports System.Collections.ObjectModel

''' <summary>
''' The price lists shown on the price-list page, one TPricelistInfoUIType each.
''' </summary>
Public Class TPriceListUICollObsType
    Inherits ObservableCollection(Of TPricelistInfoUIType)

    Public Sub New()
    End Sub

End Class
