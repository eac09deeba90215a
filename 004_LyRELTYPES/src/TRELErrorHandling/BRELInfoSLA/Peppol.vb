' Holds the four Peppol keys: no Peppol id, no VAT number, an id already assigned and a customer
' without Peppol support. ErrorDescription gives these literal English texts rather than resource
' strings.
Namespace TRELErrorHandling.BRELInfoSLA
    Public Class Peppol
        '(3359AEF8-34D4-4F86-ADCF-BEE086225F37)
        Public Const PeppolIdMissing As String = "{3359AEF8-34D4-4F86-ADCF-BEE086225F37}"

        '(74689C6A-A943-4CDA-B030-53F7F07FEA64)
        Public Const VATNumberMissing As String = "{74689C6A-A943-4CDA-B030-53F7F07FEA64}"

        '(69DCE068-64D0-41EF-84F8-D7DBA7444E9B)
        Public Const PeppolIdAssigned As String = "{69DCE068-64D0-41EF-84F8-D7DBA7444E9B}"

        '(ED92406D-AFFC-4E29-AA6F-E80F9EDEA3E5)
        Public Const PeppolNotSupported As String = "{ED92406D-AFFC-4E29-AA6F-E80F9EDEA3E5}"
    End Class
End Namespace
