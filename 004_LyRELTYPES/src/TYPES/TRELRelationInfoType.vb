Imports System.Collections.ObjectModel
Imports LyGLB_TYPES
Imports LyBAS_TYPES.ENUMS

Namespace TYPES
    ''' <summary>
    ''' One relation as shown in a list: its pointer (table, code, id), name and address, VAT code,
    ''' search status and one extra property. The description is the base Description.
    ''' </summary>
    <Serializable()>
    Public Class TRELRelationInfoType
        Inherits GLBTypeBase

        ''' <summary>
        ''' Leaves every field at its default: strings are Nothing, the ids are 0, RelationObject is
        ''' Nothing and Status holds the enum value 0.
        ''' </summary>
        Public Sub New()
        End Sub

        Private pvAddressLine1 As String
        Private pvAddressLine2 As String
        Private pvAddressLine3 As String
        Private pvCityName As String
        Private pvComment As String
        Private pvCountryIsoCd As String
        Private pvCountryName As String
        Private pvExtraProperty1 As String
        ''' <summary>
        ''' Id, PointerId and the pointer table and code are independent values. Nothing in this
        ''' class ties one to another.
        ''' </summary>
        Private pvId As Int64
        Private pvName As String
        Private pvPointerCd As String
        Private pvPointerId As Int64
        Private pvPointerTableCd As String
        Private pvPostalCode As String
        Private pvPostBox As String
        ''' <summary>
        ''' Typed as Object, so it can hold anything. The class is Serializable, so binary
        ''' serialization fails unless the object stored here is serializable too.
        ''' </summary>
        Private pvRelationObject As Object
        Private pvState As String
        ''' <summary>
        ''' Typed with the enum as it is spelt, TBASSeachStatusEnum.
        ''' </summary>
        Private pvStatus As TBASSeachStatusEnum
        Private pvVatCode As String

        Public Property AddressLine1() As String
            Get
                Return pvAddressLine1
            End Get
            Set(ByVal value As String)
                ' Each setter stores the value, then calls the inherited NotifyPropertyChanged
                ' with its own property name. It does so even when the value is unchanged.
                pvAddressLine1 = value
                NotifyPropertyChanged("AddressLine1")
            End Set
        End Property

        Public Property AddressLine2() As String
            Get
                Return pvAddressLine2
            End Get
            Set(ByVal value As String)
                pvAddressLine2 = value
                NotifyPropertyChanged("AddressLine2")
            End Set
        End Property

        Public Property AddressLine3() As String
            Get
                Return pvAddressLine3
            End Get
            Set(ByVal value As String)
                ' The three address lines are separate. None is filled from another, and any of
                ' them may stay Nothing.
                pvAddressLine3 = value
                NotifyPropertyChanged("AddressLine3")
            End Set
        End Property

        Public Property CityName() As String
            Get
                Return pvCityName
            End Get
            Set(ByVal value As String)
                ' City, postal code, post box and state are stored independently. No check relates
                ' them to the country.
                pvCityName = value
                NotifyPropertyChanged("CityName")
            End Set
        End Property

        Public Property Comment() As String
            Get
                Return pvComment
            End Get
            Set(ByVal value As String)
                pvComment = value
                NotifyPropertyChanged("Comment")
            End Set
        End Property

        Public Property CountryIsoCd() As String
            Get
                Return pvCountryIsoCd
            End Get
            Set(ByVal value As String)
                ' Set independently of CountryName. Nothing here keeps the ISO code and the
                ' country name in agreement.
                pvCountryIsoCd = value
                NotifyPropertyChanged("CountryIsoCd")
            End Set
        End Property

        Public Property CountryName() As String
            Get
                Return pvCountryName
            End Get
            Set(ByVal value As String)
                pvCountryName = value
                NotifyPropertyChanged("CountryName")
            End Set
        End Property

        Public Property ExtraProperty1() As String
            Get
                Return pvExtraProperty1
            End Get
            Set(ByVal value As String)
                ' A free text slot. This class gives it no meaning.
                pvExtraProperty1 = value
                NotifyPropertyChanged("ExtraProperty1")
            End Set
        End Property

        Public Property Id() As Int64
            Get
                Return pvId
            End Get
            Set(ByVal value As Int64)
                ' Int64, so the full range of 64-bit keys is accepted without conversion.
                pvId = value
                NotifyPropertyChanged("Id")
            End Set
        End Property

        Public Property Name() As String
            Get
                Return pvName
            End Get
            Set(ByVal value As String)
                pvName = value
                NotifyPropertyChanged("Name")
            End Set
        End Property

        Public Property PointerCd() As String
            Get
                Return pvPointerCd
            End Get
            Set(ByVal value As String)
                pvPointerCd = value
                NotifyPropertyChanged("PointerCd")
            End Set
        End Property

        Public Property PointerId() As Int64
            Get
                Return pvPointerId
            End Get
            Set(ByVal value As Int64)
                ' Int64 like Id. Zero is the default and is not treated as a special value here.
                pvPointerId = value
                NotifyPropertyChanged("PointerId")
            End Set
        End Property

        Public Property PointerTableCd() As String
            Get
                Return pvPointerTableCd
            End Get
            Set(ByVal value As String)
                pvPointerTableCd = value
                NotifyPropertyChanged("PointerTableCd")
            End Set
        End Property

        Public Property PostalCode() As String
            Get
                Return pvPostalCode
            End Get
            Set(ByVal value As String)
                pvPostalCode = value
                NotifyPropertyChanged("PostalCode")
            End Set
        End Property

        Public Property PostBox() As String
            Get
                Return pvPostBox
            End Get
            Set(ByVal value As String)
                pvPostBox = value
                NotifyPropertyChanged("PostBox")
            End Set
        End Property

        Public Property RelationObject() As Object
            Get
                Return pvRelationObject
            End Get
            Set(ByVal value As Object)
                ' Replacing the object raises the event for RelationObject only. Changes inside
                ' the stored object are not seen by this class.
                pvRelationObject = value
                NotifyPropertyChanged("RelationObject")
            End Set
        End Property

        Public Property State() As String
            Get
                Return pvState
            End Get
            Set(ByVal value As String)
                pvState = value
                NotifyPropertyChanged("State")
            End Set
        End Property

        Public Property Status() As TBASSeachStatusEnum
            Get
                Return pvStatus
            End Get
            Set(ByVal value As TBASSeachStatusEnum)
                ' Any value of the enum type can be stored, including numbers that no named member
                ' has.
                pvStatus = value
                NotifyPropertyChanged("Status")
            End Set
        End Property

        Public Property VatCode() As String
            Get
                Return pvVatCode
            End Get
            Set(ByVal value As String)
                ' The VAT code is kept as text without checks. An empty code and Nothing are both
                ' accepted.
                pvVatCode = value
                NotifyPropertyChanged("VatCode")
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Observable list of relations, also built from any sequence of them (for example a sorted
    ''' one).
    ''' </summary>
    <Serializable()>
    Public Class TRELRelationInfoCollObsType
        Inherits ObservableCollection(Of TRELRelationInfoType)

        ''' <summary>
        ''' Required because declaring the constructor below removes VB's implicit parameterless
        ''' one. It builds an empty list.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Copies the items in the order the sequence yields them. For example, passing
        ''' list.OrderBy(Function(r) r.Name) gives a copy sorted by name. Later changes to the
        ''' source are not seen, and Nothing raises ArgumentNullException.
        ''' </summary>
        Public Sub New(ByVal pTRELRelationInfoColl As IEnumerable(Of TRELRelationInfoType))
            MyBase.New(pTRELRelationInfoColl)
        End Sub

    End Class
End Namespace
