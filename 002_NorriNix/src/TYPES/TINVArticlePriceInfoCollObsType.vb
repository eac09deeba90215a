' Provides an observable list of article price entries that can be turned into a flat struct for
' transport, in a V1 or a V2 shape. Each conversion copies the request uid and creates a fresh
' return struct. It then converts every item in list order by calling that item's matching
' FillStruct or FillStruct_V2.
Option Strict Off
Option Explicit On
Imports System.Collections.ObjectModel
Imports NorriNix.STRUCT.TYPES
Namespace TYPES
<Serializable()> _
Public Class TINVArticlePriceInfoCollObsType : Inherits ObservableCollection(Of TINVArticlePriceInfoType)
    Private pvflxAlternativesRequestUid As String
    Public Property flxAlternativesRequestUid() As String
        Get
            Return pvflxAlternativesRequestUid
        End Get
        Set(ByVal Value As String)
            pvflxAlternativesRequestUid = Value
            ' The event is raised by hand because ObservableCollection only reports changes to its
            ' own Count and indexer, not to properties added in a subclass.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("flxAlternativesRequestUid"))
        End Set
    End Property

    Public Function FillStruct() As TINVArticlePriceInfoCollStruct
        Dim lTINVArticlePriceInfoCollStruct As TINVArticlePriceInfoCollStruct = New TINVArticlePriceInfoCollStruct(True)

        lTINVArticlePriceInfoCollStruct.flxAlternativesRequestUid = Me.flxAlternativesRequestUid
        lTINVArticlePriceInfoCollStruct.flxTGLBReturn = New LyGLB_TYPES.STRUCT.TGLBReturnStruct()
        ' When the list is empty the upper bound is -1, which gives a zero-length array and skips
        ' the loop. The struct therefore never carries Nothing for this array.
        ReDim lTINVArticlePriceInfoCollStruct.flxTINVArticlePriceInfoStructColl(Me.Items.Count - 1)
        For lInd As Integer = 0 To Me.Items.Count - 1
            lTINVArticlePriceInfoCollStruct.flxTINVArticlePriceInfoStructColl(lInd) = Me.Items(lInd).FillStruct()
        Next

        Return lTINVArticlePriceInfoCollStruct
    End Function

    Public Function FillStruct_V2() As TINVArticlePriceInfoCollStruct_V2
        Dim lTINVArticlePriceInfoCollStruct As TINVArticlePriceInfoCollStruct_V2 = New TINVArticlePriceInfoCollStruct_V2(True)

        lTINVArticlePriceInfoCollStruct.flxAlternativesRequestUid = Me.flxAlternativesRequestUid
        lTINVArticlePriceInfoCollStruct.flxTGLBReturn = New LyGLB_TYPES.STRUCT.TGLBReturnStruct()
        ReDim lTINVArticlePriceInfoCollStruct.flxTINVArticlePriceInfoStructColl(Me.Items.Count - 1)
        For lInd As Integer = 0 To Me.Items.Count - 1
            lTINVArticlePriceInfoCollStruct.flxTINVArticlePriceInfoStructColl(lInd) = Me.Items(lInd).FillStruct_V2()
        Next

        Return lTINVArticlePriceInfoCollStruct
    End Function

End Class
End Namespace
