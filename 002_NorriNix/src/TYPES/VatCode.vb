' Bindable pair of a VAT code and its description, with each setter raising a change notice named
' after its property, and a plain collection class for lists of them.
Imports System.Collections.ObjectModel

Imports LyGLB_TYPES
Imports BriteVex.EXT
Imports BriteVex.LIB

Namespace TYPES
''' <summary>
''' 'VatCode' type
''' </summary>
Public Class VatCode
    Inherits GLBTypeBase

    Private pvVatCodeCd As String
    Private pvVatCodeDescription As String

    Public Property VatCodeCd() As String
        Get
            Return pvVatCodeCd
        End Get
        Set(value As String)
            pvVatCodeCd = value
            NotifyPropertyChanged("VatCodeCd")
        End Set
    End Property

    Public Property VatCodeDescription() As String
        Get
            Return pvVatCodeDescription
        End Get
        Set(value As String)
            pvVatCodeDescription = value
            NotifyPropertyChanged("VatCodeDescription")
        End Set
    End Property

    ''' <summary>
    ''' Leaves both strings empty rather than Nothing, so callers can read their Length without a
    ''' null check.
    ''' </summary>
    Public Overrides Sub Clear()
        VatCodeCd = String.Empty
        VatCodeDescription = String.Empty
    End Sub

End Class
''' <summary>
''' 'VatCodeColl' type
''' </summary>
Public Class VatCodeColl
    Inherits Collection(Of VatCode)
End Class
End Namespace
