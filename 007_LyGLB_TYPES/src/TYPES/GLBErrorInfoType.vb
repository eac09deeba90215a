Namespace TYPES
    ''' <summary>
    ''' One entry of an error catalogue: the text shown for an error code and the help that goes
    ''' with it.
    ''' </summary>
    <Serializable()>
    Public Class GLBErrorInfoType

        Private pvErrorDescription As String
        Private pvHelp As String

        Public Property ErrorDescription() As String
            Get
                Return pvErrorDescription
            End Get
            Set(ByVal value As String)
                pvErrorDescription = value
            End Set
        End Property

        Public Property Help() As String
            Get
                Return pvHelp
            End Get
            Set(ByVal value As String)
                pvHelp = value
            End Set
        End Property

    End Class
End Namespace
