''' <summary>
''' A part the user picked in the Informex webpad (result/references).
''' </summary>
Public Class TInformexArticleType

    ''' <summary>
    ''' The part number, searched for in the own article list.
    ''' </summary>
    Public Property ArticleCode As String

End Class
