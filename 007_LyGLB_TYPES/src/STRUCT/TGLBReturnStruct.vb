Namespace STRUCT
    ''' <summary>
    ''' TGLBReturnStruct, return status carried by the transfer structures: a code and its message.
    ''' A new instance holds code 0 and no message.
    ''' </summary>
    <Serializable>
    Public Structure TGLBReturnStruct

        Public ReturnCode As Int16

        Public Message As String

    End Structure
End Namespace
