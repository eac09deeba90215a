' Holds the two keys for setting a password by token: the two password values differ, or the token
' is missing or invalid; ErrorDescription registers both.
Namespace TRELErrorHandling.BRELInfoSLA
    Public Class UpdatePasswordByToken
        '(CB09CCBB-F322-40D0-8582-7E9E0F4B35AB)
        Public Const PasswordMismatch As String = "{CB09CCBB-F322-40D0-8582-7E9E0F4B35AB}"

        '(8E4DD550-58B1-4BF5-AA89-0158A5118B03)
        Public Const TokenMissingInvalid As String = "{8E4DD550-58B1-4BF5-AA89-0158A5118B03}"

    End Class
End Namespace
