Imports LyGLB_TYPES.ENUMS
Imports LyMNM_TYPES.ENUMS
Imports LyMNM_TYPES.TYPES
Imports LyREL_TYPES.TYPES.TCDRELParameter.PL
Imports LyREL_TYPES.TYPES.TCDRELParameter.PBL
Imports LyPRP_TYPES.TYPES.TCDPRPParameter.PL

Namespace TYPES

  ''' <summary>
  ''' Describes every setting of this module. Each setting is one MNMParameterInfoType registered
  ''' from the constructor, so the full list exists as soon as an instance is created.
  ''' </summary>
  Public Class TRELParameterDescriptionType
    Inherits MNMParameterDescriptionType

    ''' <summary>
    ''' Every block follows the same pattern: create an info object, fill it, then register it under
    ''' its KeyUid. When copying a block, change ParameterCd and KeyUid, or the copy reuses an
    ''' existing key.
    ''' </summary>
    Sub New()
      ' Declared once and reassigned before every block. A With statement evaluates its object
      ' expression once, on entry, so each With block fills the instance created just above it. If
      ' a New were moved below its With, that block would write into the object already passed to
      ' AddParameterInfo instead of a new one.
      Dim mParameterInfo As MNMParameterInfoType

      ' Each entry starts from a fresh instance, so no property set for the previous entry carries
      ' over into this one.
      mParameterInfo = New MNMParameterInfoType()
      ' The constructor has no explicit MyBase.New, so the base class's parameterless constructor
      ' runs before this body. Whatever it sets up is in place when DomainInfo and
      ' AddParameterInfo are used below.
      With mParameterInfo
        ' For the entries keyed from MNMRelation, ParameterCd is the constant name with pREL_ in
        ' place of cREL_; for example, pREL_DISABLEMAP pairs with cREL_DISABLEMAP. This makes it
        ' easy to trace a code to its key.
        .ParameterCd = "pREL_DISABLEMAP"
        ' A flag entry sets three things together: ParameterType_Bln, DataType eDataType_Boolean,
        ' and Boolean literals for Value and DefaultValue. HIDESEARCH and IbanityEnabled follow
        ' the same pattern, so keep all three in step when adding another flag.
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Bln
        ' All entries use the same DomainInfo.DomainUid, which ties them to this module's domain.
        .DomainUid = DomainInfo.DomainUid
        .Title = My.Resources.Disable_the_map
        .Description = My.Resources.The_map_will_be_disabled_when_
        .Syntax = String.Empty
        ' GroupName is a literal, not a resource, so it is the same in every language. The MAP
        ' group holds this entry, MAPQUESTKEY and MASTERADDRL, which are registered first, eighth
        ' and ninth. Entries of one group therefore need not be registered next to each other, and
        ' where a group's entries are registered does not decide which group they fall into.
        .GroupName = "MAP"
        ' MNMRelation resolves to TCDRELParameter.PL.MNMRelation through the Imports. The class
        ' with the same name in TCDRELCategory.PL is not imported here.
        .KeyUid = MNMRelation.cREL_DISABLEMAP
        ' No block in this constructor sets HasCustomValue, IsReserved or IsHidden to True. All 25
        ' registrations leave these three flags False.
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_Boolean
        ' Value and DefaultValue start equal here, so the instance starts out at its default. The
        ' VIES entry and the two Ibanity URL entries are the only places where the two differ.
        .Value = False
        .DefaultValue = False
      End With
      ' The entry is keyed by KeyUid, not by ParameterCd. Changing the GUID constant changes the
      ' key the setting is registered under.
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)


      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        ' The two DOCUMENTS entries are registered back to back: this one first, then
        ' pREL_DOCPATH.
        .ParameterCd = "pREL_COMMDOCSPATH"
        ' ParameterType and DataType are set separately. A directory setting is ParameterType_Dir
        ' but has DataType String.
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Dir
        .DomainUid = DomainInfo.DomainUid
        .Title = My.Resources.Document_path_for_communicatio
        .Description = My.Resources.Directory_path_location_for_do
        .Syntax = String.Empty
        ' "DOCUMENTS", "LICENSE" and "LICENSE (EMAIL)" are distinct GroupName values, so entries
        ' are grouped by the exact text.
        .GroupName = "DOCUMENTS"
        ' KeyUid comes from a constant and ParameterCd from a literal, so the compiler checks only
        ' the constant name. A mistyped ParameterCd still compiles and is registered as written.
        .KeyUid = MNMRelation.cREL_COMMDOCSPATH
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_String
        .Value = String.Empty
        .DefaultValue = String.Empty
      End With
      ' AddParameterInfo reads mParameterInfo.KeyUid as its first argument, so the call must come
      ' after the With block. Placed before it, the key passed would be whatever a new
      ' MNMParameterInfoType holds before KeyUid is assigned.
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)

      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        ' Apart from ParameterCd, the resource keys and KeyUid, this block matches the one above
        ' field for field, including ParameterType_Dir with DataType String.
        .ParameterCd = "pREL_DOCPATH"
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Dir
        .DomainUid = DomainInfo.DomainUid
        .Title = My.Resources.DocumentPath
        .Description = My.Resources.Directory_path_location_for_re
        .Syntax = String.Empty
        .GroupName = "DOCUMENTS"
        .KeyUid = MNMRelation.cREL_DOCPATH
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_String
        .Value = String.Empty
        .DefaultValue = String.Empty
      End With
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)

      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        .ParameterCd = "pREL_EMAILBODYLIC"
        ' Subject and body are both plain text entries that start empty and have no default.
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Txt
        .DomainUid = DomainInfo.DomainUid
        ' Title and Description read My.Resources properties when this constructor runs. They
        ' therefore take the resource culture in effect at construction time, not at the time they
        ' are later displayed.
        .Title = My.Resources.Email_body_licenses
        .Description = My.Resources.Email_body_for_mailing_license
        .Syntax = String.Empty
        ' LICENSE (EMAIL) holds the body and subject entries, while the license template path
        ' below goes under LICENSE. Entries that concern licenses therefore end up in two groups.
        .GroupName = "LICENSE (EMAIL)"
        .KeyUid = MNMRelation.cREL_EMAILBODYLIC
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_String
        .Value = String.Empty
        .DefaultValue = String.Empty
      End With
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)

      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        .ParameterCd = "pREL_EMAILSUBJLIC"
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Txt
        .DomainUid = DomainInfo.DomainUid
        .Title = My.Resources.Email_subject_licenses
        .Description = My.Resources.Email_subject_for_mailing_the_
        .Syntax = String.Empty
        .GroupName = "LICENSE (EMAIL)"
        .KeyUid = MNMRelation.cREL_EMAILSUBJLIC
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_String
        .Value = String.Empty
        .DefaultValue = String.Empty
      End With
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)

      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        ' GENERAL holds this flag, the report path and the VIES endpoint, which are registered
        ' sixth, tenth and eleventh.
        .ParameterCd = "pREL_HIDESEARCH"
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Bln
        .DomainUid = DomainInfo.DomainUid
        .Title = My.Resources.Hide_search_window
        .Description = My.Resources.Hide_the_search_window_when_op
        .Syntax = String.Empty
        .GroupName = "GENERAL"
        .KeyUid = MNMRelation.cREL_HIDESEARCH
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_Boolean
        .Value = False
        .DefaultValue = False
      End With
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)

      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        ' This is registered as ParameterType_Dir with DataType String, like the two DOCUMENTS
        ' paths and the report path. It is the only member of the LICENSE group.
        .ParameterCd = "pREL_LICTMPLPATH"
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Dir
        .DomainUid = DomainInfo.DomainUid
        .Title = My.Resources.Document_path_license_template
        .Description = My.Resources.Directory_path_location_for_li
        .Syntax = String.Empty
        .GroupName = "LICENSE"
        .KeyUid = MNMRelation.cREL_LICTMPLPATH
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_String
        .Value = String.Empty
        .DefaultValue = String.Empty
      End With
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)

      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        .ParameterCd = "pREL_MAPQUESTKEY"
        ' The map key is a text entry whose Value and DefaultValue are both String.Empty. It
        ' carries no key until one is configured.
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Txt
        .DomainUid = DomainInfo.DomainUid
        .Title = My.Resources.MapQuest_key
        .Description = My.Resources.Key_for_accessing_the_open_str
        .Syntax = String.Empty
        .GroupName = "MAP"
        .KeyUid = MNMRelation.cREL_MAPQUESTKEY
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_String
        .Value = String.Empty
        .DefaultValue = String.Empty
        ' This is the only entry with a HelpLocation. The bracketed token stays literal text here;
        ' nothing in this class expands it.
        .HelpLocation = "[@DOMAIN.PATHPROGRAM]\MANUALS\LyREL00_EN_MapQuest.pdf"
      End With
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)

      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        .ParameterCd = "pREL_MASTERADDRL"
        ' Here the numeric DataType gets the Integer literal 1 for both Value and DefaultValue,
        ' while the flag entries use Boolean literals.
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Num
        .DomainUid = DomainInfo.DomainUid
        .Title = My.Resources.Master_address_line
        .Description = My.Resources.Address_line_to_be_used_for_lo
        ' This is the only entry with a non-empty Syntax. It comes from resources, so it is
        ' translated along with the title.
        .Syntax = My.Resources._1_2_3_Address_line_1_is_defau
        .GroupName = "MAP"
        .KeyUid = MNMRelation.cREL_MASTERADDRL
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_Number
        ' Value and DefaultValue are both 1, so this numeric setting never starts empty.
        .Value = 1
        .DefaultValue = 1
      End With
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)

      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        ' This is also ParameterType_Dir with DataType String, but it is filed under GENERAL
        ' rather than DOCUMENTS. Grouping by GroupName therefore places it apart from the other
        ' document paths.
        .ParameterCd = "pREL_REPORTPATH"
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Dir
        .DomainUid = DomainInfo.DomainUid
        .Title = My.Resources.Reports_Path
        .Description = My.Resources.Path_of_the_reports_templates_
        .Syntax = String.Empty
        .GroupName = "GENERAL"
        .KeyUid = MNMRelation.cREL_REPORTPATH
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_String
        .Value = String.Empty
        .DefaultValue = String.Empty
      End With
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)


      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        .ParameterCd = "pREL_VIESENDPOINT"
        ' ParameterType stays ParameterType_Txt while DataType is eDataType_Url. As with the Dir
        ' entries, the two properties are chosen independently.
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Txt
        .DomainUid = DomainInfo.DomainUid
        .Title = My.Resources.VIES_Endpoint
        .Description = My.Resources.Endpoint_for_the_european_VIES
        .Syntax = String.Empty
        .GroupName = "GENERAL"
        .KeyUid = MNMRelation.cREL_VIESENDPOINT
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        ' This is the only entry typed as eDataType_Url. Value starts empty while DefaultValue
        ' holds the service address.
        .DataType = GLBDataTypeEnum.eDataType_Url
        .Value = String.Empty
        .DefaultValue = "http://ec.europa.eu/taxation_customs/vies/services/checkVatService"
      End With
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)

      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        ' From here the six PRINTER entries run one after another through BATCHIMG. Their keys sit
        ' together under the printer heading in MNMRelation.
        .ParameterCd = "pREL_PRINTERNAME"
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Txt
        .DomainUid = DomainInfo.DomainUid
        .Title = My.Resources.Printer_name
        .Description = My.Resources.The_name_of_the_printer_if_you
        .Syntax = String.Empty
        .GroupName = "PRINTER"
        .KeyUid = MNMRelation.cREL_PRINTERNAME
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_String
        .Value = String.Empty
        .DefaultValue = String.Empty
      End With
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)

      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        .ParameterCd = "pREL_PRINTERMODE"
        ' The mode is free text with an empty default. Nothing in this block limits it to
        ' particular choices, and Syntax is left empty.
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Txt
        .DomainUid = DomainInfo.DomainUid
        .Title = My.Resources.Printer_mode
        .Description = My.Resources.The_mode_of_the_printer_USB_TC
        .Syntax = String.Empty
        .GroupName = "PRINTER"
        .KeyUid = MNMRelation.cREL_PRINTERMODE
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_String
        .Value = String.Empty
        .DefaultValue = String.Empty
      End With
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)

      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        .ParameterCd = "pREL_PRINTERIPADRESS"
        ' Address and port are separate entries: the address is text, while the port below is
        ' ParameterType_Num with eDataType_Number.
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Txt
        .DomainUid = DomainInfo.DomainUid
        .Title = My.Resources.Printer_IP_adress
        .Description = My.Resources.The_IP_adress_of_the_printer
        .Syntax = String.Empty
        .GroupName = "PRINTER"
        .KeyUid = MNMRelation.cREL_PRINTERIPADRESS
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_String
        .Value = String.Empty
        .DefaultValue = String.Empty
      End With
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)

      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        .ParameterCd = "pREL_PRINTERIPPORT"
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Num
        .DomainUid = DomainInfo.DomainUid
        .Title = My.Resources.Printer_port
        .Description = My.Resources.The_IP_port_of_the_printer
        .Syntax = String.Empty
        .GroupName = "PRINTER"
        .KeyUid = MNMRelation.cREL_PRINTERIPPORT
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_Number
        .Value = String.Empty
        .DefaultValue = String.Empty
      End With
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)

      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        .ParameterCd = "pREL_BATCHTPL"
        ' Both batch entries are ParameterType_Txt with DataType String, not ParameterType_Dir
        ' like the directory entries. Both belong to the PRINTER group.
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Txt
        .DomainUid = DomainInfo.DomainUid
        .Title = My.Resources.Batch_template
        .Description = My.Resources.The_location_of_the_template_f
        .Syntax = String.Empty
        .GroupName = "PRINTER"
        .KeyUid = MNMRelation.cREL_BATCHTPL
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_String
        .Value = String.Empty
        .DefaultValue = String.Empty
      End With
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)

      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        .ParameterCd = "pREL_BATCHIMG"
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Txt
        .DomainUid = DomainInfo.DomainUid
        .Title = My.Resources.Batch_image
        .Description = My.Resources.The_location_of_the_logo_for_t
        .Syntax = String.Empty
        .GroupName = "PRINTER"
        .KeyUid = MNMRelation.cREL_BATCHIMG
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_String
        .Value = String.Empty
        .DefaultValue = String.Empty
      End With
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)

      ' From here on, the Ibanity entries use literal English Title and Description instead of
      ' My.Resources, so they are not translated. Their ParameterCd also has no pREL_ prefix.
      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        ' The eight IBANITY entries are registered last and one after another, in the same order
        ' as their constants are declared in PBLRelation.
        .ParameterCd = "IbanityEnabled"
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Bln
        .DomainUid = DomainInfo.DomainUid
        .Title = "Ibanity enabled"
        .Description = "Is the Ibanity enabled"
        .Syntax = ""
        .GroupName = "IBANITY"
        ' The Ibanity keys come from PBLRelation, imported through TCDRELParameter.PBL, not from
        ' MNMRelation.
        .KeyUid = PBLRelation.cIbanityEnabled
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_Boolean
        .Value = False
        .DefaultValue = False
      End With
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)

      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        .ParameterCd = "IbanityUrlPrefix"
        ' Both Ibanity URL entries use ParameterType_Txt with eDataType_String, unlike the VIES
        ' endpoint, which is typed eDataType_Url.
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Txt
        .DomainUid = DomainInfo.DomainUid
        .Title = "Ibanity url prefix"
        .Description = "Ibanity url prefix"
        .Syntax = ""
        .GroupName = "IBANITY"
        .KeyUid = PBLRelation.cIbanityUrlPrefix
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_String
        ' Both URL entries start with an empty Value and a non-empty DefaultValue, the same split
        ' as the VIES entry.
        .Value = ""
        ' The prefix and the endpoint share the same default base address. Changing one default
        ' does not change the other.
        .DefaultValue = "https://api.ibanity.com"
      End With
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)

      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        .ParameterCd = "IbanityUrlEndPoint"
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Txt
        .DomainUid = DomainInfo.DomainUid
        .Title = "Ibanity url endpoint"
        .Description = "Ibanity url endpoint"
        .Syntax = ""
        .GroupName = "IBANITY"
        .KeyUid = PBLRelation.cIbanityUrlEndPoint
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_String
        .Value = ""
        .DefaultValue = "https://api.ibanity.com"
      End With
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)

      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        ' Client id, client secret and the certificate entries have no default and stay empty
        ' until they are configured.
        .ParameterCd = "IbanityClientId"
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Txt
        .DomainUid = DomainInfo.DomainUid
        .Title = "Ibanity client id"
        .Description = "Ibanity client id"
        .Syntax = ""
        .GroupName = "IBANITY"
        .KeyUid = PBLRelation.cIbanityClientId
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_String
        .Value = ""
        .DefaultValue = ""
      End With
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)

      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        .ParameterCd = "IbanityClientSecret"
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Txt
        .DomainUid = DomainInfo.DomainUid
        .Title = "Ibanity client secret"
        .Description = "Ibanity client secret"
        .Syntax = ""
        .GroupName = "IBANITY"
        .KeyUid = PBLRelation.cIbanityClientSecret
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_String
        .Value = ""
        .DefaultValue = ""
      End With
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)

      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        ' In this group the first five codes match their constant names minus the leading c. The
        ' three certificate entries do not: IbanityCertPath pairs with cIbanityCertificatePath,
        ' IbanityCertFileName with cIbanityCertificateFileName, and IbanityCertPassword with
        ' cIbanityCertificatePassword. To find where one of them is used, search by the constant
        ' rather than by the code.
        .ParameterCd = "IbanityCertPath"
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Txt
        .DomainUid = DomainInfo.DomainUid
        .Title = "Ibanity certificate path"
        .Description = "Ibanity certificate path"
        .Syntax = ""
        .GroupName = "IBANITY"
        .KeyUid = PBLRelation.cIbanityCertificatePath
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_String
        .Value = ""
        .DefaultValue = ""
      End With
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)

      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        .ParameterCd = "IbanityCertFileName"
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Txt
        .DomainUid = DomainInfo.DomainUid
        .Title = "Ibanity certificate filename"
        .Description = "Ibanity certificate filename"
        .Syntax = ""
        .GroupName = "IBANITY"
        .KeyUid = PBLRelation.cIbanityCertificateFileName
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_String
        .Value = ""
        .DefaultValue = ""
      End With
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)

      mParameterInfo = New MNMParameterInfoType()
      With mParameterInfo
        .ParameterCd = "IbanityCertPassword"
        ' This is the only entry with ParameterType_Pwd. Its DataType is still String, like the
        ' other text entries.
        .ParameterType = TMNMParameterTypeEnum.ParameterType_Pwd
        .DomainUid = DomainInfo.DomainUid
        .Title = "Ibanity certificate password"
        .Description = "Ibanity certificate password"
        .Syntax = ""
        .GroupName = "IBANITY"
        .KeyUid = PBLRelation.cIbanityCertificatePassword
        .HasCustomValue = False
        .IsReserved = False
        .IsHidden = False
        .DataType = GLBDataTypeEnum.eDataType_String
        .Value = ""
        .DefaultValue = ""
      End With
      ' This is the 25th and last AddParameterInfo call. Seventeen blocks use MNMRelation keys and
      ' eight use PBLRelation keys.
      Me.AddParameterInfo(mParameterInfo.KeyUid, mParameterInfo)


    End Sub
  End Class

End Namespace


Namespace TYPES.TCDRELParameter.PL

  ''' <summary>
  ''' GUID keys for the pREL_ entries registered in TRELParameterDescriptionType.
  ''' </summary>
  Public Class MNMRelation

    ''' <summary>
    ''' Each constant serves as a KeyUid, so every GUID must stay unique across MNMRelation and
    ''' PBLRelation.
    ''' </summary>
    Public Const cREL_COMMDOCSPATH As String = "{3B1F0B03-07CF-4E55-8664-E15D8832B364}"
    Public Const cREL_DISABLEMAP As String = "{21AC428E-7C20-4FD9-B036-D3BFE6CC3E62}"
    ''' <summary>
    ''' Public Const values are copied into each assembly that references them at compile time. A
    ''' changed GUID here therefore reaches other projects only after they are rebuilt, and until
    ''' then they keep using the old key.
    ''' </summary>
    Public Const cREL_DOCPATH As String = "{9FD44996-CAC0-463D-A405-712A9521CDA9}"
    ''' <summary>
    ''' The constants are not declared in registration order. Only the sequence of blocks in
    ''' TRELParameterDescriptionType's constructor decides the order of AddParameterInfo calls, so
    ''' rearranging declarations here changes nothing at run time.
    ''' </summary>
    Public Const cREL_EMAILBODYLIC As String = "{957CF58D-6A46-4E82-90DB-6B5AF72065C9}"
    Public Const cREL_EMAILPASSWLIC As String = "{2BA81425-CD33-4DB6-B1C8-42E1FC70E345}"
    Public Const cREL_EMAILSUBJLIC As String = "{CE1190F0-850D-4B71-9C02-11CFA37B90CD}"
    Public Const cREL_HIDESEARCH As String = "{831C1166-4944-4D49-94E2-4CB27D4119FA}"
    Public Const cREL_LICTMPLPATH As String = "{F7D2899B-E7D5-4B91-A89F-2A35720C93D1}"
    Public Const cREL_MAPQUESTKEY As String = "{1E447E39-13B4-4FBD-9AF7-FA3B62D619BA}"
    Public Const cREL_MASTERADDRL As String = "{E6B195D8-0D37-4DDD-81BF-28C94E946764}"
    Public Const cREL_SMTPHOSTLIC As String = "{1CA6D8CB-728F-4352-A028-4A2D52CF55CF}"
    Public Const cREL_SMTPPORTLIC As String = "{96440751-ECAB-48FD-8E35-486BB3FE0B33}"
    Public Const cREL_VIESENDPOINT As String = "{842416E3-F677-4A47-BA60-B5B0E445E226}"
    Public Const cREL_REPORTPATH As String = "{C3270A11-CA2C-441D-8C38-6A653499346A}"

    'Printer relations
    Public Const cREL_PRINTERNAME As String = "{44F9F341-7E2B-498B-BEB1-3A4AD3A82564}"
    ''' <summary>
    ''' These six keys match the PRINTER blocks, including BATCHTPL and BATCHIMG, which the
    ''' constructor also files under PRINTER.
    ''' </summary>
    Public Const cREL_PRINTERMODE As String = "{3D72745F-600D-499F-8CA4-370DF01CE119}"
    Public Const cREL_PRINTERIPADRESS As String = "{BDADDD73-6E8B-4FAF-AEDC-6D79C392D977}"
    Public Const cREL_PRINTERIPPORT As String = "{EFC26298-2456-4733-9508-20F7B70FCDFB}"
    Public Const cREL_BATCHTPL As String = "{98DEE82E-1F21-4313-BE09-31090AFB5A2E}"
    Public Const cREL_BATCHIMG As String = "{EC6E9CA1-4356-414D-96E5-3EAC2BCE5CAB}"

  End Class

End Namespace

Namespace TYPES.TCDRELParameter.PBL
  ''' <summary>
  ''' GUID keys for the Ibanity entries. They live in their own namespace, separate from
  ''' MNMRelation.
  ''' </summary>
  Public Class PBLRelation

    ''' <summary>
    ''' Each constant serves as the KeyUid of exactly one IBANITY block and is passed as the braced
    ''' string exactly as written.
    ''' </summary>
    Public Const cIbanityEnabled As String = "{DF93CE30-C2BA-481E-AE90-948406799147}"
    Public Const cIbanityUrlPrefix As String = "{A9187370-677A-40F7-B114-8AED575AF7F1}"
    Public Const cIbanityUrlEndPoint As String = "{566DE195-64F3-4B5F-9034-AE05A1A44E31}"
    Public Const cIbanityClientId As String = "{4199A4CA-A8F6-4DDD-84FA-B62447A05995}"
    Public Const cIbanityClientSecret As String = "{13AB1D93-4B72-4758-A029-E5044AD69759}"
    Public Const cIbanityCertificatePath As String = "{73B6CFEA-D8EA-4800-8DC9-E30A4D21807B}"
    Public Const cIbanityCertificateFileName As String = "{811B2BC4-518C-4267-A2CD-650444098EC1}"
    ''' <summary>
    ''' Nothing about this key differs from its neighbours. The entry is set apart only by the
    ''' ParameterType chosen in its block.
    ''' </summary>
    Public Const cIbanityCertificatePassword As String = "{761D6C34-9367-4C9F-B0FC-0DBF980BCD42}"

  End Class

End Namespace
