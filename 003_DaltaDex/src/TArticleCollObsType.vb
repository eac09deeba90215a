Imports System.Collections.ObjectModel

''' <summary>
''' Observable list of articles (the alternatives of an article).
''' </summary>
<Serializable()>
Public Class TArticleCollObsType
    Inherits ObservableCollection(Of TArticleType)

    Public Sub New()
    End Sub

    Public Sub New(ByVal pCollection As IEnumerable(Of TArticleType))
        MyBase.New(pCollection)
    End Sub

    ''' <summary>
    ''' A new list holding a DeepClone of each article.
    ''' </summary>
    Public Overridable Function DeepClone() As TArticleCollObsType
        Dim RetVal As New TArticleCollObsType
        For Each lTArticle As TArticleType In Me
            RetVal.Add(lTArticle.DeepClone)
        Next
        Return RetVal
    End Function

End Class
