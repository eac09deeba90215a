Imports LyGLB_TYPES.STRUCT
Imports LyBAS_TYPES.STRUCT.TYPES
Imports LyBAS_TYPES.TYPES

Namespace STRUCT.EXT
    ''' <summary>
    ''' TINVPRLSTStructExt, extended structure for the pricelist type
    ''' </summary>
    Public Structure TINVPRLSTStructExt
        ''' <summary>
        ''' The whole structure, with its return status and file-copy data, is copied on assignment.
        ''' </summary>
        Public TGLBReturn As TGLBReturnStruct
        Public TINVPRLSTStruct As NorriNix.STRUCT.TINVPRLSTStruct
        Public Property TFileCopyStruct As TFileCopyStruct

    End Structure
End Namespace
