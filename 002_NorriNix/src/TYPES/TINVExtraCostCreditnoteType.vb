' Holds one extra cost line for a credit note: an article description, article name, amount and
' comment, each set through a notifying property. Clear resets all four to empty strings and zero
' through the properties, so each reset raises its own change notification.
Option Strict Off
Option Explicit On
Namespace TYPES
Public Class TINVExtraCostCreditNoteType 
    Inherits LyGLB_TYPES.GLBTypeBase

    Private pvflxArticleDescription As String
    Public Property flxArticleDescription() As String
        Get
            Return pvflxArticleDescription
        End Get
        Set(ByVal Value As String)
            pvflxArticleDescription = Value
            MyBase.NotifyPropertyChanged("flxArticleDescription")
        End Set
    End Property
    Private pvflxArtName As String
    Public Property flxArtName() As String
        Get
            Return pvflxArtName
        End Get
        Set(ByVal Value As String)
            pvflxArtName = Value
            MyBase.NotifyPropertyChanged("flxArtName")
        End Set
    End Property

    ''' <summary>
    ''' ExtraCost is a Decimal stored as given, with no sign or range check, so any sign convention
    ''' for credits is up to the caller.
    ''' </summary>
    Private pvflxExtraCost As Decimal
    Public Property flxExtraCost() As Decimal
        Get
            Return pvflxExtraCost
        End Get
        Set(ByVal Value As Decimal)
            pvflxExtraCost = Value
            MyBase.NotifyPropertyChanged("flxExtraCost")
        End Set
    End Property

    Private pvflxComment As String
    Public Property flxComment() As String
        Get
            Return pvflxComment
        End Get
        Set(ByVal Value As String)
            pvflxComment = Value
            MyBase.NotifyPropertyChanged("flxComment")
        End Set
    End Property

    Public Overrides Sub Clear()
        Me.flxArticleDescription = String.Empty
        Me.flxArtName = String.Empty
        Me.flxExtraCost = Decimal.Zero
        Me.flxComment = String.Empty
    End Sub

End Class
End Namespace
