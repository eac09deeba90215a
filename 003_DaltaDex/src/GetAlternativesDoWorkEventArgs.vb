Imports System.Collections.ObjectModel

''' <summary>
''' Argument of BackgroundWorkerGetAlternatives: the articles to look up alternatives for and the
''' language of their descriptions.
''' </summary>
Public Class GetAlternativesDoWorkEventArgs

    Private pvArticleNames As New ObservableCollection(Of String)
    Private pvLanguage As String

    Public Property ArticleNames As ObservableCollection(Of String)
        Get
            Return pvArticleNames
        End Get
        Set(value As ObservableCollection(Of String))
            pvArticleNames = value
        End Set
    End Property

    ''' <summary>
    ''' Two-letter ISO language name.
    ''' </summary>
    Public Property Language As String
        Get
            Return pvLanguage
        End Get
        Set(value As String)
            pvLanguage = value
        End Set
    End Property

End Class
