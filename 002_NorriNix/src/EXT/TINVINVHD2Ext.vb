' Extends the invoice-header record with display properties, change notifications and converters
' to and from several layouts of a flat record. Status and type codes are read as enum
' descriptions, and the four lowest bits of fldFlagSet1 become Boolean flags. Overridden setters
' on those base fields raise notifications under the derived property names, so listeners hear
' about them too. Each layout has four converters: a typed struct out and in, plus a late-bound
' pair for any object with members of the same names. Layouts differ in their trailing fields, so
' reading an older one resets the newer fields to fixed defaults.
Imports NorriNix.BASE
Imports NorriNix.ENUMS
Imports NorriNix.STRUCT
Namespace EXT
''' <summary>
''' Binary serialization also writes the private fields below. That includes whatever RelationObject
''' holds, so that object must itself be serializable or serializing the invoice fails.
''' </summary>
<Serializable()>
Public Class TINVINVHD2Ext
    Inherits TINVINVHD2Base

    ''' <summary>
    ''' None of these extension fields is read or written by any FillStruct or FillType method. A
    ''' round trip through any struct layout therefore loses Customer, IsCreditNote, RelationObject,
    ''' Valuta, InvoiceMethod and UserName.
    ''' </summary>
    Private pvCustomer As String
    Private pvInvoiceType As String
    Private pvIsCreditNote As Boolean
    ''' <summary>
    ''' Typed as Object, so it can hold anything, including Nothing; Clear resets it to Nothing.
    ''' </summary>
    Private pvRelationObject As Object
    Private pvValuta As String
    ''' <summary>
    ''' Stays 0 until set, because the empty constructor and Clear never assign it.
    ''' </summary>
    Private pvInvoiceMethod As Int64
    Private pvUserName As String
    ''' <summary>
    ''' Read-only text form of the status code, with no field of its own; it changes only through
    ''' the fldTBL_INVST00 override, which raises a notification under this name.
    ''' </summary>
    Public ReadOnly Property InvoiceStatus() As String
        Get
            ' CType from Int64 to an enum does not check that the value is a defined member. Any
            ' stored code passes through, and what comes back for an undefined one is up to
            ' GetEnumDescription.
            Return EnumHelper.GetEnumDescription(CType(fldTBL_INVST00, TINVInvoiceStateEnum))
        End Get
    End Property
    ''' <summary>
    ''' Same pattern as InvoiceStatus, driven by fldTBL_INVTY00, whose setter raises the
    ''' notification for this name.
    ''' </summary>
    Public ReadOnly Property InvoiceType() As String
        Get
            ' As with the status, an undefined type code is not rejected by the cast.
            Return EnumHelper.GetEnumDescription(CType(fldTBL_INVTY00, InvoiceTypeEnum))
        End Get
    End Property
    ''' <summary>
    ''' The four flag properties each test one bit of fldFlagSet1: 1 printed, 2 mailed, 4 published,
    ''' 8 exported. For example, fldFlagSet1 = 5 (binary 0101) gives IsPrinted and IsPublished True,
    ''' IsMailed and IsExported False.
    ''' </summary>
    Public ReadOnly Property IsPrinted() As Boolean
        Get
            ' And with a single-bit mask yields either 0 or the mask itself, so the > 0 test holds
            ' even when fldFlagSet1 is negative. For example, -1 And 1 = 1.
            If ((MyBase.fldFlagSet1 And 1) > 0) Then Return True Else Return False
        End Get
    End Property
    ''' <summary>
    ''' Bit value 2; for fldFlagSet1 = 6 (binary 0110) this is True.
    ''' </summary>
    Public ReadOnly Property IsMailed() As Boolean
        Get
            If ((MyBase.fldFlagSet1 And 2) > 0) Then Return True Else Return False
        End Get
    End Property
    ''' <summary>
    ''' Bit value 4; these getters only read, since bits are changed by assigning the whole
    ''' fldFlagSet1.
    ''' </summary>
    Public ReadOnly Property IsPublished() As Boolean
        Get
            If ((MyBase.fldFlagSet1 And 4) > 0) Then Return True Else Return False
        End Get
    End Property
    ''' <summary>
    ''' Bit value 8; higher bits of fldFlagSet1 are kept and copied by the fill methods but exposed
    ''' by no property here.
    ''' </summary>
    Public ReadOnly Property IsExported() As Boolean
        Get
            If ((MyBase.fldFlagSet1 And 8) > 0) Then Return True Else Return False
        End Get
    End Property
    ''' <summary>
    ''' Extension-only value, reset to an empty string by Clear and not carried by any struct
    ''' layout.
    ''' </summary>
    Public Property Customer() As String
        Get
            Return pvCustomer
        End Get
        Set(ByVal value As String)
            pvCustomer = value
            ' The setter raises the notification on every assignment, even when the new value
            ' equals the old one; the other extension setters behave the same way.
            NotifyPropertyChanged(NameOf(Customer))
        End Set
    End Property
    ''' <summary>
    ''' Extension-only, like Customer; Clear sets it to an empty string.
    ''' </summary>
    Public Property UserName() As String
        Get
            Return pvUserName
        End Get
        Set(ByVal value As String)
            pvUserName = value
            NotifyPropertyChanged(NameOf(UserName))
        End Set
    End Property
    ''' <summary>
    ''' Does no work; every extension field starts at its type default: Nothing for strings and
    ''' RelationObject, False, and 0.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Stored independently of fldTBL_INVTY00; nothing here derives one from the other.
    ''' </summary>
    Public Property IsCreditNote() As Boolean
        Get
            Return pvIsCreditNote
        End Get
        Set(ByVal value As Boolean)
            pvIsCreditNote = value
            NotifyPropertyChanged(NameOf(IsCreditNote))
        End Set
    End Property
    ''' <summary>
    ''' Clear sets this back to Nothing, which drops the reference.
    ''' </summary>
    Public Property RelationObject() As Object
        Get
            Return pvRelationObject
        End Get
        Set(ByVal value As Object)
            pvRelationObject = value
            NotifyPropertyChanged(NameOf(RelationObject))
        End Set
    End Property
    ''' <summary>
    ''' Int64 value with no range check; neither Clear nor the fill methods touch it.
    ''' </summary>
    Public Property InvoiceMethod() As Int64
        Get
            Return pvInvoiceMethod
        End Get
        Set(ByVal value As Int64)
            pvInvoiceMethod = value
            NotifyPropertyChanged(NameOf(InvoiceMethod))
        End Set
    End Property
    ''' <summary>
    ''' Extension-only text, kept apart from the base fldCurrency that the fill methods copy; Clear
    ''' does not reset it.
    ''' </summary>
    Public Property Valuta() As String
        Get
            Return pvValuta
        End Get
        Set(ByVal value As String)
            pvValuta = value
            NotifyPropertyChanged(NameOf(Valuta))
        End Set
    End Property
    ''' <summary>
    ''' Overridden so that a change to the excluding-VAT total also raises a notification named
    ''' TotalAfterDiscount. The name is a string literal, not NameOf, so the compiler does not check
    ''' it against any property.
    ''' </summary>
    Public Overrides Property fldTotalExclVat As Decimal
        Get
            Return MyBase.fldTotalExclVat
        End Get
        Set(ByVal value As Decimal)
            MyBase.fldTotalExclVat = value
            ' Raised after the base value is stored, so a listener that reads back sees the new
            ' total.
            NotifyPropertyChanged("TotalAfterDiscount")
        End Set
    End Property
    ''' <summary>
    ''' Raises the same TotalAfterDiscount notification as fldTotalExclVat, because both values feed
    ''' that name.
    ''' </summary>
    Public Overrides Property fldTotalDiscount As Decimal
        Get
            Return MyBase.fldTotalDiscount
        End Get
        Set(ByVal value As Decimal)
            MyBase.fldTotalDiscount = value
            NotifyPropertyChanged("TotalAfterDiscount")
        End Set
    End Property
    ''' <summary>
    ''' Every fill method assigns this property, so the override's notification fires during each
    ''' conversion into this object.
    ''' </summary>
    Public Overrides Property fldTBL_INVST00 As Int64
        Get
            Return MyBase.fldTBL_INVST00
        End Get
        Set(ByVal value As Int64)
            MyBase.fldTBL_INVST00 = value
            ' Raised under InvoiceStatus, the derived name, so listeners learn that the text
            ' description changed.
            NotifyPropertyChanged(NameOf(InvoiceStatus))
        End Set
    End Property
    ''' <summary>
    ''' Mirrors the status override for the type code and its InvoiceType description.
    ''' </summary>
    Public Overrides Property fldTBL_INVTY00 As Int64
        Get
            Return MyBase.fldTBL_INVTY00
        End Get
        Set(ByVal value As Int64)
            MyBase.fldTBL_INVTY00 = value
            NotifyPropertyChanged(NameOf(InvoiceType))
        End Set
    End Property
    ''' <summary>
    ''' The four flag properties have no storage of their own. This setter is the only place their
    ''' change notifications come from, so a new flag property must be added to the list below.
    ''' </summary>
    Public Overrides Property fldFlagSet1 As Int64
        Get
            Return MyBase.fldFlagSet1
        End Get
        Set(ByVal value As Int64)
            MyBase.fldFlagSet1 = value
            ' All four names are raised on every assignment, whichever bits actually changed. For
            ' example, going from 1 to 3 changes only bit 2, yet four notifications still fire.
            NotifyPropertyChanged(NameOf(IsPrinted))
            NotifyPropertyChanged(NameOf(IsMailed))
            NotifyPropertyChanged(NameOf(IsPublished))
            NotifyPropertyChanged(NameOf(IsExported))
        End Set
    End Property
    ''' <summary>
    ''' Runs the base reset first, then clears four of the extension values through their setters,
    ''' so each raises its notification. Valuta and InvoiceMethod are not touched here.
    ''' </summary>
    Public Overrides Sub Clear()
        MyBase.Clear()
        Me.Customer = String.Empty
        Me.IsCreditNote = False
        Me.RelationObject = Nothing
        Me.UserName = String.Empty
    End Sub

#Region "Special Order Fill Types"

    ''' <summary>
    ''' Builds the oldest layout, which carries no user id, Peppol fields or start-period date.
    ''' Those values are dropped in this direction.
    ''' </summary>
    Public Function FillStruct() As TINVINVHD2Struct
        Dim lTINVINVHD2Struct As New TINVINVHD2Struct
        With lTINVINVHD2Struct
            .fldInvoiceId = fldInvoiceId
            .fldInvoiceNr = fldInvoiceNr
            .fldTBL_INVTY00 = fldTBL_INVTY00
            .fldRELCustPointerTable = fldRELCustPointerTable
            .fldRELCustPointerCd = fldRELCustPointerCd
            .fldRELCustPointerId = fldRELCustPointerId
            .fldTBL_INVST00 = fldTBL_INVST00
            .fldTotalExclVat = fldTotalExclVat
            .fldTotalInclVat = fldTotalInclVat
            .fldTotalDiscount = fldTotalDiscount
            .fldTotalVat = fldTotalVat
            .fldInvoiceDate = fldInvoiceDate
            .fldPaymentDate = fldPaymentDate
            .fldExpireDate = fldExpireDate
            .fldExported = fldExported
            .fldExportId = fldExportId
            .fldExportDateTime = fldExportDateTime
            .fldPaymentType = fldPaymentType
            .fldPaymentNotice = fldPaymentNotice
            .fldTransactionType = fldTransactionType
            .fldCurrency = fldCurrency
            .fldTBL_CATEG_ID = fldTBL_CATEG_ID
            .fldFlagSet1 = fldFlagSet1
            ' Written as an empty string rather than copied from fldDummy_53; FillStructThrift
            ' instead copies fldDummy_53 into the same member.
            .fldDummy_92 = String.Empty
        End With

        Return lTINVINVHD2Struct
    End Function

    ''' <summary>
    ''' Reads the oldest layout. Fields that layout lacks are set to fixed defaults, except
    ''' fldINVStartPeriodDt, which is not assigned and keeps whatever value this object already had.
    ''' </summary>
    Public Sub FillType(ByVal pTINVINVHD2Struct As TINVINVHD2Struct)
        fldInvoiceId = pTINVINVHD2Struct.fldInvoiceId
        fldInvoiceNr = pTINVINVHD2Struct.fldInvoiceNr
        fldTBL_INVTY00 = pTINVINVHD2Struct.fldTBL_INVTY00
        fldRELCustPointerTable = pTINVINVHD2Struct.fldRELCustPointerTable
        fldRELCustPointerCd = pTINVINVHD2Struct.fldRELCustPointerCd
        fldRELCustPointerId = pTINVINVHD2Struct.fldRELCustPointerId
        fldTBL_INVST00 = pTINVINVHD2Struct.fldTBL_INVST00
        ' Raises TotalAfterDiscount before fldTotalDiscount is assigned two lines later. A
        ' listener reacting right away sees the new excluding-VAT total with the old discount; the
        ' second notification follows once the discount is in.
        fldTotalExclVat = pTINVINVHD2Struct.fldTotalExclVat
        fldTotalInclVat = pTINVINVHD2Struct.fldTotalInclVat
        fldTotalDiscount = pTINVINVHD2Struct.fldTotalDiscount
        fldTotalVat = pTINVINVHD2Struct.fldTotalVat
        fldInvoiceDate = pTINVINVHD2Struct.fldInvoiceDate
        fldPaymentDate = pTINVINVHD2Struct.fldPaymentDate
        fldExpireDate = pTINVINVHD2Struct.fldExpireDate
        fldExported = pTINVINVHD2Struct.fldExported
        fldExportId = pTINVINVHD2Struct.fldExportId
        fldExportDateTime = pTINVINVHD2Struct.fldExportDateTime
        fldPaymentType = pTINVINVHD2Struct.fldPaymentType
        fldPaymentNotice = pTINVINVHD2Struct.fldPaymentNotice
        fldTransactionType = pTINVINVHD2Struct.fldTransactionType
        fldCurrency = pTINVINVHD2Struct.fldCurrency
        fldTBL_CATEG_ID = pTINVINVHD2Struct.fldTBL_CATEG_ID
        ' Raises the four flag notifications, because assignment goes through the overridden
        ' property.
        fldFlagSet1 = pTINVINVHD2Struct.fldFlagSet1
        ' The oldest layout has no user id or Peppol data, so these become 0, Guid.Empty and an
        ' empty string rather than keeping earlier values.
        fldUserId = 0
        fldPeppolId = Guid.Empty
        fldPeppolStatus = ""
        ' The layout's trailing member fldDummy_92 lands in this object's fldDummy_53.
        fldDummy_53 = pTINVINVHD2Struct.fldDummy_92
    End Sub

    ''' <summary>
    ''' Fills the object the caller passes in. The members are set late-bound, so their names are
    ''' only resolved at run time.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTINVINVHD2Struct As Object)
        ' Each assignment is resolved at run time, which needs Option Strict Off for this file. An
        ' object missing one of these members throws MissingMemberException at that line, after
        ' the earlier members have already been written.
        pTINVINVHD2Struct.fldInvoiceId = fldInvoiceId
        pTINVINVHD2Struct.fldInvoiceNr = fldInvoiceNr
        pTINVINVHD2Struct.fldTBL_INVTY00 = fldTBL_INVTY00
        pTINVINVHD2Struct.fldRELCustPointerTable = fldRELCustPointerTable
        pTINVINVHD2Struct.fldRELCustPointerCd = fldRELCustPointerCd
        pTINVINVHD2Struct.fldRELCustPointerId = fldRELCustPointerId
        pTINVINVHD2Struct.fldTBL_INVST00 = fldTBL_INVST00
        pTINVINVHD2Struct.fldTotalExclVat = fldTotalExclVat
        pTINVINVHD2Struct.fldTotalInclVat = fldTotalInclVat
        pTINVINVHD2Struct.fldTotalDiscount = fldTotalDiscount
        pTINVINVHD2Struct.fldTotalVat = fldTotalVat
        pTINVINVHD2Struct.fldInvoiceDate = fldInvoiceDate
        pTINVINVHD2Struct.fldPaymentDate = fldPaymentDate
        pTINVINVHD2Struct.fldExpireDate = fldExpireDate
        pTINVINVHD2Struct.fldExported = fldExported
        pTINVINVHD2Struct.fldExportId = fldExportId
        pTINVINVHD2Struct.fldExportDateTime = fldExportDateTime
        pTINVINVHD2Struct.fldPaymentType = fldPaymentType
        pTINVINVHD2Struct.fldPaymentNotice = fldPaymentNotice
        pTINVINVHD2Struct.fldTransactionType = fldTransactionType
        pTINVINVHD2Struct.fldCurrency = fldCurrency
        pTINVINVHD2Struct.fldTBL_CATEG_ID = fldTBL_CATEG_ID
        pTINVINVHD2Struct.fldFlagSet1 = fldFlagSet1
        ' Copies fldDummy_53 out, where the typed FillStruct writes an empty string into the same
        ' member.
        pTINVINVHD2Struct.fldDummy_92 = fldDummy_53
    End Sub

    ''' <summary>
    ''' Late-bound counterpart of FillType. Each value is read by member name at run time and
    ''' converted to the field's type, so a missing member or an unconvertible value throws midway
    ''' and leaves this object partly filled.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal pTINVINVHD2Struct As Object)
        fldInvoiceId = pTINVINVHD2Struct.fldInvoiceId
        fldInvoiceNr = pTINVINVHD2Struct.fldInvoiceNr
        fldTBL_INVTY00 = pTINVINVHD2Struct.fldTBL_INVTY00
        fldRELCustPointerTable = pTINVINVHD2Struct.fldRELCustPointerTable
        fldRELCustPointerCd = pTINVINVHD2Struct.fldRELCustPointerCd
        fldRELCustPointerId = pTINVINVHD2Struct.fldRELCustPointerId
        fldTBL_INVST00 = pTINVINVHD2Struct.fldTBL_INVST00
        fldTotalExclVat = pTINVINVHD2Struct.fldTotalExclVat
        fldTotalInclVat = pTINVINVHD2Struct.fldTotalInclVat
        fldTotalDiscount = pTINVINVHD2Struct.fldTotalDiscount
        fldTotalVat = pTINVINVHD2Struct.fldTotalVat
        fldInvoiceDate = pTINVINVHD2Struct.fldInvoiceDate
        fldPaymentDate = pTINVINVHD2Struct.fldPaymentDate
        fldExpireDate = pTINVINVHD2Struct.fldExpireDate
        fldExported = pTINVINVHD2Struct.fldExported
        fldExportId = pTINVINVHD2Struct.fldExportId
        fldExportDateTime = pTINVINVHD2Struct.fldExportDateTime
        fldPaymentType = pTINVINVHD2Struct.fldPaymentType
        fldPaymentNotice = pTINVINVHD2Struct.fldPaymentNotice
        fldTransactionType = pTINVINVHD2Struct.fldTransactionType
        fldCurrency = pTINVINVHD2Struct.fldCurrency
        fldTBL_CATEG_ID = pTINVINVHD2Struct.fldTBL_CATEG_ID
        fldFlagSet1 = pTINVINVHD2Struct.fldFlagSet1
        ' Same defaults as FillType for the members the oldest layout lacks; fldINVStartPeriodDt
        ' is left unchanged here as well.
        fldUserId = 0
        fldPeppolId = Guid.Empty
        fldPeppolStatus = ""
        fldDummy_53 = pTINVINVHD2Struct.fldDummy_92
    End Sub

    ''' <summary>
    ''' Adds fldUserId to the oldest layout; the Peppol fields and start-period date are still not
    ''' carried.
    ''' </summary>
    Public Function FillStruct_V1() As TINVINVHD2Struct_V1
        Dim lTINVINVHD2Struct As New TINVINVHD2Struct_V1
        With lTINVINVHD2Struct
            .fldInvoiceId = fldInvoiceId
            .fldInvoiceNr = fldInvoiceNr
            .fldTBL_INVTY00 = fldTBL_INVTY00
            .fldRELCustPointerTable = fldRELCustPointerTable
            .fldRELCustPointerCd = fldRELCustPointerCd
            .fldRELCustPointerId = fldRELCustPointerId
            .fldTBL_INVST00 = fldTBL_INVST00
            .fldTotalExclVat = fldTotalExclVat
            .fldTotalInclVat = fldTotalInclVat
            .fldTotalDiscount = fldTotalDiscount
            .fldTotalVat = fldTotalVat
            .fldInvoiceDate = fldInvoiceDate
            .fldPaymentDate = fldPaymentDate
            .fldExpireDate = fldExpireDate
            .fldExported = fldExported
            .fldExportId = fldExportId
            .fldExportDateTime = fldExportDateTime
            .fldPaymentType = fldPaymentType
            .fldPaymentNotice = fldPaymentNotice
            .fldTransactionType = fldTransactionType
            .fldCurrency = fldCurrency
            .fldTBL_CATEG_ID = fldTBL_CATEG_ID
            .fldFlagSet1 = fldFlagSet1
            .fldUserId = fldUserId
            ' Written empty rather than taken from fldDummy_53, so the value does not reach this
            ' layout.
            .fldDummy_84 = String.Empty
        End With

        Return lTINVINVHD2Struct
    End Function

    ''' <summary>
    ''' Like FillType, but the user id now comes from the struct; only the Peppol fields get
    ''' defaults. fldINVStartPeriodDt is again left as it was.
    ''' </summary>
    Public Sub FillType_V1(ByVal pTINVINVHD2Struct As TINVINVHD2Struct_V1)
        fldInvoiceId = pTINVINVHD2Struct.fldInvoiceId
        fldInvoiceNr = pTINVINVHD2Struct.fldInvoiceNr
        fldTBL_INVTY00 = pTINVINVHD2Struct.fldTBL_INVTY00
        fldRELCustPointerTable = pTINVINVHD2Struct.fldRELCustPointerTable
        fldRELCustPointerCd = pTINVINVHD2Struct.fldRELCustPointerCd
        fldRELCustPointerId = pTINVINVHD2Struct.fldRELCustPointerId
        fldTBL_INVST00 = pTINVINVHD2Struct.fldTBL_INVST00
        fldTotalExclVat = pTINVINVHD2Struct.fldTotalExclVat
        fldTotalInclVat = pTINVINVHD2Struct.fldTotalInclVat
        fldTotalDiscount = pTINVINVHD2Struct.fldTotalDiscount
        fldTotalVat = pTINVINVHD2Struct.fldTotalVat
        fldInvoiceDate = pTINVINVHD2Struct.fldInvoiceDate
        fldPaymentDate = pTINVINVHD2Struct.fldPaymentDate
        fldExpireDate = pTINVINVHD2Struct.fldExpireDate
        fldExported = pTINVINVHD2Struct.fldExported
        fldExportId = pTINVINVHD2Struct.fldExportId
        fldExportDateTime = pTINVINVHD2Struct.fldExportDateTime
        fldPaymentType = pTINVINVHD2Struct.fldPaymentType
        fldPaymentNotice = pTINVINVHD2Struct.fldPaymentNotice
        fldTransactionType = pTINVINVHD2Struct.fldTransactionType
        fldCurrency = pTINVINVHD2Struct.fldCurrency
        fldTBL_CATEG_ID = pTINVINVHD2Struct.fldTBL_CATEG_ID
        fldFlagSet1 = pTINVINVHD2Struct.fldFlagSet1
        ' The first layout in which fldUserId survives a round trip instead of being reset to 0.
        fldUserId = pTINVINVHD2Struct.fldUserId
        fldPeppolId = Guid.Empty
        fldPeppolStatus = ""
        ' Reads fldDummy_84 into fldDummy_53, although the V1 writers set fldDummy_84 to an empty
        ' string rather than copying fldDummy_53 out.
        fldDummy_53 = pTINVINVHD2Struct.fldDummy_84
    End Sub

    ''' <summary>
    ''' Late-bound form of FillStruct_V1; the target needs a writable member for each name,
    ''' including fldUserId and fldDummy_84.
    ''' </summary>
    Public Sub FillStructThrift_V1(ByRef pTINVINVHD2Struct As Object)
        pTINVINVHD2Struct.fldInvoiceId = fldInvoiceId
        pTINVINVHD2Struct.fldInvoiceNr = fldInvoiceNr
        pTINVINVHD2Struct.fldTBL_INVTY00 = fldTBL_INVTY00
        pTINVINVHD2Struct.fldRELCustPointerTable = fldRELCustPointerTable
        pTINVINVHD2Struct.fldRELCustPointerCd = fldRELCustPointerCd
        pTINVINVHD2Struct.fldRELCustPointerId = fldRELCustPointerId
        pTINVINVHD2Struct.fldTBL_INVST00 = fldTBL_INVST00
        pTINVINVHD2Struct.fldTotalExclVat = fldTotalExclVat
        pTINVINVHD2Struct.fldTotalInclVat = fldTotalInclVat
        pTINVINVHD2Struct.fldTotalDiscount = fldTotalDiscount
        pTINVINVHD2Struct.fldTotalVat = fldTotalVat
        pTINVINVHD2Struct.fldInvoiceDate = fldInvoiceDate
        pTINVINVHD2Struct.fldPaymentDate = fldPaymentDate
        pTINVINVHD2Struct.fldExpireDate = fldExpireDate
        pTINVINVHD2Struct.fldExported = fldExported
        pTINVINVHD2Struct.fldExportId = fldExportId
        pTINVINVHD2Struct.fldExportDateTime = fldExportDateTime
        pTINVINVHD2Struct.fldPaymentType = fldPaymentType
        pTINVINVHD2Struct.fldPaymentNotice = fldPaymentNotice
        pTINVINVHD2Struct.fldTransactionType = fldTransactionType
        pTINVINVHD2Struct.fldCurrency = fldCurrency
        pTINVINVHD2Struct.fldTBL_CATEG_ID = fldTBL_CATEG_ID
        pTINVINVHD2Struct.fldFlagSet1 = fldFlagSet1
        pTINVINVHD2Struct.fldUserId = fldUserId
        ' An empty literal, matching FillStruct_V1's String.Empty for the same member.
        pTINVINVHD2Struct.fldDummy_84 = ""
    End Sub

    ''' <summary>
    ''' Late-bound form of FillType_V1, with the same defaults and the same untouched
    ''' fldINVStartPeriodDt.
    ''' </summary>
    Public Sub FillTypeThrift_V1(ByVal pTINVINVHD2Struct As Object)
        fldInvoiceId = pTINVINVHD2Struct.fldInvoiceId
        fldInvoiceNr = pTINVINVHD2Struct.fldInvoiceNr
        fldTBL_INVTY00 = pTINVINVHD2Struct.fldTBL_INVTY00
        fldRELCustPointerTable = pTINVINVHD2Struct.fldRELCustPointerTable
        fldRELCustPointerCd = pTINVINVHD2Struct.fldRELCustPointerCd
        fldRELCustPointerId = pTINVINVHD2Struct.fldRELCustPointerId
        fldTBL_INVST00 = pTINVINVHD2Struct.fldTBL_INVST00
        fldTotalExclVat = pTINVINVHD2Struct.fldTotalExclVat
        fldTotalInclVat = pTINVINVHD2Struct.fldTotalInclVat
        fldTotalDiscount = pTINVINVHD2Struct.fldTotalDiscount
        fldTotalVat = pTINVINVHD2Struct.fldTotalVat
        fldInvoiceDate = pTINVINVHD2Struct.fldInvoiceDate
        fldPaymentDate = pTINVINVHD2Struct.fldPaymentDate
        fldExpireDate = pTINVINVHD2Struct.fldExpireDate
        fldExported = pTINVINVHD2Struct.fldExported
        fldExportId = pTINVINVHD2Struct.fldExportId
        fldExportDateTime = pTINVINVHD2Struct.fldExportDateTime
        fldPaymentType = pTINVINVHD2Struct.fldPaymentType
        fldPaymentNotice = pTINVINVHD2Struct.fldPaymentNotice
        fldTransactionType = pTINVINVHD2Struct.fldTransactionType
        fldCurrency = pTINVINVHD2Struct.fldCurrency
        fldTBL_CATEG_ID = pTINVINVHD2Struct.fldTBL_CATEG_ID
        fldFlagSet1 = pTINVINVHD2Struct.fldFlagSet1
        fldUserId = pTINVINVHD2Struct.fldUserId
        fldPeppolId = Guid.Empty
        fldPeppolStatus = ""
        fldDummy_53 = pTINVINVHD2Struct.fldDummy_84
    End Sub

    ''' <summary>
    ''' Adds fldPeppolId and fldPeppolStatus to V1's members. It is the first writer that copies
    ''' fldDummy_53 out, into fldDummy_57.
    ''' </summary>
    Public Function FillStruct_V2() As TINVINVHD2Struct_V2
        Dim lTINVINVHD2Struct As New TINVINVHD2Struct_V2
        With lTINVINVHD2Struct
            .fldInvoiceId = fldInvoiceId
            .fldInvoiceNr = fldInvoiceNr
            .fldTBL_INVTY00 = fldTBL_INVTY00
            .fldRELCustPointerTable = fldRELCustPointerTable
            .fldRELCustPointerCd = fldRELCustPointerCd
            .fldRELCustPointerId = fldRELCustPointerId
            .fldTBL_INVST00 = fldTBL_INVST00
            .fldTotalExclVat = fldTotalExclVat
            .fldTotalInclVat = fldTotalInclVat
            .fldTotalDiscount = fldTotalDiscount
            .fldTotalVat = fldTotalVat
            .fldInvoiceDate = fldInvoiceDate
            .fldPaymentDate = fldPaymentDate
            .fldExpireDate = fldExpireDate
            .fldExported = fldExported
            .fldExportId = fldExportId
            .fldExportDateTime = fldExportDateTime
            .fldPaymentType = fldPaymentType
            .fldPaymentNotice = fldPaymentNotice
            .fldTransactionType = fldTransactionType
            .fldCurrency = fldCurrency
            .fldTBL_CATEG_ID = fldTBL_CATEG_ID
            .fldFlagSet1 = fldFlagSet1
            .fldUserId = fldUserId
            .fldPeppolId = fldPeppolId
            .fldPeppolStatus = fldPeppolStatus
            .fldDummy_57 = fldDummy_53
        End With

        Return lTINVINVHD2Struct
    End Function

    ''' <summary>
    ''' Reads every V2 member. The start-period date is missing from this layout and is forced to
    ''' Date.MinValue rather than left as it was, unlike the V0 and V1 readers.
    ''' </summary>
    Public Sub FillType_V2(ByVal pTINVINVHD2Struct As TINVINVHD2Struct_V2)
        fldInvoiceId = pTINVINVHD2Struct.fldInvoiceId
        fldInvoiceNr = pTINVINVHD2Struct.fldInvoiceNr
        fldTBL_INVTY00 = pTINVINVHD2Struct.fldTBL_INVTY00
        fldRELCustPointerTable = pTINVINVHD2Struct.fldRELCustPointerTable
        fldRELCustPointerCd = pTINVINVHD2Struct.fldRELCustPointerCd
        fldRELCustPointerId = pTINVINVHD2Struct.fldRELCustPointerId
        fldTBL_INVST00 = pTINVINVHD2Struct.fldTBL_INVST00
        fldTotalExclVat = pTINVINVHD2Struct.fldTotalExclVat
        fldTotalInclVat = pTINVINVHD2Struct.fldTotalInclVat
        fldTotalDiscount = pTINVINVHD2Struct.fldTotalDiscount
        fldTotalVat = pTINVINVHD2Struct.fldTotalVat
        fldInvoiceDate = pTINVINVHD2Struct.fldInvoiceDate
        fldPaymentDate = pTINVINVHD2Struct.fldPaymentDate
        fldExpireDate = pTINVINVHD2Struct.fldExpireDate
        fldExported = pTINVINVHD2Struct.fldExported
        fldExportId = pTINVINVHD2Struct.fldExportId
        fldExportDateTime = pTINVINVHD2Struct.fldExportDateTime
        fldPaymentType = pTINVINVHD2Struct.fldPaymentType
        fldPaymentNotice = pTINVINVHD2Struct.fldPaymentNotice
        fldTransactionType = pTINVINVHD2Struct.fldTransactionType
        fldCurrency = pTINVINVHD2Struct.fldCurrency
        fldTBL_CATEG_ID = pTINVINVHD2Struct.fldTBL_CATEG_ID
        fldFlagSet1 = pTINVINVHD2Struct.fldFlagSet1
        fldUserId = pTINVINVHD2Struct.fldUserId
        fldPeppolId = pTINVINVHD2Struct.fldPeppolId
        fldPeppolStatus = pTINVINVHD2Struct.fldPeppolStatus
        ' Date.MinValue (January 1 of year 1) is the value this reset writes. Code reading
        ' fldINVStartPeriodDt after a V2 load gets that date, not the previous one.
        fldINVStartPeriodDt = Date.MinValue
        ' fldDummy_57 in the layout corresponds to fldDummy_53 here, the same pairing
        ' FillStruct_V2 writes.
        fldDummy_53 = pTINVINVHD2Struct.fldDummy_57
    End Sub

    ''' <summary>
    ''' Late-bound form of FillStruct_V2; a target object lacking the Peppol members throws
    ''' MissingMemberException there.
    ''' </summary>
    Public Sub FillStructThrift_V2(ByRef pTINVINVHD2Struct As Object)
        pTINVINVHD2Struct.fldInvoiceId = fldInvoiceId
        pTINVINVHD2Struct.fldInvoiceNr = fldInvoiceNr
        pTINVINVHD2Struct.fldTBL_INVTY00 = fldTBL_INVTY00
        pTINVINVHD2Struct.fldRELCustPointerTable = fldRELCustPointerTable
        pTINVINVHD2Struct.fldRELCustPointerCd = fldRELCustPointerCd
        pTINVINVHD2Struct.fldRELCustPointerId = fldRELCustPointerId
        pTINVINVHD2Struct.fldTBL_INVST00 = fldTBL_INVST00
        pTINVINVHD2Struct.fldTotalExclVat = fldTotalExclVat
        pTINVINVHD2Struct.fldTotalInclVat = fldTotalInclVat
        pTINVINVHD2Struct.fldTotalDiscount = fldTotalDiscount
        pTINVINVHD2Struct.fldTotalVat = fldTotalVat
        pTINVINVHD2Struct.fldInvoiceDate = fldInvoiceDate
        pTINVINVHD2Struct.fldPaymentDate = fldPaymentDate
        pTINVINVHD2Struct.fldExpireDate = fldExpireDate
        pTINVINVHD2Struct.fldExported = fldExported
        pTINVINVHD2Struct.fldExportId = fldExportId
        pTINVINVHD2Struct.fldExportDateTime = fldExportDateTime
        pTINVINVHD2Struct.fldPaymentType = fldPaymentType
        pTINVINVHD2Struct.fldPaymentNotice = fldPaymentNotice
        pTINVINVHD2Struct.fldTransactionType = fldTransactionType
        pTINVINVHD2Struct.fldCurrency = fldCurrency
        pTINVINVHD2Struct.fldTBL_CATEG_ID = fldTBL_CATEG_ID
        pTINVINVHD2Struct.fldFlagSet1 = fldFlagSet1
        pTINVINVHD2Struct.fldUserId = fldUserId
        pTINVINVHD2Struct.fldPeppolId = fldPeppolId
        pTINVINVHD2Struct.fldPeppolStatus = fldPeppolStatus
        ' Keeps the fldDummy_53-to-fldDummy_57 pairing, so a V2 round trip through the late-bound
        ' pair preserves this value.
        pTINVINVHD2Struct.fldDummy_57 = fldDummy_53
    End Sub

    ''' <summary>
    ''' Late-bound form of FillType_V2, with the same Date.MinValue reset of the start-period date.
    ''' </summary>
    Public Sub FillTypeThrift_V2(ByVal pTINVINVHD2Struct As Object)
        fldInvoiceId = pTINVINVHD2Struct.fldInvoiceId
        fldInvoiceNr = pTINVINVHD2Struct.fldInvoiceNr
        fldTBL_INVTY00 = pTINVINVHD2Struct.fldTBL_INVTY00
        fldRELCustPointerTable = pTINVINVHD2Struct.fldRELCustPointerTable
        fldRELCustPointerCd = pTINVINVHD2Struct.fldRELCustPointerCd
        fldRELCustPointerId = pTINVINVHD2Struct.fldRELCustPointerId
        fldTBL_INVST00 = pTINVINVHD2Struct.fldTBL_INVST00
        fldTotalExclVat = pTINVINVHD2Struct.fldTotalExclVat
        fldTotalInclVat = pTINVINVHD2Struct.fldTotalInclVat
        fldTotalDiscount = pTINVINVHD2Struct.fldTotalDiscount
        fldTotalVat = pTINVINVHD2Struct.fldTotalVat
        fldInvoiceDate = pTINVINVHD2Struct.fldInvoiceDate
        fldPaymentDate = pTINVINVHD2Struct.fldPaymentDate
        fldExpireDate = pTINVINVHD2Struct.fldExpireDate
        fldExported = pTINVINVHD2Struct.fldExported
        fldExportId = pTINVINVHD2Struct.fldExportId
        fldExportDateTime = pTINVINVHD2Struct.fldExportDateTime
        fldPaymentType = pTINVINVHD2Struct.fldPaymentType
        fldPaymentNotice = pTINVINVHD2Struct.fldPaymentNotice
        fldTransactionType = pTINVINVHD2Struct.fldTransactionType
        fldCurrency = pTINVINVHD2Struct.fldCurrency
        fldTBL_CATEG_ID = pTINVINVHD2Struct.fldTBL_CATEG_ID
        fldFlagSet1 = pTINVINVHD2Struct.fldFlagSet1
        fldUserId = pTINVINVHD2Struct.fldUserId
        fldPeppolId = pTINVINVHD2Struct.fldPeppolId
        fldPeppolStatus = pTINVINVHD2Struct.fldPeppolStatus
        fldINVStartPeriodDt = Date.MinValue
        fldDummy_53 = pTINVINVHD2Struct.fldDummy_57
    End Sub

    ''' <summary>
    ''' The newest layout carries every base field these converters know, including
    ''' fldINVStartPeriodDt. Its trailing member has the same name as the field here, so no renaming
    ''' happens.
    ''' </summary>
    Public Function FillStruct_V3() As TINVINVHD2Struct_V3
        Dim lTINVINVHD2Struct As New TINVINVHD2Struct_V3
        With lTINVINVHD2Struct
            .fldInvoiceId = fldInvoiceId
            .fldInvoiceNr = fldInvoiceNr
            .fldTBL_INVTY00 = fldTBL_INVTY00
            .fldRELCustPointerTable = fldRELCustPointerTable
            .fldRELCustPointerCd = fldRELCustPointerCd
            .fldRELCustPointerId = fldRELCustPointerId
            .fldTBL_INVST00 = fldTBL_INVST00
            .fldTotalExclVat = fldTotalExclVat
            .fldTotalInclVat = fldTotalInclVat
            .fldTotalDiscount = fldTotalDiscount
            .fldTotalVat = fldTotalVat
            .fldInvoiceDate = fldInvoiceDate
            .fldPaymentDate = fldPaymentDate
            .fldExpireDate = fldExpireDate
            .fldExported = fldExported
            .fldExportId = fldExportId
            .fldExportDateTime = fldExportDateTime
            .fldPaymentType = fldPaymentType
            .fldPaymentNotice = fldPaymentNotice
            .fldTransactionType = fldTransactionType
            .fldCurrency = fldCurrency
            .fldTBL_CATEG_ID = fldTBL_CATEG_ID
            .fldFlagSet1 = fldFlagSet1
            .fldUserId = fldUserId
            .fldPeppolId = fldPeppolId
            .fldPeppolStatus = fldPeppolStatus
            .fldINVStartPeriodDt = fldINVStartPeriodDt
            .fldDummy_53 = fldDummy_53
        End With

        Return lTINVINVHD2Struct
    End Function

    ''' <summary>
    ''' Copies all members with no defaults. It is the only reader that sets fldINVStartPeriodDt
    ''' from incoming data rather than leaving it or resetting it.
    ''' </summary>
    Public Sub FillType_V3(ByVal pTINVINVHD2Struct As TINVINVHD2Struct_V3)
        fldInvoiceId = pTINVINVHD2Struct.fldInvoiceId
        fldInvoiceNr = pTINVINVHD2Struct.fldInvoiceNr
        fldTBL_INVTY00 = pTINVINVHD2Struct.fldTBL_INVTY00
        fldRELCustPointerTable = pTINVINVHD2Struct.fldRELCustPointerTable
        fldRELCustPointerCd = pTINVINVHD2Struct.fldRELCustPointerCd
        fldRELCustPointerId = pTINVINVHD2Struct.fldRELCustPointerId
        fldTBL_INVST00 = pTINVINVHD2Struct.fldTBL_INVST00
        fldTotalExclVat = pTINVINVHD2Struct.fldTotalExclVat
        fldTotalInclVat = pTINVINVHD2Struct.fldTotalInclVat
        fldTotalDiscount = pTINVINVHD2Struct.fldTotalDiscount
        fldTotalVat = pTINVINVHD2Struct.fldTotalVat
        fldInvoiceDate = pTINVINVHD2Struct.fldInvoiceDate
        fldPaymentDate = pTINVINVHD2Struct.fldPaymentDate
        fldExpireDate = pTINVINVHD2Struct.fldExpireDate
        fldExported = pTINVINVHD2Struct.fldExported
        fldExportId = pTINVINVHD2Struct.fldExportId
        fldExportDateTime = pTINVINVHD2Struct.fldExportDateTime
        fldPaymentType = pTINVINVHD2Struct.fldPaymentType
        fldPaymentNotice = pTINVINVHD2Struct.fldPaymentNotice
        fldTransactionType = pTINVINVHD2Struct.fldTransactionType
        fldCurrency = pTINVINVHD2Struct.fldCurrency
        fldTBL_CATEG_ID = pTINVINVHD2Struct.fldTBL_CATEG_ID
        fldFlagSet1 = pTINVINVHD2Struct.fldFlagSet1
        fldUserId = pTINVINVHD2Struct.fldUserId
        fldPeppolId = pTINVINVHD2Struct.fldPeppolId
        fldPeppolStatus = pTINVINVHD2Struct.fldPeppolStatus
        ' Whatever date the struct holds is taken as is, including Date.MinValue when it was
        ' loaded from an older layout.
        fldINVStartPeriodDt = pTINVINVHD2Struct.fldINVStartPeriodDt
        fldDummy_53 = pTINVINVHD2Struct.fldDummy_53
    End Sub

    ''' <summary>
    ''' Late-bound form of FillStruct_V3. Like the other late-bound writers it takes the target
    ''' ByRef, but it only sets members and never replaces the reference.
    ''' </summary>
    Public Sub FillStructThrift_V3(ByRef pTINVINVHD2Struct As Object)
        pTINVINVHD2Struct.fldInvoiceId = fldInvoiceId
        pTINVINVHD2Struct.fldInvoiceNr = fldInvoiceNr
        pTINVINVHD2Struct.fldTBL_INVTY00 = fldTBL_INVTY00
        pTINVINVHD2Struct.fldRELCustPointerTable = fldRELCustPointerTable
        pTINVINVHD2Struct.fldRELCustPointerCd = fldRELCustPointerCd
        pTINVINVHD2Struct.fldRELCustPointerId = fldRELCustPointerId
        pTINVINVHD2Struct.fldTBL_INVST00 = fldTBL_INVST00
        pTINVINVHD2Struct.fldTotalExclVat = fldTotalExclVat
        pTINVINVHD2Struct.fldTotalInclVat = fldTotalInclVat
        pTINVINVHD2Struct.fldTotalDiscount = fldTotalDiscount
        pTINVINVHD2Struct.fldTotalVat = fldTotalVat
        pTINVINVHD2Struct.fldInvoiceDate = fldInvoiceDate
        pTINVINVHD2Struct.fldPaymentDate = fldPaymentDate
        pTINVINVHD2Struct.fldExpireDate = fldExpireDate
        pTINVINVHD2Struct.fldExported = fldExported
        pTINVINVHD2Struct.fldExportId = fldExportId
        pTINVINVHD2Struct.fldExportDateTime = fldExportDateTime
        pTINVINVHD2Struct.fldPaymentType = fldPaymentType
        pTINVINVHD2Struct.fldPaymentNotice = fldPaymentNotice
        pTINVINVHD2Struct.fldTransactionType = fldTransactionType
        pTINVINVHD2Struct.fldCurrency = fldCurrency
        pTINVINVHD2Struct.fldTBL_CATEG_ID = fldTBL_CATEG_ID
        pTINVINVHD2Struct.fldFlagSet1 = fldFlagSet1
        pTINVINVHD2Struct.fldUserId = fldUserId
        pTINVINVHD2Struct.fldPeppolId = fldPeppolId
        pTINVINVHD2Struct.fldPeppolStatus = fldPeppolStatus
        pTINVINVHD2Struct.fldINVStartPeriodDt = fldINVStartPeriodDt
        pTINVINVHD2Struct.fldDummy_53 = fldDummy_53
    End Sub

    ''' <summary>
    ''' Late-bound form of FillType_V3. As in every fill method, the overridden setters fire their
    ''' notifications as each field arrives, so listeners may see a partly filled record until the
    ''' last assignment.
    ''' </summary>
    Public Sub FillTypeThrift_V3(ByVal pTINVINVHD2Struct As Object)
        fldInvoiceId = pTINVINVHD2Struct.fldInvoiceId
        fldInvoiceNr = pTINVINVHD2Struct.fldInvoiceNr
        fldTBL_INVTY00 = pTINVINVHD2Struct.fldTBL_INVTY00
        fldRELCustPointerTable = pTINVINVHD2Struct.fldRELCustPointerTable
        fldRELCustPointerCd = pTINVINVHD2Struct.fldRELCustPointerCd
        fldRELCustPointerId = pTINVINVHD2Struct.fldRELCustPointerId
        fldTBL_INVST00 = pTINVINVHD2Struct.fldTBL_INVST00
        fldTotalExclVat = pTINVINVHD2Struct.fldTotalExclVat
        fldTotalInclVat = pTINVINVHD2Struct.fldTotalInclVat
        fldTotalDiscount = pTINVINVHD2Struct.fldTotalDiscount
        fldTotalVat = pTINVINVHD2Struct.fldTotalVat
        fldInvoiceDate = pTINVINVHD2Struct.fldInvoiceDate
        fldPaymentDate = pTINVINVHD2Struct.fldPaymentDate
        fldExpireDate = pTINVINVHD2Struct.fldExpireDate
        fldExported = pTINVINVHD2Struct.fldExported
        fldExportId = pTINVINVHD2Struct.fldExportId
        fldExportDateTime = pTINVINVHD2Struct.fldExportDateTime
        fldPaymentType = pTINVINVHD2Struct.fldPaymentType
        fldPaymentNotice = pTINVINVHD2Struct.fldPaymentNotice
        fldTransactionType = pTINVINVHD2Struct.fldTransactionType
        fldCurrency = pTINVINVHD2Struct.fldCurrency
        fldTBL_CATEG_ID = pTINVINVHD2Struct.fldTBL_CATEG_ID
        fldFlagSet1 = pTINVINVHD2Struct.fldFlagSet1
        fldUserId = pTINVINVHD2Struct.fldUserId
        fldPeppolId = pTINVINVHD2Struct.fldPeppolId
        fldPeppolStatus = pTINVINVHD2Struct.fldPeppolStatus
        fldINVStartPeriodDt = pTINVINVHD2Struct.fldINVStartPeriodDt
        ' Assigned last, after fldFlagSet1 and the other fields, so any exception from an earlier
        ' missing member also leaves this value unchanged.
        fldDummy_53 = pTINVINVHD2Struct.fldDummy_53
    End Sub

#End Region
End Class
End Namespace
