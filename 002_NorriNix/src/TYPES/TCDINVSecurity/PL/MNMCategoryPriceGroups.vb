' Holds the open and edit permission keys for category price groups; TINVSecurityDescriptionType
' registers the same literal values.
Namespace TYPES.TCDINVSecurity.PL
Public Class MNMCategoryPriceGroups

    Public Const CanOpen As String = "{9E6831DD-A4E4-4B93-84BB-FE69AAA3561B}"
    Public Const CanEdit As String = "{D5145816-EAAE-4FB9-BED5-E4559CB9DBBE}"

End Class
End Namespace
