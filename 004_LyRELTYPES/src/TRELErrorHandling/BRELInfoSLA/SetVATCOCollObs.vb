' Holds one key, which ErrorDescription registers for when one of the VAT codes fails.
Namespace TRELErrorHandling.BRELInfoSLA
    Public Class SetVATCOCollObs
        '(5895B370-28B7-4F12-BE7E-1DE1A3DBB0CA)
        Public Const VATCodeFailed As String = "{5895B370-28B7-4F12-BE7E-1DE1A3DBB0CA}"

    End Class
End Namespace
