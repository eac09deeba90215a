' Holds the three account login keys, for an account not yet activated, a blocked account and a
' wrong email and password pair, and ErrorDescription registers each of them.
Namespace TRELErrorHandling.BRELInfoSLA
    Public Class LogInWithAccount
        '(437E761C-2193-49C0-BBCA-D7FD16F67FFD)
        Public Const AccountNotActivated As String = "{437E761C-2193-49C0-BBCA-D7FD16F67FFD}"

        '(24652E97-C71C-46F6-8246-433CFBF2DCE9)
        Public Const AccountBlocked As String = "{24652E97-C71C-46F6-8246-433CFBF2DCE9}"

        '(7E6C701B-7A46-4C40-BB70-10F37A832A40)
        Public Const AccountPasswordIncorrect As String = "{7E6C701B-7A46-4C40-BB70-10F37A832A40}"
    End Class
End Namespace
