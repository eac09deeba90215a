' Holds three shared keys for the relation component: an unreachable Thrift endpoint, a missing
' batch template and no printer found. They are the only keys ErrorDescription registers through
' the base AddErrorInfo method.
Namespace TRELErrorHandling.BRELMNMRelationSLE
    Public Class Common
        '(129F6478-3D21-4968-88E2-5BB51BDB91AF)
        Public Const ThriftEndpointDown As String = "{129F6478-3D21-4968-88E2-5BB51BDB91AF}"

        '(6339F43B-9797-421F-878E-113FBCA794F8)
        Public Const NoExistingBatchTemplate As String = "{6339F43B-9797-421F-878E-113FBCA794F8}"

        '(74E83CFD-316E-4718-82CF-813F19AF2913)
        Public Const NoPrinterFound As String = "{74E83CFD-316E-4718-82CF-813F19AF2913}"

    End Class
End Namespace
