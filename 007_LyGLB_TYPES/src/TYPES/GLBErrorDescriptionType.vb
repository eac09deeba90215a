Namespace TYPES
    ''' <summary>
    ''' Error catalogue: the entries a module registers, by error code. A module inherits this and
    ''' registers its entries in its constructor.
    ''' </summary>
    Public Class GLBErrorDescriptionType

        Private pvErrorHandlerDict As New Dictionary(Of String, GLBErrorInfoType)

        ''' <summary>
        ''' The entries by error code. Adding a code that is already registered throws.
        ''' </summary>
        Public ReadOnly Property ErrorHandlerDict() As Dictionary(Of String, GLBErrorInfoType)
            Get
                Return pvErrorHandlerDict
            End Get
        End Property

        ''' <summary>
        ''' Registers the entry under its error code.
        ''' </summary>
        Public Sub AddErrorInfo(ByVal pErrorCode As String, ByVal pErrorInfo As GLBErrorInfoType)
            pvErrorHandlerDict.Add(pErrorCode, pErrorInfo)
        End Sub

    End Class
End Namespace
