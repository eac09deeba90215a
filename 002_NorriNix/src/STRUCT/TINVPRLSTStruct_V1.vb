Imports LyGLB_TYPES.STRUCT

Namespace STRUCT
    ''' <summary>
    ''' TINVPRLSTStruct_V1, pricelist structure, V1
    ''' </summary>
    <Serializable>
    Public Structure TINVPRLSTStruct_V1

        Public TGLBReturn As TGLBReturnStruct

    End Structure
End Namespace
