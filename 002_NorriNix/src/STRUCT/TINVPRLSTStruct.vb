Imports LyGLB_TYPES.STRUCT

Namespace STRUCT
    ''' <summary>
    ''' TINVPRLSTStruct, pricelist structure
    ''' </summary>
    <Serializable>
    Public Structure TINVPRLSTStruct

        Public TGLBReturn As TGLBReturnStruct

    End Structure
End Namespace
