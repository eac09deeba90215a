Imports System.ComponentModel

''' <summary>
''' Common base of the bound record types: change notification for screens, a Clear that each type
''' overrides to reset its own values, and a Description that a type may override.
''' XmlSerializer needs the public parameterless constructor.
''' </summary>
<Serializable()>
Public MustInherit Class GLBTypeBase
    Implements INotifyPropertyChanged

    <NonSerialized()>
    Private pvPropertyChangedHandler As PropertyChangedEventHandler

    Private pvDescription As String

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Raised by NotifyPropertyChanged with the name of the property that changed.
    ''' </summary>
    Public Custom Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        AddHandler(value As PropertyChangedEventHandler)
            pvPropertyChangedHandler = CType([Delegate].Combine(pvPropertyChangedHandler, value), PropertyChangedEventHandler)
        End AddHandler
        RemoveHandler(value As PropertyChangedEventHandler)
            pvPropertyChangedHandler = CType([Delegate].Remove(pvPropertyChangedHandler, value), PropertyChangedEventHandler)
        End RemoveHandler
        RaiseEvent(sender As Object, e As PropertyChangedEventArgs)
            If pvPropertyChangedHandler IsNot Nothing Then pvPropertyChangedHandler.Invoke(sender, e)
        End RaiseEvent
    End Event

    Public Overridable Property Description() As String
        Get
            Return pvDescription
        End Get
        Set(ByVal value As String)
            pvDescription = value
            NotifyPropertyChanged("Description")
        End Set
    End Property

    ''' <summary>
    ''' Resets the record; the base holds nothing else to reset.
    ''' </summary>
    Public Overridable Sub Clear()
    End Sub

    ''' <summary>
    ''' Tells bound screens that the property with this exact name changed.
    ''' </summary>
    Protected Sub NotifyPropertyChanged(ByVal pPropertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(pPropertyName))
    End Sub

End Class
