Imports System.ComponentModel
Imports System.Runtime.CompilerServices

''' <summary>
''' Base of the bindable DaltaDex types: change notification, and Clear, which each type overrides
''' to set its defaults.
''' </summary>
<Serializable()>
Public MustInherit Class TBaseType
    Implements INotifyPropertyChanged

    <NonSerialized()>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises PropertyChanged; without a name it raises it for the calling property.
    ''' </summary>
    Public Sub NotifyPropertyChanged(<CallerMemberName()> Optional ByVal pPropertyName As String = "")
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(pPropertyName))
    End Sub

    Public Overridable Sub Clear()
    End Sub

End Class
