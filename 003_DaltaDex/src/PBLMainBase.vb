Imports System.ComponentModel

''' <summary>
''' Base of the main window's view-model (PBLMainExt): property change notification, the common
''' return codes and the members that PBLMainExt declares again with Shadows.
''' </summary>
Public Class PBLMainBase
    Implements INotifyPropertyChanged

#Region "Constants"
    ''' <summary>
    ''' Return code of a method that succeeded.
    ''' </summary>
    Public Const ERR_OK As Short = 0

    ''' <summary>
    ''' Return code of a method that failed.
    ''' </summary>
    Public Const ERR_NOK As Short = -1

    ''' <summary>
    ''' Return code of a method the user stopped with a Cancel button.
    ''' </summary>
    Public Const ERR_CancelButtonPressed As Short = -2

    ''' <summary>
    ''' Value of a location string before any step has set it.
    ''' </summary>
    Public Const LY_NOTINIT_STRING As String = "?.?"
#End Region

#Region "Events"
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
#End Region

#Region "Construction"
    Public Sub New()
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Tells the bindings that the property pPropertyName changed.
    ''' </summary>
    Public Sub NotifyPropertyChanged(pPropertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(pPropertyName))
    End Sub

    ''' <summary>
    ''' Creates a shopping cart; PBLMainExt shadows it with the cart dialog.
    ''' </summary>
    Public Function CreateShoppingCart() As Short
        Return ERR_NOK
    End Function

    ''' <summary>
    ''' Chooses the shopping cart to activate; PBLMainExt shadows it with the cart dialog.
    ''' </summary>
    Public Function SelectShoppingCartToActivate() As Short
        Return ERR_NOK
    End Function
#End Region

End Class
