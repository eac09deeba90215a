' Holds the four password-rule keys: missing, too short, no special character and no number
' character. Each value is the GUID in the comment above it wrapped in braces, and
' ErrorDescription registers all four.
Namespace TRELErrorHandling.BRELInfoSLA
    Public Class ValidatePassword
        '766F67FE-4BFB-4A9B-B94B-A3C08C89FF3A
        Public Const PasswordMissing As String = "{766F67FE-4BFB-4A9B-B94B-A3C08C89FF3A}"

        '92F7CAA7-0041-4EC4-8DF1-811F2A7DED67
        Public Const PasswordToShort As String = "{92F7CAA7-0041-4EC4-8DF1-811F2A7DED67}"

        '15958416-D88E-4251-8089-B29383F889B3
        Public Const PasswordNoSpecialCharacter As String = "{15958416-D88E-4251-8089-B29383F889B3}"

        '{6DA3E770-9DF6-40EC-AD6C-1493757184DB}
        Public Const PasswordNoNumberCharacter As String = "{6DA3E770-9DF6-40EC-AD6C-1493757184DB}"
    End Class
End Namespace
