Imports LyGLB_TYPES
Imports LyGLB_TYPES.ENUMS
Imports LyMNM_TYPES.ENUMS

Namespace TYPES
    ''' <summary>
    ''' One parameter of a module: its code, how it is edited, its texts, the key it is stored under,
    ''' its data type, and its value and default (Boolean, String or number, as DataType says). The
    ''' description is the base Description.
    ''' </summary>
    Public Class MNMParameterInfoType
        Inherits GLBTypeBase

        ''' <summary>
        ''' Clear is not overridden, so the base Clear leaves all of these fields as they are. A new
        ''' instance starts with Nothing strings, False flags and the first member of each
        ''' enumeration, which is ParameterType_Bln and eDataType_Boolean.
        ''' </summary>
        Private pvParameterCd As String
        Private pvParameterType As TMNMParameterTypeEnum
        ''' <summary>
        ''' Set per parameter. AddParameterInfo does not copy the description's DomainInfo.DomainUid
        ''' into it, so the two match only if the module assigns both.
        ''' </summary>
        Private pvDomainUid As String
        Private pvTitle As String
        Private pvSyntax As String
        Private pvGroupName As String
        ''' <summary>
        ''' AddParameterInfo takes its key as a separate argument and neither sets nor checks this
        ''' field, so a parameter registered under one key can report another here.
        ''' </summary>
        Private pvKeyUid As String
        ''' <summary>
        ''' Nothing here ties this flag to Value, and assigning Value leaves it unchanged.
        ''' </summary>
        Private pvHasCustomValue As Boolean
        Private pvIsReserved As Boolean
        Private pvIsHidden As Boolean
        Private pvDataType As GLBDataTypeEnum
        ''' <summary>
        ''' Value and DefaultValue accept any object with no check against DataType. A number keeps
        ''' the boxed type it was assigned with (a boxed Integer 5 and a boxed Int64 5 are not
        ''' Equal), so a reader should convert it rather than cast it to one fixed type.
        ''' </summary>
        Private pvValue As Object
        Private pvDefaultValue As Object
        Private pvHelpLocation As String

        Public Property ParameterCd() As String
            Get
                Return pvParameterCd
            End Get
            Set(ByVal value As String)
                pvParameterCd = value
                ' Every setter here raises PropertyChanged with its own property's name, even when
                ' the new value equals the old one. The string must stay equal to the property
                ' name, or bound screens stop refreshing that field.
                NotifyPropertyChanged("ParameterCd")
            End Set
        End Property

        Public Property ParameterType() As TMNMParameterTypeEnum
            Get
                Return pvParameterType
            End Get
            Set(ByVal value As TMNMParameterTypeEnum)
                pvParameterType = value
                NotifyPropertyChanged("ParameterType")
            End Set
        End Property

        Public Property DomainUid() As String
            Get
                Return pvDomainUid
            End Get
            Set(ByVal value As String)
                pvDomainUid = value
                NotifyPropertyChanged("DomainUid")
            End Set
        End Property

        Public Property Title() As String
            Get
                Return pvTitle
            End Get
            Set(ByVal value As String)
                pvTitle = value
                NotifyPropertyChanged("Title")
            End Set
        End Property

        Public Property Syntax() As String
            Get
                Return pvSyntax
            End Get
            Set(ByVal value As String)
                pvSyntax = value
                NotifyPropertyChanged("Syntax")
            End Set
        End Property

        Public Property GroupName() As String
            Get
                Return pvGroupName
            End Get
            Set(ByVal value As String)
                pvGroupName = value
                NotifyPropertyChanged("GroupName")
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

        Public Property HasCustomValue() As Boolean
            Get
                Return pvHasCustomValue
            End Get
            Set(ByVal value As Boolean)
                pvHasCustomValue = value
                NotifyPropertyChanged("HasCustomValue")
            End Set
        End Property

        Public Property IsReserved() As Boolean
            Get
                Return pvIsReserved
            End Get
            Set(ByVal value As Boolean)
                pvIsReserved = value
                NotifyPropertyChanged("IsReserved")
            End Set
        End Property

        Public Property IsHidden() As Boolean
            Get
                Return pvIsHidden
            End Get
            Set(ByVal value As Boolean)
                pvIsHidden = value
                NotifyPropertyChanged("IsHidden")
            End Set
        End Property

        ''' <summary>
        ''' DataType only describes Value and DefaultValue, and changing it converts neither of
        ''' them.
        ''' </summary>
        Public Property DataType() As GLBDataTypeEnum
            Get
                Return pvDataType
            End Get
            Set(ByVal value As GLBDataTypeEnum)
                pvDataType = value
                NotifyPropertyChanged("DataType")
            End Set
        End Property

        ''' <summary>
        ''' Returns the stored object as it is, which is Nothing until assigned. DefaultValue is not
        ''' used as a fallback.
        ''' </summary>
        Public Property Value() As Object
            Get
                Return pvValue
            End Get
            Set(ByVal value As Object)
                pvValue = value
                NotifyPropertyChanged("Value")
            End Set
        End Property

        ''' <summary>
        ''' Kept apart from Value, so setting it changes neither Value nor HasCustomValue.
        ''' </summary>
        Public Property DefaultValue() As Object
            Get
                Return pvDefaultValue
            End Get
            Set(ByVal value As Object)
                pvDefaultValue = value
                NotifyPropertyChanged("DefaultValue")
            End Set
        End Property

        Public Property HelpLocation() As String
            Get
                Return pvHelpLocation
            End Get
            Set(ByVal value As String)
                pvHelpLocation = value
                NotifyPropertyChanged("HelpLocation")
            End Set
        End Property

    End Class
End Namespace
