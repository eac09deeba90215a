' Holds one key, which ErrorDescription registers for when no customer is found for a given UID.
Namespace TRELErrorHandling.BRELInfoSLA
    Public Class GetCompanyOfPRPRelationUId
        '(39850A0F-931B-40B1-AEC9-2229C1DDCA9B) 
        Public Const NoCustomerFound As String = "{39850A0F-931B-40B1-AEC9-2229C1DDCA9B}"
    End Class
End Namespace
