' Defines fixed key strings, one per property, grouped into plain classes that hold nothing but
' Public Const members, so each class works only as a named scope such as EMPLOYEE.Badge or
' SALES.CreditLimit and is never instantiated for state. Every value is a GUID in the braced
' 8-4-4-4-12 form with upper-case hex, and the key is the whole string including the braces.
' Because the members are Const, the compiler copies each value into every assembly that reads it,
' so an edited value only reaches those callers after they are rebuilt. Several member names recur
' in more than one class with a different string each time, so the class name is part of which key
' is meant.
Imports LyREL_TYPES.TABLES
Namespace TYPES.TCDProperty.PL.REL
    ''' <summary>
    ''' Employee keys; DefaultTruck here and SUPPLIER.DefaultTruck hold different strings, so the
    ''' two are not interchangeable.
    ''' </summary>
    Public Class EMPLOYEE
        ''' <summary>
        ''' An ordinal string comparison against Guid.ToString() fails as written, because that
        ''' default format drops the braces and uses lower-case hex;
        ''' Guid.ToString("B").ToUpperInvariant() produces text in this form, or both sides can be
        ''' parsed to Guid before comparing.
        ''' </summary>
        Public Const Badge = "{D0439AB9-8B05-4A22-81E1-A5DD54BCBF49}"
        ''' <summary>
        ''' Shares its name with PARCEL.UserId, but the two strings differ, so each class addresses
        ''' its own property.
        ''' </summary>
        Public Const UserId = "{8D597B69-EAD1-4497-9D0C-0E45A20952D3}"
        Public Const DefaultTruck = "{140D847D-C876-4C19-A2FE-75492A000675}"

        ''' <summary>
        ''' Like every member here, this and the following keys are separate strings, so reading one
        ''' never yields another's value through the key alone.
        ''' </summary>
        Public Const ScannerRightsFile = "{0AB14B54-8D14-49E0-A3B0-405B1E378B3C}"
        Public Const ConnectedScannerId = "{5C540022-D766-41B3-94F8-DE90FBD56E98}"
        Public Const ConnectedDeviceId = "{E615EE6F-8E39-4B44-B530-9BA4EB555A68}"
        Public Const SignatureFullPath = "{A3B1EBB9-F96B-4727-8385-AB6C313EB086}"
    End Class
    ''' <summary>
    ''' Location and distribution keys; Longitude and Latitude are two independent keys, so a
    ''' coordinate pair takes two lookups.
    ''' </summary>
    Public Class GEOGRAPHIC
        Public Const Longitude = "{BFA12D2F-F527-4E5C-A0AC-867016B8D058}"
        Public Const Latitude = "{90135286-38EC-431E-AE4D-7A887A3B4027}"
        ''' <summary>
        ''' The c-prefixed names are used exactly as spelled; references elsewhere must match them.
        ''' </summary>
        Public Const cPricingRegion = "{53B496C0-C9BC-41D1-88CA-13ED118A58AB}"
        Public Const cShipmentRegion = "{B40382FB-C3D7-4C17-80F3-89D97AFB5F71}"
        Public Const cDistributionCode = "{59089984-65BB-41E3-A58F-DA44D83E3EAE}"
        Public Const cTargetDistributionCode = "{77FD42AD-0EEE-4C6D-AA4A-201C38BC8AC0}"
        Public Const cDistributedBrands = "{108430AA-D939-46CE-9372-F74DCDB0D4B4}"
    End Class
    ''' <summary>
    ''' Holds only two keys.
    ''' </summary>
    Public Class BOOKINGINFO
        Public Const BookCustId = "{D5CA7254-6CA2-4E78-BE57-013C015FC791}"
        Public Const BTWCode = "{D40EA7EA-164B-4815-9511-2096CA304D56}"
    End Class
    ''' <summary>
    ''' Sales-side keys; CreditLimit, Valuta and cIdentificationUID also exist in PURCHASE with
    ''' other strings, so SALES.CreditLimit and PURCHASE.CreditLimit address two different
    ''' properties.
    ''' </summary>
    Public Class SALES
        Public Const Representative = "{C8ED1D9B-49C7-4C57-A4E2-18831BA51262}"
        Public Const CreditLimit = "{2622BB50-4E3A-400B-8585-6ACB9DD7CB2A}"
        Public Const OrderWarning = "{DA368D63-77A5-4E37-80B1-72B42EB6E126}"
        Public Const Valuta = "{1055C2A1-FFF9-4453-80AD-B21224B59ED6}"
        Public Const PrePayment = "{C2ED0F43-F45F-4277-853E-E4E0B1078674}"
        ''' <summary>
        ''' TANKCLEANING_INVOICING has members named ElectronicInvoice and ElectronicInvoiceEmail
        ''' with different strings; VB ignores the case difference in the names, but the values
        ''' still differ.
        ''' </summary>
        Public Const ElectronicInvoice = "{F0B4ABAB-F7F7-4812-BE00-A8FAA1AE67D0}"
        Public Const ElectronicInvoiceEMail = "{6DFDFCCA-1493-4B99-9AC1-B2D306F58974}"
        Public Const ElectronicOrderEMail = "{701F1826-412B-4CC4-A9E5-3AD04BFF757C}"
        Public Const StandardDeliveryPeriod = "{929E9DE0-F245-49CF-8FC5-59DB3713D1EB}"

        Public Const InternalOrderEmail = "{C969ACA4-FDB6-4E41-8674-30289E984BFB}"
        Public Const KeepCancelExpirePeriod = "{C2CE726E-17B9-4496-8550-ED585B1FF07A}"
        Public Const cIdentificationUID = "{BF892946-C521-446F-9B6D-588BD7287A0B}"
    End Class
    ''' <summary>
    ''' Delivery keys; PurchaseCommunicationType, the four PurchOrderEmail names, ExportFormat and
    ''' the three FTP names repeat in PURCHASE, each class with its own strings, so moving a
    ''' reference from one class to the other silently switches to a different key.
    ''' </summary>
    Public Class DELIVERY
        Public Const ElectronicDeliveryNote = "{285E0CCB-9043-4E50-A648-34EE6F40D606}"
        Public Const ElectronicDeliveryNoteEmail = "{CBCC3318-2503-4A05-B9FE-00D469628A88}"
        Public Const AddDeliveryNoteToParcel = "{81D2A444-CDE4-4FD0-BB6C-94E8EB3858AE}"
        Public Const CreatePreannouncementDocument = "{26713515-7F8A-444A-8157-59B74E3A0831}"
        Public Const PurchaseCommunicationType = "{DDB213E5-DA20-4394-A210-982B26641299}"
        Public Const PurchOrderEmailFrom = "{BD6B6B31-694C-43DF-8709-D5EE060C98ED}"
        Public Const PurchOrderEmailTo = "{3111F0D3-B253-4ECA-BE21-6D8365E668D6}"
        Public Const PurchOrderEmailcc = "{173E5A53-11F1-4B75-A321-AD57FD8C4933}"
        Public Const PurchOrderEmailbcc = "{797B569B-34CD-443E-8156-CCB3FD3AF7F8}"
        Public Const ExportFormat = "{F110295A-DE84-4D08-AA45-1AA707726E90}"
        ''' <summary>
        ''' FTPPath, FTPUser and FTPPassword appear in DELIVERY, PURCHASE and INVOICING_INFO, three
        ''' trios with nine distinct strings.
        ''' </summary>
        Public Const FTPPath = "{0F09B819-4184-4B9D-9EFC-CDAC12F77F32}"
        Public Const FTPUser = "{301639F6-B6E4-4F98-83B4-A71F793A7254}"
        ''' <summary>
        ''' A GUID-format key string like its neighbours, not a credential value itself.
        ''' </summary>
        Public Const FTPPassword = "{21E439E5-F74A-4117-85E2-E8FA947741ED}"
        Public Const PreferredTransporter = "{5FE9819B-E9FC-4BAD-B961-25C037808FA6}"
        Public Const Incoterms = "{914FA63B-3412-4466-82DA-25DF43B7403F}"
    End Class
    ''' <summary>
    ''' Four separate keys: creation time, creation user, last change time and last change user.
    ''' </summary>
    Public Class LOG_INFO
        Public Const CreationDateTime = "{4AB60DF4-4E66-4329-9C8B-9877A1E08552}"
        Public Const CreationUser = "{FB3622FA-0E8D-4B1C-BD2A-3ACA098AF59C}"
        Public Const LastChangedDateTime = "{17C7EE9C-A567-47D4-88FA-2D1AE0A03C0D}"
        Public Const LastChangedUser = "{7DC49CD9-6725-4C33-BAEE-E60477D29A0C}"
    End Class
    ''' <summary>
    ''' Purchase keys; IncludePrices is the only member whose name appears in no other class, while
    ''' the rest share names with SALES, DELIVERY or INVOICING_INFO members but never their strings.
    ''' </summary>
    Public Class PURCHASE
        Public Const CreditLimit = "{BEC38FA5-DAA2-4F5D-A385-55DAB9D06F21}"
        ''' <summary>
        ''' PaymentCondition exists here, in INVOICING_INFO and in TANKCLEANING_INVOICING, each with
        ''' its own string.
        ''' </summary>
        Public Const PaymentCondition = "{55994DBE-ECE7-441B-A8CB-F1564ACE680D}"
        Public Const Valuta = "{D3E0F7EF-7A8F-423C-8000-8068AB72C55D}"
        Public Const PurchaseCommunicationType = "{B9A228BF-76F1-46BF-8253-5D593AF2F0FD}"
        Public Const PurchOrderEmailFrom = "{7B37C0D0-3563-4ECB-9B12-5B6FA3826208}"
        Public Const PurchOrderEmailTo = "{A89AB59D-9C61-43B2-9CE5-7955956508C0}"
        Public Const PurchOrderEmailcc = "{0CD8E2E1-29B3-4632-9770-D37B452B4551}"
        Public Const PurchOrderEmailbcc = "{D08AE220-FCDA-47A2-8150-FBBDD1C9B9FD}"
        Public Const ExportFormat = "{D59454E3-556D-4FC9-BE84-378F08DCD693}"
        Public Const IncludePrices = "{6D1935E1-7634-4447-B6A5-8D5482A77B68}"
        Public Const FTPPath = "{1117C54F-2AEC-42B3-94E3-074D4201539C}"
        Public Const FTPUser = "{40235E0E-9E10-4B88-B1B4-F62925577F65}"
        Public Const FTPPassword = "{45F4FDB6-BF5B-453D-A4D8-10F8961DF95A}"
        Public Const cIdentificationUID = "{C2B9F382-4D16-4B8C-AC2B-5FC5F5A73FA6}"
    End Class
    ''' <summary>
    ''' One key per identifier kept for an outside system; EclicId and EclicMasterVatId are two
    ''' distinct keys.
    ''' </summary>
    Public Class EXTERNAL_LINKS
        Public Const ExternalId = "{AE9DC4F3-A538-40C7-A912-DA2DC6A630FF}"
        Public Const EclicId = "{029D2D16-8A76-45AE-BE43-27F485766013}"
        Public Const MundoId = "{242431E4-1E96-4406-B508-807CDDFA3C99}"
        Public Const SalesLedgerCompanyCode = "{FFB27161-3ED0-4181-A25E-852402B32FAC}"
        Public Const CompanyGroupCode = "{47E07EB0-2661-488C-B410-D0F3C769374E}"
        Public Const EclicMasterVatId = "{D535D9EB-CCA7-43CD-8EA9-2534D987D875}"
    End Class
    ''' <summary>
    ''' Holds a single key.
    ''' </summary>
    Public Class APPSETTINGS
        Public Const ConfirmationEmail = "{8D169CEA-8BE2-4768-86D5-F8B46E0179C6}"
    End Class
    ''' <summary>
    ''' The largest group; UseRoundingSystem and RoundingFactor are separate keys, as are
    ''' TransportCost and FixTransportCost, so each of those pairs is two lookups.
    ''' </summary>
    Public Class INVOICING_INFO
        Public Const VatCode = "{FE8619AB-982E-4EEC-A679-00479019A62E}"
        Public Const VatType = "{EF880705-FE23-410F-8538-6A8302523D9D}"
        Public Const UseRoundingSystem = "{EDFFB6A6-A349-4303-8625-CE71C6E43257}"
        Public Const RoundingFactor = "{65D6FC83-6901-499C-9C39-E6D50F5C3074}"
        Public Const InvoicePerOrder = "{08F5D31E-A2F6-4614-B652-5633D7DCCFBF}"
        Public Const InvoicePerColli = "{AE31AF45-BAEF-40B2-B3FF-3995FE343146}"
        Public Const InvoiceCollection = "{6599155A-9B39-46BA-A9AE-5AD0F8145067}"
        Public Const MergeInvoice = "{2A8B9610-ED29-420F-B454-1C8AA1119160}"
        Public Const InvoicePeriod = "{E23616AC-8456-4559-95C1-7D9B170241FA}"
        Public Const InvoiceType = "{228D09E7-1655-4BF8-BBA4-53FCD5E9B4BE}"
        Public Const PaymentCondition = "{2C6CFE05-E072-42A2-B1FB-0E6CF6F87D42}"
        Public Const MinRevenuePerDay = "{C86F8ABC-E523-4025-BB0A-B24D48BF939D}"
        Public Const TransportCost = "{5761AB5C-6AF7-4210-9849-29388D54691C}"
        Public Const FixTransportCost = "{58C7EB43-B282-4BFA-BD58-F300C856542E}"
        Public Const PickUp = "{6A0270DF-EDC6-4716-A77F-6ABACC18BC72}"
        Public Const OrderCollection = "{EB369CCE-DE62-4247-8425-42EFEB453112}"
        Public Const BackOrderInfoWithInvoice = "{D032539B-036D-4176-9CEC-32A7200EAAB0}"
        Public Const InvoiceReportNumber = "{3C477E82-C7D3-4B34-A40F-1F06EA1D78E7}"
        Public Const LastInvoiceDate = "{ED8FFDD8-8862-4DC9-AF8B-F6FE94BAD5B3}"
        ''' <summary>
        ''' Third FTP trio, distinct from the DELIVERY and PURCHASE ones.
        ''' </summary>
        Public Const FTPPath = "{8BBF501C-B90A-4466-B927-CB5FB77FDA22}"
        Public Const FTPUser = "{3B56A756-A11D-49A9-8DBC-5659A521DDCC}"
        Public Const FTPPassword = "{BF283846-7BCD-4EAA-B78C-F91F9B94003B}"
        ''' <summary>
        ''' Separate from every key in PeppolInformation.
        ''' </summary>
        Public Const PeppolInvoice = "{F200420B-18BE-4140-87B8-3D7A961F18BA}"
    End Class
    ''' <summary>
    ''' CanOrder and HidePrices also appear in DEVICES with different strings, so the class chosen
    ''' decides which property is read.
    ''' </summary>
    Public Class WIUSE
        Public Const OESPriceBasedOnOEM = "{FF509FEE-9F92-4F33-84E8-1AC9EAE1D44A}"
        Public Const EnableInformex = "{0CD275C2-B2F1-47C7-8F78-B5A741765972}"
        Public Const CanOrder = "{FCFBD9DA-7A8C-418A-98B5-39482BB263EB}"
        Public Const HidePrices = "{7BB51AFC-4BD2-4CEA-BBAA-BB6081EAE845}"
        Public Const IsWACSCustomer = "{C67E169D-3D8D-455A-9E8C-53AAED593B2E}"
        Public Const SingleBrand = "{2560C73A-A5B2-443B-9E21-B604AEF287F8}"
        Public Const SingleBrandShortCode = "{E86E3966-EA7F-46DF-9FA9-A7E642D27BC4}"
        Public Const OrderAtSpecificSupplier = "{E5223D34-E2C3-4535-9D54-0DB3DA8C9C75}"
        Public Const SpecificSupplierId = "{5DD89A36-C108-4CA9-A3A9-241196CCC956}"
        Public Const IsAlphaScaleCustomer = "{71870098-B836-4393-9684-9DD329FE41C5}"
        Public Const CategoryId = "{92C22961-6290-446B-AB39-6A449A7C27AC}"
        Public Const CurrentVersion = "{7EF4EA99-511F-4504-B1CA-7EDF8FF84B17}"
        Public Const MultipleBrandSelection = "{110D410D-8D11-43E1-A1C7-88E71FF3DD99}"
        Public Const HidePriceLists = "{A974E6E4-604B-492E-82D8-D6A810FF87C2}"
        Public Const CanDownloadReplacements = "{B9AA966C-6DAC-46EB-95CE-537F9108458A}"
        Public Const CanDownloadProperties = "{8A9E6318-E1AA-4447-978E-2845BB6ADDFB}"
        Public Const ShowBrutoForExport = "{D300EE38-0E1B-48ED-9993-9D3F16C3889C}"
        Public Const WiuseRegistrationEMail = "{6F4F170B-6389-45C5-9023-2ABE61D54935}"
        Public Const EnablePromoPrices = "{CB2593EE-7564-4193-9AAD-8119FDAEC02C}"

    End Class
    ''' <summary>
    ''' The four ICOrderLocation members are independent keys, one each for type, path, user and
    ''' password.
    ''' </summary>
    Public Class INTERCOMPANY
        Public Const ICCategory = "{178219B9-3234-46DF-88A2-9190F2DBE7A9}"
        Public Const MyUniqueId = "{6AD4F37E-7EAB-4C02-8B9C-4E8CB545FCA3}"
        Public Const ICOrderLocationType = "{E0D3F7BE-9114-4136-A418-1FA4D7334E45}"
        Public Const ICOrderLocationPath = "{72FD825B-632A-4857-9DE1-443BDFF2490E}"
        Public Const ICOrderLocationUser = "{A1E72158-C5FF-445E-B85B-2CAA364BF75C}"
        Public Const ICOrderLocationPassword = "{3D527600-5641-4381-9DD2-006162FAA27A}"
    End Class
    ''' <summary>
    ''' LoginPassword, LoginPasswordSalt and LoginPasswordIterration are three separate keys;
    ''' ServerHost shares its name with PARCEL.ServerHost but not its string.
    ''' </summary>
    Public Class SECURITY_INFO
        Public Const LoginAccount = "{FC7AC94F-8C00-4AD6-911D-2C75926B022D}"
        Public Const LoginPassword = "{3B809BF2-BDBD-432D-A71D-E34B00859296}"
        Public Const LoginPasswordSalt = "{BD29F9E3-2F2B-4C24-8B35-B34724791ACA}"
        Public Const LoginPasswordIterration = "{815604F8-1017-4669-BA5F-D067A867D8B7}"
        Public Const LoginToken = "{0A282429-217E-4D79-80B1-8B53D154B59B}"
        Public Const LoginTokenValidUntil = "{48308FF1-F790-4681-9F17-190BB0C63BC4}"
        Public Const ServerHost = "{BBDC6246-0D89-4F11-87FC-ABFD3575C42F}"
        Public Const HostPath = "{112CE981-6D44-48AA-B3DF-E59FB4A43D92}"
        Public Const PortNumber = "{09F986E4-305B-4882-A081-4529A3D2EDF0}"
    End Class
    ''' <summary>
    ''' Device keys; ComPort, BaudRate, Databits, Parity and StopBit are each a key of their own, so
    ''' a full serial setting takes five lookups.
    ''' </summary>
    Public Class DEVICES
        Public Const PartNumber = "{3EEED994-8E80-4B97-B72A-944E8E00321A}"
        Public Const SerialNr = "{A1FED42B-4A1C-4B80-A8BA-CDE423A0163A}"
        Public Const CommunicationType = "{B0967F65-4848-4DE8-839E-1DEC8E7CEB3B}"
        Public Const CommunicationProtocol = "{D730B9FD-10B9-4750-84AC-DADA2CFB5DFC}"
        Public Const CanOrder = "{87B1238E-B89E-4DCD-A615-B2ABF8B4E902}"
        Public Const HidePrices = "{C4BF784C-65E6-4FC3-A6D0-2A346AB7D6A6}"
        Public Const Gateway = "{C2D66547-8AB6-477B-906E-35E648157471}"
        Public Const ComPort = "{6834AAEC-C940-4A85-8E93-E34267F117B0}"
        Public Const BaudRate = "{51F6FF27-47AD-42FF-A008-3152C70AE5E5}"
        Public Const Databits = "{FA851A19-47B0-4E77-86FB-313C669EF979}"
        Public Const Parity = "{4A5A3B6F-ADC6-4B11-8F3D-053C234554DB}"
        Public Const StopBit = "{18ECE3DC-E031-4C30-A35D-2D086F4A44C1}"
        Public Const WindowsPrinterName = "{6989C7C3-499C-4079-9CA3-9D43F2E568D7}"
    End Class

    ''' <summary>
    ''' Holds a single key; the blank lines contain no members.
    ''' </summary>
    Public Class ExternalDevices

        Public Const TargetThriftEndpoint = "{DA0F78DC-532F-417D-ABC9-4B2C7AC6B1A3}"


    End Class

    ''' <summary>
    ''' Holds a single key.
    ''' </summary>
    Public Class OrderInputInformation

        Public Const ArticleDescriptionCode = "{67F27FF9-A046-430C-8F12-0BD30837685B}"

    End Class
    ''' <summary>
    ''' Holds a single key.
    ''' </summary>
    Public Class CERTIFICATEN
        Public Const CertificateId = "{9C3D4D1E-AF0E-4712-A34A-CB7F79ACF7AD}"
    End Class
    ''' <summary>
    ''' DefaultTruck here differs from EMPLOYEE.DefaultTruck.
    ''' </summary>
    Public Class SUPPLIER
        Public Const SupplierShortCode = "{E0C4EE42-3DEE-4FCB-B2DE-44B3E739955D}"
        Public Const DefaultTruck = "{F30ABECD-1925-4B0B-813E-2722B1CBF730}"
    End Class
    ''' <summary>
    ''' LicensePlate exists in TRUCK, TRAILER and VEHICLE with three different strings, and CustomId
    ''' differs between TRUCK and TRAILER.
    ''' </summary>
    Public Class TRUCK
        Public Const LicensePlate = "{C5C9CD5A-BAC7-4E3F-85E7-ECC8DCF7016B}"
        Public Const CustomId = "{F2FDF56D-E2B3-48F8-B573-4508E130A1F5}"
    End Class
    Public Class TRAILER
        Public Const LicensePlate = "{8E47AFE7-8811-4694-B19E-0B08CB66ED2A}"
        Public Const CustomId = "{8B0FA79A-B39C-456E-A5B1-5A5510E4C9EF}"
    End Class
    ''' <summary>
    ''' ElectronicInvoice and PaymentCondition repeat names from SALES and INVOICING_INFO with other
    ''' strings.
    ''' </summary>
    Public Class TANKCLEANING_INVOICING
        Public Const QuantityDiscount = "{DBC3675D-0113-4B47-8ACE-EA80262FA216}"
        Public Const InGroup = "{64F2BD33-2A61-4CBB-8D15-5A5711F34784}"
        Public Const PercentageDiscount = "{DA1C36FD-3E05-4AC7-98C9-FE3E0B361D59}"
        Public Const ElectronicInvoice = "{DAE5688D-556F-490D-8639-0D0154EF3606}"
        Public Const ElectronicInvoiceEmail = "{42D0B636-FA37-47A5-B824-4B96CF9FD4EE}"

        Public Const PaymentCondition = "{B0558F3D-B653-4B11-970A-B14729004B00}"
        Public Const PaymentDays = "{9AC1D0DA-DD02-43EB-87FC-5F9086FAE545}"

        Public Const FreeQuantity = "{1502DD7A-CDB0-4C33-99AA-7E943CF819C0}"
        Public Const WeighQuantity = "{636E67B8-63D1-4586-A983-8AB96C1EABE2}"
    End Class
    ''' <summary>
    ''' Report_1 to Report_5 have unrelated strings, so a report number cannot be turned into a key
    ''' by arithmetic or formatting; each number has to be mapped to its constant explicitly, for
    ''' example 3 to Report_3.
    ''' </summary>
    Public Class REPORTING
        Public Const Reporting = "{FA9C7C5E-B33F-4A22-B798-0F99798E8FE1}"
        Public Const Report_1 = "{EB96F8ED-03BB-48C1-BD9F-FFAA99703967}"
        Public Const Report_2 = "{339EA101-79C9-4109-8672-BD1C1C4469B2}"
        Public Const Report_3 = "{F8723336-C35C-47C9-BE1C-4316904DD48A}"
        Public Const Report_4 = "{5EFC42C3-1F1B-419A-8037-D250D82C44C4}"
        Public Const Report_5 = "{EB1C1ADA-ED74-47C3-960E-868AE2EA7036}"
    End Class
    Public Class VEHICLE
        Public Const LicensePlate = "{467AC8EE-1FD9-447B-8FA8-D35001CA9BD6}"
        Public Const VIN = "{01C6EA6A-E2E2-4C55-AF38-5451ABA00E41}"
        Public Const CO2 = "{677BD275-D50E-4CC6-B7DF-A416B23903A6}"
        Public Const Classification = "{4E65A8E1-2C88-4995-A0EC-F768D1855E0D}"
    End Class
    ''' <summary>
    ''' UserId and ServerHost reuse names from EMPLOYEE and SECURITY_INFO with different strings.
    ''' </summary>
    Public Class PARCEL
        Public Const LabelType = "{D6E8A4E8-F0AA-4183-83C6-35F82F87E7C2}"
        Public Const Account = "{8577E11B-F4CB-426F-9991-80F31AF7D50C}"
        Public Const Password = "{968C217E-32A8-4830-8544-F60273834A08}"
        Public Const UserId = "{DFC5670A-D732-4670-9069-8782EF4FB913}"
        Public Const ServerPort = "{95A6BD6D-7C12-49FD-81DA-18307BEA191D}"
        Public Const ServerPath = "{0488B8DB-D475-481C-81D0-36980626C287}"
        Public Const ServerHost = "{6C6A9D20-826D-4407-8957-952E7D53A463}"
        Public Const APIKey = "{ABA303FB-4DA4-4A29-AA88-E3CAD57E5AB0}"
        Public Const ClientCode = "{DDCD4A31-E58B-471D-A3C4-C5077975EEAE}"
        Public Const AgencyCode = "{2A54E7AB-CAB9-49C6-8F3D-B6CB57F8DFE0}"
        Public Const TourCode = "{31588163-82EF-4DB6-8695-D487660A2653}"
        Public Const DocumentPath = "{5D58B7A5-7781-4814-B729-823E32F759C6}"
        Public Const OverwriteSender = "{57F6B8FE-8239-42B3-9EA8-5FBC69F0764C}"
    End Class
    ''' <summary>
    ''' Two scheme and value pairs, with each half stored under its own key.
    ''' </summary>
    Public Class UBL
        Public Const IdentificationSchemeId = "{3A5FCBD2-A667-4E5E-93AB-642CA746C658}"
        Public Const IdentificationValue = "{86617FFF-FA16-411D-9D0E-9CC62C8DCBA0}"
        Public Const EndpointSchemeId = "{A10D9B30-ED6A-4AE6-B850-B6104F989C96}"
        Public Const EndpointValue = "{46A37E10-5F79-4442-91D7-09A27BC6E3B6}"
    End Class
    ''' <summary>
    ''' ExtraParameter1 to ExtraParameter5 follow the same rule as REPORTING: nothing links the
    ''' number in the name to the string.
    ''' </summary>
    Public Class EIFStock
        Public Const DllName = "{7525ABA0-868F-4DE3-A5C8-CCAFB00AAE94}"
        Public Const UserName = "{6117B9C4-B509-4B5E-BB95-C46DE40544D8}"
        Public Const PassWord = "{2C7BCAFC-22F4-4381-A692-2EE00BEED5CA}"
        Public Const EndpointStock = "{6FB76CA7-BB65-481A-BD10-02CC77850741}"
        Public Const EndpointAuth = "{7D5ED741-FEED-47DD-929F-240ABF50A29D}"
        Public Const SupportedBrands = "{F7E3DD5A-3370-403C-9EA7-0406171ECF89}"
        Public Const ExtraParameter1 = "{2FF1B1CE-9801-4598-9414-8033D90EEEBE}"
        Public Const ExtraParameter2 = "{070C7DAB-3228-4B6E-8747-8FBFC9CD527D}"
        Public Const ExtraParameter3 = "{3092B1DB-88FB-48AF-91AD-0690BD1B4EF9}"
        Public Const ExtraParameter4 = "{85C054BD-ECEE-4942-B858-EBE1EAD0A197}"
        Public Const ExtraParameter5 = "{5ED8315D-D561-4BA1-BD2C-BE8FE9DE5390}"
    End Class
    ''' <summary>
    ''' Three independent keys.
    ''' </summary>
    Public Class RetourInformation
        Public Const ClaimPeriod = "{8BE69BC4-5628-4C56-935E-71135F556121}"
        Public Const TransportConditions = "{1037807E-C22C-46EF-8EC3-30DFE8CCEC72}"
        Public Const RetourEmailTo = "{4E0BA206-A893-4153-B331-0FED30616D5D}"
    End Class

    ''' <summary>
    ''' PeppolContactEmail and ContactEmail, PeppolIbanId and Iban, and PeppolNameId and PeppolName
    ''' are pairs of separate keys with different strings.
    ''' </summary>
    Public Class PeppolInformation
        Public Const PeppolId = "{4FB46F4E-7FC3-47AB-BA95-A5AA71689193}"
        Public Const BE_EnterpriseNumber = "{4E379753-4006-4505-8B4C-A6C8F9970023}"
        Public Const LU_NationalIdentificationNumber = "{D103CC1B-4852-4B2F-9106-2AE6B7D218D2}"
        Public Const NL_KvkNumber = "{13DDE7CB-2DD1-4AF3-8633-1E700D7A05E6}"
        Public Const PeppolContactEmail = "{01A83FEF-B7AC-46F1-84FD-B10099538859}"
        Public Const PeppolIbanId = "{B597C49E-C3E5-400D-B22F-DEE01A1049CE}"
        Public Const Iban = "{C665C8FF-65C4-4572-897A-3F42C597B3CB}"
        Public Const PeppolNameId = "{E15E592B-C5CD-4E5B-9B29-04EDC47A3117}"
        Public Const PeppolName = "{E52CC214-D372-4BA0-93B9-699902945A37}"
        Public Const ContactEmail = "{D1CC5BD9-38CD-4C51-BE7E-A553A4D06E29}"
        Public Const Homepage = "{51704D0B-B2A0-4308-B53E-97A43260B8D5}"
        Public Const PhoneNumber = "{0B523942-3C59-4A4E-9403-EAA9F9B0BD45}"
        Public Const SupportEmail = "{F8541F75-1758-48E7-B1DA-3222BB2E88B7}"
        Public Const SupportPhone = "{3C922501-77D2-4C26-9229-12A304C066DF}"
        Public Const SupportUrl = "{5C6C01E1-7EE7-4C6E-BD36-6194CE60D037}"
        Public Const RepresentativeIdScanPath = "{2709AD28-5BD4-455A-BA3E-FD28542E2E52}"
        Public Const BusinessRegisterScanPath = "{812A0520-FDC0-4EE0-B882-F971E30653E9}"
        Public Const OnBoardingStatus = "{F4E8D932-D351-4F4C-AF74-B1C544EC89AA}"
    End Class

    ''' <summary>
    ''' Holds a single key.
    ''' </summary>
    Public Class PowerBIInformation
        Public Const PowerBIAccount = "{94DE5043-C0D0-456D-AC99-5611C7F31C7A}"
    End Class

End Namespace
