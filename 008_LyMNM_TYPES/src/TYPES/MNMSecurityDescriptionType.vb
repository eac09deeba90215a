Namespace TYPES
    ''' <summary>
    ''' The rights a module registers, by key. A module inherits this and registers its rights in
    ''' its constructor.
    ''' </summary>
    Public Class MNMSecurityDescriptionType

        Private pvSecurityInfoDict As New Dictionary(Of String, MNMSecurityInfoType)

        ''' <summary>
        ''' The registered rights by key. Registering a key twice throws.
        ''' </summary>
        Public ReadOnly Property SecurityInfoDict() As Dictionary(Of String, MNMSecurityInfoType)
            Get
                Return pvSecurityInfoDict
            End Get
        End Property

        Public Sub AddSecurityInfo(ByVal pKeyUid As String, ByVal pSecurityInfo As MNMSecurityInfoType)
            pvSecurityInfoDict.Add(pKeyUid, pSecurityInfo)
        End Sub

    End Class
End Namespace
