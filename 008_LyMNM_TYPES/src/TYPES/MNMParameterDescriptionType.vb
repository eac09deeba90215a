Namespace TYPES
    ''' <summary>
    ''' The parameters a module registers, by key, and the domain they belong to. A module inherits
    ''' this and registers its parameters in its constructor.
    ''' </summary>
    Public Class MNMParameterDescriptionType

        Private pvDomainInfo As New MNMDomainInfoType
        Private pvParameterInfoDict As New Dictionary(Of String, MNMParameterInfoType)

        Public ReadOnly Property DomainInfo() As MNMDomainInfoType
            Get
                Return pvDomainInfo
            End Get
        End Property

        ''' <summary>
        ''' The registered parameters by key. Registering a key twice throws.
        ''' </summary>
        Public ReadOnly Property ParameterInfoDict() As Dictionary(Of String, MNMParameterInfoType)
            Get
                Return pvParameterInfoDict
            End Get
        End Property

        Public Sub AddParameterInfo(ByVal pKeyUid As String, ByVal pParameterInfo As MNMParameterInfoType)
            pvParameterInfoDict.Add(pKeyUid, pParameterInfo)
        End Sub

    End Class

    ''' <summary>
    ''' The domain a module's parameters are registered in.
    ''' </summary>
    Public Class MNMDomainInfoType

        Private pvDomainUid As String = String.Empty

        Public Property DomainUid() As String
            Get
                Return pvDomainUid
            End Get
            Set(ByVal value As String)
                pvDomainUid = value
            End Set
        End Property

    End Class
End Namespace
