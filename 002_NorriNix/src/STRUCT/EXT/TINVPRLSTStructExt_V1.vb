Imports LyGLB_TYPES.STRUCT
Imports LyBAS_TYPES.TYPES
Imports LyBAS_TYPES.STRUCT.TYPES

Namespace STRUCT.EXT
    ''' <summary>
    ''' TINVPRLSTStructExt_V1, extended structure for the pricelist type
    ''' </summary>
    Public Structure TINVPRLSTStructExt_V1
        ''' <summary>
        ''' The whole structure, with its return status, is copied on every assignment.
        ''' </summary>
        Public TGLBReturn As TGLBReturnStruct
        Public TINVPRLSTStruct_V1 as NorriNix.STRUCT.TINVPRLSTStruct_V1
        Public Property TFileCopyStruct As TFileCopyStruct
    End Structure
End Namespace
