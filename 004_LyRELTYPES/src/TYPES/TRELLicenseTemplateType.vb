Imports LyGLB_TYPES

Namespace TYPES
    ''' <summary>
    ''' One licence template, the item of TRELLicenseTemplateCollObsType.
    ''' </summary>
    Public Class TRELLicenseTemplateType
        Inherits GLBTypeBase

    End Class
End Namespace
