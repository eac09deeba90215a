' Subclasses MNMCategoryDescriptionType without adding members. Its constructor body is empty.
Imports LyMNM_TYPES.TYPES

Namespace TYPES


  Public Class TRELCategoryDescriptionType
    Inherits MNMCategoryDescriptionType


    Sub New()

    End Sub

  End Class

End Namespace
