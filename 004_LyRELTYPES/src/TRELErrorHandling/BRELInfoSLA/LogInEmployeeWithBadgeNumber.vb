' Holds the five keys for badge-based employee login: already logged in on another machine,
' unknown badge, unknown user, unknown scanner right file and unknown user id. ErrorDescription
' registers each under its braced GUID value, which must stay distinct from every other key it
' registers.
Namespace TRELErrorHandling.BRELInfoSLA
    Public Class LogInEmployeeWithBadgeNumber
        '{264CE520-2917-4860-97AC-871EFED0BC1C}
        Public Const LoggedInOnOtherMachine As String = "{264CE520-2917-4860-97AC-871EFED0BC1C}"

        '{48A424F4-64E5-4576-A720-93C97DFBF4F7}
        Public Const UnknownBadge As String = "{48A424F4-64E5-4576-A720-93C97DFBF4F7}"

        '{6FC5B940-7BD5-4231-A462-EE2A130AD917}
        Public Const UnknownUser As String = "{6FC5B940-7BD5-4231-A462-EE2A130AD917}"

        '{C80E60E9-57DE-4F82-8784-14333F3BFB67}
        Public Const UnknownScannerRightFile As String = "{C80E60E9-57DE-4F82-8784-14333F3BFB67}"

        '{C0458AB8-952E-43AF-B7D3-BA16C187AEAC}
        Public Const UnknownUserId As String = "{C0458AB8-952E-43AF-B7D3-BA16C187AEAC}"


    End Class
End Namespace
