Imports LyGLB_TYPES

Namespace TYPES
    ''' <summary>
    ''' One right of a module: its code, title and description, the key it is checked by, and its
    ''' id.
    ''' </summary>
    Public Class MNMSecurityInfoType
        Inherits GLBTypeBase

        ''' <summary>
        ''' Clear is not overridden, so the base Clear keeps these values. The strings start as
        ''' Nothing and RightId starts as 0.
        ''' </summary>
        Private pvRightCd As String
        Private pvKeyDescription As String
        Private pvKeyTitle As String
        ''' <summary>
        ''' AddSecurityInfo gets its key as a separate argument and neither fills in nor checks this
        ''' field, so the two keys agree only if the module sets both.
        ''' </summary>
        Private pvKeyUid As String
        Private pvRightId As Int32

        Public Property RightCd() As String
            Get
                Return pvRightCd
            End Get
            Set(ByVal value As String)
                pvRightCd = value
                ' As in each setter here, the name passed must match the property name exactly for
                ' bound screens to refresh. The event is raised even when the value is unchanged.
                NotifyPropertyChanged("RightCd")
            End Set
        End Property

        Public Property KeyDescription() As String
            Get
                Return pvKeyDescription
            End Get
            Set(ByVal value As String)
                pvKeyDescription = value
                NotifyPropertyChanged("KeyDescription")
            End Set
        End Property

        Public Property KeyTitle() As String
            Get
                Return pvKeyTitle
            End Get
            Set(ByVal value As String)
                pvKeyTitle = value
                NotifyPropertyChanged("KeyTitle")
            End Set
        End Property

        Public Property KeyUid() As String
            Get
                Return pvKeyUid
            End Get
            Set(ByVal value As String)
                pvKeyUid = value
                NotifyPropertyChanged("KeyUid")
            End Set
        End Property

        ''' <summary>
        ''' An Int32 with no range check, so negative values are stored as given.
        ''' </summary>
        Public Property RightId() As Int32
            Get
                Return pvRightId
            End Get
            Set(ByVal value As Int32)
                pvRightId = value
                NotifyPropertyChanged("RightId")
            End Set
        End Property

    End Class
End Namespace
