Imports System.Collections.ObjectModel
Imports LyGLB_TYPES

Namespace EXT
    ''' <summary>
    ''' A price list of one brand, as kept in the list of downloaded price lists.
    ''' </summary>
    <Serializable()>
    Public Class TINVPRLSTExt
        Inherits GLBTypeBase

        Private pvfldBrand As String

        Public Sub New()
        End Sub

        Public Property fldBrand() As String
            Get
                Return pvfldBrand
            End Get
            Set(ByVal value As String)
                pvfldBrand = value
                NotifyPropertyChanged("fldBrand")
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Observable list of price lists.
    ''' </summary>
    <Serializable()>
    Public Class TINVPRLSTCollObsExt
        Inherits ObservableCollection(Of TINVPRLSTExt)
    End Class

    ''' <summary>
    ''' Observable list of blackbox derived records (price list endpoints per brand).
    ''' </summary>
    <Serializable()>
    Public Class TINVBBXDVCollObsExt
        Inherits ObservableCollection(Of NorriNix.STRUCT.TINVBBXDVStruct)

        Public Sub New()
        End Sub

    End Class
End Namespace
