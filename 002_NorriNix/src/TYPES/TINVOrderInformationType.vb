' Holds order details: a relation info object, customer id, tag, VAT type and VAT code, each
' behind a property that notifies on set.
Option Strict Off
Option Explicit On
Namespace TYPES
Public Class TINVOrderInformationType 
    Inherits LyGLB_TYPES.GLBTypeBase

    ''' <summary>
    ''' The relation info is held by reference. Assigning it notifies, but later changes made inside
    ''' that object are not reported as a change of this property.
    ''' </summary>
    Private pvTRELRelationInfoType As LyREL_TYPES.TYPES.TRELRelationInfoType
    Public Property TRELRelationInfoType() As LyREL_TYPES.TYPES.TRELRelationInfoType
        Get
            Return pvTRELRelationInfoType
        End Get
        Set(ByVal Value As LyREL_TYPES.TYPES.TRELRelationInfoType)
            pvTRELRelationInfoType = Value
            MyBase.NotifyPropertyChanged("TRELRelationInfoType")
        End Set
    End Property

    Private pvCustomerId As String
    Public Property CustomerId() As String
        Get
            Return pvCustomerId
        End Get
        Set(ByVal Value As String)
            pvCustomerId = Value
            MyBase.NotifyPropertyChanged("CustomerId")
        End Set
    End Property

    Private pvTag As String
    Public Property Tag() As String
        Get
            Return pvTag
        End Get
        Set(ByVal Value As String)
            pvTag = Value
            MyBase.NotifyPropertyChanged("Tag")
        End Set
    End Property

    Private pvVATType As String
    Public Property VATType() As String
        Get
            Return pvVATType
        End Get
        Set(ByVal Value As String)
            pvVATType = Value
            MyBase.NotifyPropertyChanged("VATType")
        End Set
    End Property

    Private pvVATCode As String
    Public Property VATCode() As String
        Get
            Return pvVATCode
        End Get
        Set(ByVal Value As String)
            pvVATCode = Value
            MyBase.NotifyPropertyChanged("VATCode")
        End Set
    End Property

    ''' <summary>
    ''' Clear gives TRELRelationInfoType a new instance instead of Nothing, so code reading its
    ''' members after a reset does not hit a null reference. The strings reset to empty.
    ''' </summary>
    Public Overrides Sub Clear()
        CustomerId = String.Empty
        Tag = String.Empty
        TRELRelationInfoType = New LyREL_TYPES.TYPES.TRELRelationInfoType()
        VATCode = String.Empty
        VATType = String.Empty
    End Sub

End Class
End Namespace
