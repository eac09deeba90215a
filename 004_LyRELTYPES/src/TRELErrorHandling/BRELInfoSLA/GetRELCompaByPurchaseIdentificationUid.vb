' Holds one key, which ErrorDescription registers for when more than one customer matches an
' identification UID.
Namespace TRELErrorHandling.BRELInfoSLA
    Public Class GetRELCompaByPurchaseIdentificationUid
        '(EE17DF23-902C-48E8-83C7-589987B73085)
        Public Const MultipleCustomersFound As String = "{EE17DF23-902C-48E8-83C7-589987B73085}"

    End Class
End Namespace
