Imports LyGLB_TYPES

Namespace BASE
    ''' <summary>
    ''' Invoice header record (table INVINVHD2): numbers, customer pointer, status and type codes,
    ''' totals, dates, export and payment data, the flag set, the user and the Peppol data. The
    ''' status, type, flag set and two of the totals are Overridable so that an extension can
    ''' announce the values it derives from them.
    ''' </summary>
    <Serializable()>
    Public Class TINVINVHD2Base
        Inherits GLBTypeBase

        ''' <summary>
        ''' Each backing field is assigned only by its own property's setter, and Clear also goes
        ''' through those setters. Because the fields are Private, a derived class can change them
        ''' only through the properties.
        ''' </summary>
        Private pvfldInvoiceId As Int64
        Private pvfldInvoiceNr As String
        Private pvfldTBL_INVTY00 As Int64
        Private pvfldRELCustPointerTable As String
        Private pvfldRELCustPointerCd As String
        Private pvfldRELCustPointerId As Int64
        Private pvfldTBL_INVST00 As Int64
        ''' <summary>
        ''' The four totals are stored independently. Setting fldTotalExclVat or fldTotalVat does
        ''' not change fldTotalInclVat or fldTotalDiscount, so code that changes one total must set
        ''' the related totals itself.
        ''' </summary>
        Private pvfldTotalExclVat As Decimal
        Private pvfldTotalInclVat As Decimal
        Private pvfldTotalDiscount As Decimal
        Private pvfldTotalVat As Decimal
        Private pvfldInvoiceDate As Date
        Private pvfldPaymentDate As Date
        Private pvfldExpireDate As Date
        Private pvfldExported As Boolean
        Private pvfldExportId As Int64
        Private pvfldExportDateTime As Date
        Private pvfldPaymentType As String
        Private pvfldPaymentNotice As String
        Private pvfldTransactionType As String
        Private pvfldCurrency As String
        Private pvfldTBL_CATEG_ID As Int64
        Private pvfldFlagSet1 As Int64
        Private pvfldUserId As Int64
        Private pvfldPeppolId As Guid
        Private pvfldPeppolStatus As String
        Private pvfldINVStartPeriodDt As Date
        Private pvfldDummy_53 As String

        Public Property fldInvoiceId() As Int64
            Get
                Return pvfldInvoiceId
            End Get
            Set(ByVal value As Int64)
                pvfldInvoiceId = value
                ' The field is written before NotifyPropertyChanged, so anything that reads the
                ' property in response already sees the new value. There is no check for an
                ' unchanged value, so assigning the same id again still notifies. The name is
                ' passed as a string literal, so renaming the property also means changing this
                ' text. Every setter in this class follows this pattern.
                NotifyPropertyChanged("fldInvoiceId")
            End Set
        End Property

        Public Property fldInvoiceNr() As String
            Get
                Return pvfldInvoiceNr
            End Get
            Set(ByVal value As String)
                pvfldInvoiceNr = value
                NotifyPropertyChanged("fldInvoiceNr")
            End Set
        End Property

        ''' <summary>
        ''' This property is Overridable, as are fldTBL_INVST00, fldTotalExclVat, fldTotalDiscount
        ''' and fldFlagSet1. An override that skips MyBase leaves the private pvfldTBL_INVTY00
        ''' unchanged and raises none of these notifications. Clear also runs through the override.
        ''' </summary>
        Public Overridable Property fldTBL_INVTY00() As Int64
            Get
                Return pvfldTBL_INVTY00
            End Get
            Set(ByVal value As Int64)
                pvfldTBL_INVTY00 = value
                NotifyPropertyChanged("fldTBL_INVTY00")
            End Set
        End Property

        ''' <summary>
        ''' The three fldRELCustPointer properties are set one at a time, each with its own
        ''' notification. Between the three assignments the record can hold a mix of the old and the
        ''' new pointer, for example a new table with the old id.
        ''' </summary>
        Public Property fldRELCustPointerTable() As String
            Get
                Return pvfldRELCustPointerTable
            End Get
            Set(ByVal value As String)
                pvfldRELCustPointerTable = value
                NotifyPropertyChanged("fldRELCustPointerTable")
            End Set
        End Property

        Public Property fldRELCustPointerCd() As String
            Get
                Return pvfldRELCustPointerCd
            End Get
            Set(ByVal value As String)
                pvfldRELCustPointerCd = value
                NotifyPropertyChanged("fldRELCustPointerCd")
            End Set
        End Property

        Public Property fldRELCustPointerId() As Int64
            Get
                Return pvfldRELCustPointerId
            End Get
            Set(ByVal value As Int64)
                pvfldRELCustPointerId = value
                NotifyPropertyChanged("fldRELCustPointerId")
            End Set
        End Property

        Public Overridable Property fldTBL_INVST00() As Int64
            Get
                Return pvfldTBL_INVST00
            End Get
            Set(ByVal value As Int64)
                pvfldTBL_INVST00 = value
                NotifyPropertyChanged("fldTBL_INVST00")
            End Set
        End Property

        ''' <summary>
        ''' This is Overridable, while fldTotalInclVat and fldTotalVat are not. An override deriving
        ''' something from the totals must read the other totals itself, because their setters do
        ''' not call back into it.
        ''' </summary>
        Public Overridable Property fldTotalExclVat() As Decimal
            Get
                Return pvfldTotalExclVat
            End Get
            Set(ByVal value As Decimal)
                pvfldTotalExclVat = value
                NotifyPropertyChanged("fldTotalExclVat")
            End Set
        End Property

        Public Property fldTotalInclVat() As Decimal
            Get
                Return pvfldTotalInclVat
            End Get
            Set(ByVal value As Decimal)
                pvfldTotalInclVat = value
                NotifyPropertyChanged("fldTotalInclVat")
            End Set
        End Property

        Public Overridable Property fldTotalDiscount() As Decimal
            Get
                Return pvfldTotalDiscount
            End Get
            Set(ByVal value As Decimal)
                pvfldTotalDiscount = value
                NotifyPropertyChanged("fldTotalDiscount")
            End Set
        End Property

        Public Property fldTotalVat() As Decimal
            Get
                Return pvfldTotalVat
            End Get
            Set(ByVal value As Decimal)
                pvfldTotalVat = value
                NotifyPropertyChanged("fldTotalVat")
            End Set
        End Property

        ''' <summary>
        ''' Clear resets each Date property to Date.MinValue, which is also the default of a Date
        ''' that was never set. A cleared record and a fresh one therefore look the same here.
        ''' </summary>
        Public Property fldInvoiceDate() As Date
            Get
                Return pvfldInvoiceDate
            End Get
            Set(ByVal value As Date)
                pvfldInvoiceDate = value
                NotifyPropertyChanged("fldInvoiceDate")
            End Set
        End Property

        Public Property fldPaymentDate() As Date
            Get
                Return pvfldPaymentDate
            End Get
            Set(ByVal value As Date)
                pvfldPaymentDate = value
                NotifyPropertyChanged("fldPaymentDate")
            End Set
        End Property

        Public Property fldExpireDate() As Date
            Get
                Return pvfldExpireDate
            End Get
            Set(ByVal value As Date)
                pvfldExpireDate = value
                NotifyPropertyChanged("fldExpireDate")
            End Set
        End Property

        ''' <summary>
        ''' fldExported, fldExportId and fldExportDateTime are set separately, with nothing here
        ''' linking them. Setting fldExported to True leaves the id and the time as they were.
        ''' </summary>
        Public Property fldExported() As Boolean
            Get
                Return pvfldExported
            End Get
            Set(ByVal value As Boolean)
                pvfldExported = value
                NotifyPropertyChanged("fldExported")
            End Set
        End Property

        Public Property fldExportId() As Int64
            Get
                Return pvfldExportId
            End Get
            Set(ByVal value As Int64)
                pvfldExportId = value
                NotifyPropertyChanged("fldExportId")
            End Set
        End Property

        Public Property fldExportDateTime() As Date
            Get
                Return pvfldExportDateTime
            End Get
            Set(ByVal value As Date)
                pvfldExportDateTime = value
                NotifyPropertyChanged("fldExportDateTime")
            End Set
        End Property

        Public Property fldPaymentType() As String
            Get
                Return pvfldPaymentType
            End Get
            Set(ByVal value As String)
                pvfldPaymentType = value
                NotifyPropertyChanged("fldPaymentType")
            End Set
        End Property

        Public Property fldPaymentNotice() As String
            Get
                Return pvfldPaymentNotice
            End Get
            Set(ByVal value As String)
                pvfldPaymentNotice = value
                NotifyPropertyChanged("fldPaymentNotice")
            End Set
        End Property

        Public Property fldTransactionType() As String
            Get
                Return pvfldTransactionType
            End Get
            Set(ByVal value As String)
                pvfldTransactionType = value
                NotifyPropertyChanged("fldTransactionType")
            End Set
        End Property

        Public Property fldCurrency() As String
            Get
                Return pvfldCurrency
            End Get
            Set(ByVal value As String)
                pvfldCurrency = value
                NotifyPropertyChanged("fldCurrency")
            End Set
        End Property

        Public Property fldTBL_CATEG_ID() As Int64
            Get
                Return pvfldTBL_CATEG_ID
            End Get
            Set(ByVal value As Int64)
                pvfldTBL_CATEG_ID = value
                NotifyPropertyChanged("fldTBL_CATEG_ID")
            End Set
        End Property

        Public Overridable Property fldFlagSet1() As Int64
            Get
                Return pvfldFlagSet1
            End Get
            Set(ByVal value As Int64)
                pvfldFlagSet1 = value
                NotifyPropertyChanged("fldFlagSet1")
            End Set
        End Property

        Public Property fldUserId() As Int64
            Get
                Return pvfldUserId
            End Get
            Set(ByVal value As Int64)
                pvfldUserId = value
                NotifyPropertyChanged("fldUserId")
            End Set
        End Property

        ''' <summary>
        ''' A Guid cannot be Nothing, so Guid.Empty is what Clear leaves here, the same as an
        ''' instance where this property was never set.
        ''' </summary>
        Public Property fldPeppolId() As Guid
            Get
                Return pvfldPeppolId
            End Get
            Set(ByVal value As Guid)
                pvfldPeppolId = value
                NotifyPropertyChanged("fldPeppolId")
            End Set
        End Property

        Public Property fldPeppolStatus() As String
            Get
                Return pvfldPeppolStatus
            End Get
            Set(ByVal value As String)
                pvfldPeppolStatus = value
                NotifyPropertyChanged("fldPeppolStatus")
            End Set
        End Property

        Public Property fldINVStartPeriodDt() As Date
            Get
                Return pvfldINVStartPeriodDt
            End Get
            Set(ByVal value As Date)
                pvfldINVStartPeriodDt = value
                NotifyPropertyChanged("fldINVStartPeriodDt")
            End Set
        End Property

        ''' <summary>
        ''' The name matches the last property of TINVINVHD2Struct_V3, whose properties match this
        ''' class's properties one for one.
        ''' </summary>
        Public Property fldDummy_53() As String
            Get
                Return pvfldDummy_53
            End Get
            Set(ByVal value As String)
                pvfldDummy_53 = value
                NotifyPropertyChanged("fldDummy_53")
            End Set
        End Property

        ''' <summary>
        ''' Resets every field through its setter: texts to empty, numbers to 0, dates to
        ''' Date.MinValue, the Peppol id to Guid.Empty.
        ''' </summary>
        Public Overrides Sub Clear()
            ' Every assignment goes through its property, so one Clear call makes 28
            ' NotifyPropertyChanged calls through the base setters. This happens even for fields
            ' that already hold their reset value.
            fldInvoiceId = 0
            fldInvoiceNr = String.Empty
            ' The setters run in declaration order. An override of fldTBL_INVTY00 called at this
            ' step sees fldInvoiceId at 0 and fldInvoiceNr empty, while fldTBL_INVST00, the totals
            ' and the dates still hold their previous values.
            fldTBL_INVTY00 = 0
            fldRELCustPointerTable = String.Empty
            fldRELCustPointerCd = String.Empty
            fldRELCustPointerId = 0
            fldTBL_INVST00 = 0
            ' An override of fldTotalExclVat runs while fldTotalInclVat, fldTotalDiscount and
            ' fldTotalVat still hold their old values. Only the override of fldTotalDiscount, two
            ' lines later, sees fldTotalExclVat and fldTotalInclVat already at 0.
            fldTotalExclVat = 0
            fldTotalInclVat = 0
            fldTotalDiscount = 0
            fldTotalVat = 0
            fldInvoiceDate = Date.MinValue
            fldPaymentDate = Date.MinValue
            fldExpireDate = Date.MinValue
            fldExported = False
            fldExportId = 0
            fldExportDateTime = Date.MinValue
            ' Texts are reset to String.Empty rather than Nothing. Code that reads a cleared
            ' record can compare with String.Empty without a Nothing check, but a default
            ' TINVINVHD2Struct_V3 carries Nothing in the same properties.
            fldPaymentType = String.Empty
            fldPaymentNotice = String.Empty
            fldTransactionType = String.Empty
            fldCurrency = String.Empty
            fldTBL_CATEG_ID = 0
            ' Assigning 0 clears every bit of the flag set in one step and passes through any
            ' override of fldFlagSet1.
            fldFlagSet1 = 0
            fldUserId = 0
            fldPeppolId = Guid.Empty
            fldPeppolStatus = String.Empty
            fldINVStartPeriodDt = Date.MinValue
            ' This is the last reset. Only after this line has every property reached its cleared
            ' value, so a handler that needs the whole record cleared cannot rely on any earlier
            ' notification from Clear.
            fldDummy_53 = String.Empty
        End Sub

    End Class
End Namespace
