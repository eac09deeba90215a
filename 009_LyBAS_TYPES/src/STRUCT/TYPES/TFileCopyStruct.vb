Imports LyGLB_TYPES.STRUCT

Namespace STRUCT.TYPES
    ''' <summary>
    ''' TFileCopyStruct, file-copy structure carried next to a price list structure
    ''' </summary>
    <Serializable>
    Public Structure TFileCopyStruct

        Public TGLBReturn As TGLBReturnStruct

    End Structure
End Namespace
