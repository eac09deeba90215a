' Serializable value record of a blackbox header: an Int64 Id, a description and an endpoint
' string, with a return slot kept as a public field.
Imports LyGLB_TYPES.STRUCT

Namespace STRUCT
    ''' <summary>
    ''' TINVBBXHDStruct, blackbox header structure
    ''' </summary>
    <Serializable>
    Public Structure TINVBBXHDStruct

#Region "PRIVATE AND PUBLIC MEMBERS OF THE TYPE STUCTURE"

        Public TGLBReturn As TGLBReturnStruct

        Public Property fldId() As Int64

        Public Property fldDescription() As String

        Public Property fldEndpoint() As String

        Public Property fldDummy_50() As String

#End Region

    End Structure
End Namespace
