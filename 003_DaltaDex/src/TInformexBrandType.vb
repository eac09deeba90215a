Option Compare Text

Imports System.Collections.ObjectModel
Imports System.ComponentModel

''' <summary>
''' A make of the Informex list/mmt reply, with its models.
''' </summary>
Public Class TInformexBrandType
    Implements INotifyPropertyChanged

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private pvName As String
    Private pvCode As String
    Private pvManufacturerCode As String
    Private pvModels As List(Of TInformexModelType)

    Public Property Name As String
        Get
            Return pvName
        End Get
        Set(value As String)
            pvName = value
            NotifyPropertyChanged("Name")
        End Set
    End Property

    ''' <summary>
    ''' The code that goes into the mmt/{brand}/{model} search.
    ''' </summary>
    Public Property Code As String
        Get
            Return pvCode
        End Get
        Set(value As String)
            pvCode = value
            NotifyPropertyChanged("Code")
        End Set
    End Property

    ''' <summary>
    ''' Matched with the ShortCode of the active INFORMEX transcodes.
    ''' </summary>
    Public Property ManufacturerCode As String
        Get
            Return pvManufacturerCode
        End Get
        Set(value As String)
            pvManufacturerCode = value
            NotifyPropertyChanged("ManufacturerCode")
        End Set
    End Property

    Public Property Models As List(Of TInformexModelType)
        Get
            Return pvModels
        End Get
        Set(value As List(Of TInformexModelType))
            pvModels = value
            NotifyPropertyChanged("Models")
        End Set
    End Property

    ''' <summary>
    ''' True when both have the same name, case-insensitive.
    ''' </summary>
    Public Function IsEqual(pTInformexBrand As TInformexBrandType) As Boolean
        Return Name = pTInformexBrand.Name
    End Function

    Public Sub NotifyPropertyChanged(pPropertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(pPropertyName))
    End Sub

End Class

''' <summary>
''' Observable collection of Informex makes.
''' </summary>
Public Class TInformexBrandCollObsType
    Inherits ObservableCollection(Of TInformexBrandType)
End Class
