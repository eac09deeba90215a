' Holds article price entries in a plain Collection along with an alternatives request uid. Unlike
' the observable variant, setting the uid raises no change notification and there is no struct
' conversion.
Option Strict Off
Option Explicit On
Imports System.Collections.ObjectModel
Namespace TYPES
<Serializable()> _
Public Class TINVArticlePriceInfoCollType : Inherits Collection(Of TINVArticlePriceInfoType)

    Private pvAlternativesRequestUid As String
    Public Property AlternativesRequestUid() As String
        Get
            Return pvAlternativesRequestUid
        End Get
        Set(value As String)
            pvAlternativesRequestUid = value
        End Set
    End Property

End Class
End Namespace
