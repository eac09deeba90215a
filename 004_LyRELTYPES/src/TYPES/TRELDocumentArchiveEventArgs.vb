' Event arguments that pass one TRELDOCARExt object to handlers through Source.
Imports LyREL_TYPES.TYPES
Imports LyREL_TYPES.TABLES
Namespace TYPES
    Public Class TRELDocumentArchiveEventArgs
        Inherits EventArgs
        Property Source As LyREL_TYPES.EXT.TRELDOCARExt

    End Class

End Namespace
