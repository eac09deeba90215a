' Adds a nested delegate type for parameterless Sub methods to this partial class.
Partial Public Class PBLMainExt
    Inherits PBLMainBase

    Public Delegate Sub AddArticlesFromInformexDelegate()

End Class
