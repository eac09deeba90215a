''' <summary>
''' An event about one article (the control asks for its image).
''' </summary>
Public Class TArticleEventArgs
    Inherits EventArgs

    Private pvTArticle As TArticleType
    Public Property TArticle As TArticleType
        Get
            Return pvTArticle
        End Get
        Set(value As TArticleType)
            pvTArticle = value
        End Set
    End Property

End Class
