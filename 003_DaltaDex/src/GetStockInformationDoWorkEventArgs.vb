Imports System.Collections.ObjectModel

''' <summary>
''' The articles whose stock is looked up (PBLMainExt.GetStockInformation) and their article
''' category.
''' </summary>
Public Class GetStockInformationDoWorkEventArgs

    ''' <summary>
    ''' Starts as an empty collection, so RunWorkerCompleted can Add names to a new instance
    ''' straight away. Assigning the property replaces the whole collection, and assigning Nothing
    ''' makes those Add calls throw.
    ''' </summary>
    Private pvArticleNames As New ObservableCollection(Of String)
    Private pvArticleCategoryId As Long

    Public Property ArticleNames As ObservableCollection(Of String)
        Get
            Return pvArticleNames
        End Get
        Set(value As ObservableCollection(Of String))
            pvArticleNames = value
        End Set
    End Property

    Public Property ArticleCategoryId As Long
        Get
            Return pvArticleCategoryId
        End Get
        Set(value As Long)
            pvArticleCategoryId = value
        End Set
    End Property

End Class
