Namespace TYPES
    ''' <summary>
    ''' File-copy data kept with a downloaded price list.
    ''' </summary>
    <Serializable()>
    Public Class TBASFileCopyType

        Public Sub New()
        End Sub

    End Class
End Namespace
