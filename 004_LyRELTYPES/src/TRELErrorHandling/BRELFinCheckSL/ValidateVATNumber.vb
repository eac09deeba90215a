' Holds the three keys that ErrorDescription registers for VAT-number checking: the endpoint
' setting, a rejected number and a failed call, each value being its GUID wrapped in braces.
Namespace TRELErrorHandling.BRELFinCheckSL
    Public Class ValidateVATNumber
        '(626EDF7D-B40C-45DA-8EF3-31EB9F59265D)
        Public Const MissingOrInvalidEndpoint As String = "{626EDF7D-B40C-45DA-8EF3-31EB9F59265D}"

        '(7FAB7356-582E-4BDA-85B5-766D4A360991)
        Public Const VATNumberInvalid As String = "{7FAB7356-582E-4BDA-85B5-766D4A360991}"

        '(35E1CCD1-9679-4D5A-A6EF-47A525AF6335)
        Public Const CommunicationFault As String = "{35E1CCD1-9679-4D5A-A6EF-47A525AF6335}"
    End Class
End Namespace
