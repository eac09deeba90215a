Option Compare Text

Imports System.ComponentModel

''' <summary>
''' A model of an Informex make.
''' </summary>
Public Class TInformexModelType
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Each setter below raises this with its property's name, so a bound view refreshes when Name
    ''' or Code changes, even when the new value equals the old one.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private pvName As String
    Private pvCode As String

    Public Property Name As String
        Get
            Return pvName
        End Get
        Set(value As String)
            pvName = value
            ' The literal must match the property name exactly, or bindings on Name will not
            ' update.
            NotifyPropertyChanged("Name")
        End Set
    End Property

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
    ''' True when both have the same name, case-insensitive.
    ''' </summary>
    Public Function IsEqual(pTInformexModel As TInformexModelType) As Boolean
        ' Option Compare Text makes this comparison case-insensitive, so "Golf" equals "GOLF";
        ' Code is ignored, and a Nothing argument throws.
        Return Name = pTInformexModel.Name
    End Function

    Public Sub NotifyPropertyChanged(pPropertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(pPropertyName))
    End Sub

End Class
