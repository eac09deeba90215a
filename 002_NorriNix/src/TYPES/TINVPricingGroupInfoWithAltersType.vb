' Bindable grouping of one article name, its main pricing result and an observable collection of
' alternative pricing results, and each setter raises a change notice. An observable collection
' class lists these groupings for binding.
Imports System.Collections.ObjectModel

Imports LyGLB_TYPES
Imports BriteVex.EXT
Imports BriteVex.LIB

Namespace TYPES
''' <summary>
''' 'TINVPricingGroupInfoWithAltersType' type
''' </summary>
Public Class TINVPricingGroupInfoWithAltersType
    Inherits GLBTypeBase

    Private pvflxArticleName As String
    Private pvflxTINVPricingGroupInfo As TINVPricingGroupInfoType
    Private pvflxTINVPricingGroupInfoCollObsAlternatives As TINVPricingGroupInfoCollObsType

    Public Property flxArticleName() As String
        Get
            Return pvflxArticleName
        End Get
        Set(value As String)
            pvflxArticleName = value
            NotifyPropertyChanged("flxArticleName")
        End Set
    End Property

    Public Property flxTINVPricingGroupInfo() As TINVPricingGroupInfoType
        Get
            Return pvflxTINVPricingGroupInfo
        End Get
        Set(value As TINVPricingGroupInfoType)
            pvflxTINVPricingGroupInfo = value
            NotifyPropertyChanged("flxTINVPricingGroupInfo")
        End Set
    End Property

    ''' <summary>
    ''' Swapping the whole collection raises a notice for this property, while adding or removing
    ''' alternatives raises only the collection's own events.
    ''' </summary>
    Public Property flxTINVPricingGroupInfoCollObsAlternatives() As TINVPricingGroupInfoCollObsType
        Get
            Return pvflxTINVPricingGroupInfoCollObsAlternatives
        End Get
        Set(value As TINVPricingGroupInfoCollObsType)
            pvflxTINVPricingGroupInfoCollObsAlternatives = value
            NotifyPropertyChanged("flxTINVPricingGroupInfoCollObsAlternatives")
        End Set
    End Property

    ''' <summary>
    ''' Replaces the main result and the alternatives with new empty instances instead of clearing
    ''' them. References held elsewhere to the old ones keep their contents, and both properties are
    ''' non-Nothing afterwards.
    ''' </summary>
    Public Overrides Sub Clear()
        flxArticleName = String.Empty
        flxTINVPricingGroupInfo = New TINVPricingGroupInfoType
        flxTINVPricingGroupInfoCollObsAlternatives = New TINVPricingGroupInfoCollObsType
    End Sub

End Class

''' <summary>
''' 'TINVPricingGroupInfoWithAltersCollObsType' observable collection of type TINVPricingGroupInfoWithAlters
''' </summary>
<Serializable>
Public Class TINVPricingGroupInfoWithAltersCollObsType
    Inherits ObservableCollection(Of TINVPricingGroupInfoWithAltersType)
End Class
End Namespace
