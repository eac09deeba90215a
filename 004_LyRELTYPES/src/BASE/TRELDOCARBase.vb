Imports LyGLB_TYPES

Namespace BASE
    ''' <summary>
    ''' Archived document record of a relation (table RELDOCAR): its id and GUID, the relation it
    ''' belongs to (pointer table, code, id), type, key, date (OLE automation date), file type,
    ''' state, description, language, version and flag set.
    ''' </summary>
    <Serializable()>
    Public Class TRELDOCARBase
        Inherits GLBTypeBase

        ''' <summary>
        ''' The record's own key. It is separate from fldPointerId, which holds the id of the
        ''' relation the record belongs to.
        ''' </summary>
        Private pvfldId As Int64
        Private pvfldDocGUID As String
        ''' <summary>
        ''' Together, fldPointerTable, fldPointerCd and fldPointerId name the owning relation.
        ''' Nothing here checks that they agree with one another.
        ''' </summary>
        Private pvfldPointerTable As String
        Private pvfldPointerCd As String
        Private pvfldPointerId As Int64
        ''' <summary>
        ''' Int16 holds -32768 to 32767. In VB a larger value converted into it raises
        ''' OverflowException before the setter runs.
        ''' </summary>
        Private pvfldDocType As Int16
        Private pvfldDocumentKey As String
        ''' <summary>
        ''' An OLE automation date: the whole part counts days from the OLE base day, and the
        ''' fraction is the time of day. For example, 2.25 is two days after that base day at 06:00.
        ''' Callers convert it with DateTime.FromOADate and ToOADate.
        ''' </summary>
        Private pvfldDateTimeDocument As Double
        Private pvfldFileType As String
        Private pvfldStateCd As Int16
        Private pvfldDescription As String
        Private pvfldLanguageCd As String
        ''' <summary>
        ''' Int32, unlike the Int16 codes beside it.
        ''' </summary>
        Private pvfldVersion As Int32
        ''' <summary>
        ''' The sixteen bits are stored as one number. No bit is read or given a meaning in this
        ''' class.
        ''' </summary>
        Private pvfldFlagSet1 As Int16

        Public Property fldId() As Int64
            Get
                Return pvfldId
            End Get
            Set(ByVal value As Int64)
                ' Each setter stores the value first and then calls the inherited
                ' NotifyPropertyChanged with the property's name, so the notice follows the new
                ' value. It does so even when the value is unchanged.
                pvfldId = value
                NotifyPropertyChanged("fldId")
            End Set
        End Property

        Public Property fldDocGUID() As String
            Get
                Return pvfldDocGUID
            End Get
            Set(ByVal value As String)
                ' Held as text. No format or uniqueness check happens here.
                pvfldDocGUID = value
                NotifyPropertyChanged("fldDocGUID")
            End Set
        End Property

        Public Property fldPointerTable() As String
            Get
                Return pvfldPointerTable
            End Get
            Set(ByVal value As String)
                ' The table name is stored as given. An empty name or Nothing is accepted.
                pvfldPointerTable = value
                NotifyPropertyChanged("fldPointerTable")
            End Set
        End Property

        Public Property fldPointerCd() As String
            Get
                Return pvfldPointerCd
            End Get
            Set(ByVal value As String)
                pvfldPointerCd = value
                NotifyPropertyChanged("fldPointerCd")
            End Set
        End Property

        Public Property fldPointerId() As Int64
            Get
                Return pvfldPointerId
            End Get
            Set(ByVal value As Int64)
                pvfldPointerId = value
                NotifyPropertyChanged("fldPointerId")
            End Set
        End Property

        Public Property fldDocType() As Int16
            Get
                Return pvfldDocType
            End Get
            Set(ByVal value As Int16)
                pvfldDocType = value
                NotifyPropertyChanged("fldDocType")
            End Set
        End Property

        Public Property fldDocumentKey() As String
            Get
                Return pvfldDocumentKey
            End Get
            Set(ByVal value As String)
                pvfldDocumentKey = value
                NotifyPropertyChanged("fldDocumentKey")
            End Set
        End Property

        Public Property fldDateTimeDocument() As Double
            Get
                Return pvfldDateTimeDocument
            End Get
            Set(ByVal value As Double)
                ' No conversion happens here. A DateTime must be turned into a Double with
                ' ToOADate before it is assigned.
                pvfldDateTimeDocument = value
                NotifyPropertyChanged("fldDateTimeDocument")
            End Set
        End Property

        Public Property fldFileType() As String
            Get
                Return pvfldFileType
            End Get
            Set(ByVal value As String)
                pvfldFileType = value
                NotifyPropertyChanged("fldFileType")
            End Set
        End Property

        Public Property fldStateCd() As Int16
            Get
                Return pvfldStateCd
            End Get
            Set(ByVal value As Int16)
                ' Accepts any Int16. The allowed states are not checked here.
                pvfldStateCd = value
                NotifyPropertyChanged("fldStateCd")
            End Set
        End Property

        Public Property fldDescription() As String
            Get
                Return pvfldDescription
            End Get
            Set(ByVal value As String)
                pvfldDescription = value
                NotifyPropertyChanged("fldDescription")
            End Set
        End Property

        Public Property fldLanguageCd() As String
            Get
                Return pvfldLanguageCd
            End Get
            Set(ByVal value As String)
                ' Stored as given. The code is not checked against any list of languages.
                pvfldLanguageCd = value
                NotifyPropertyChanged("fldLanguageCd")
            End Set
        End Property

        Public Property fldVersion() As Int32
            Get
                Return pvfldVersion
            End Get
            Set(ByVal value As Int32)
                ' Setting a version does not change any other field.
                pvfldVersion = value
                NotifyPropertyChanged("fldVersion")
            End Set
        End Property

        Public Property fldFlagSet1() As Int16
            Get
                Return pvfldFlagSet1
            End Get
            Set(ByVal value As Int16)
                pvfldFlagSet1 = value
                NotifyPropertyChanged("fldFlagSet1")
            End Set
        End Property

    End Class
End Namespace
