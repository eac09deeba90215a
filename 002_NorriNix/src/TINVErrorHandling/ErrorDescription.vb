' Builds the table of error texts for the invoicing, pricing, invoice overview and order
' activation codes. The constructor pairs each string code constant from the sibling classes with
' a description and a help text, then passes each pair to the inherited AddErrorInfo. Registration
' happens only in the constructor, so a new code gets a description only after a block for it is
' added here. Texts come either from My.Resources or from inline English literals. Several texts
' carry {0}-style placeholders, and the argument order they expect differs from message to
' message.
Imports CalsaZo_TYPES


Namespace TINVErrorHandling
''' <summary>
''' Inherits its description store from GLBErrorDescriptionType and adds nothing except the
''' registrations made in its constructor.
''' </summary>
Public Class ErrorDescription
  Inherits LyGLB_TYPES.TYPES.GLBErrorDescriptionType


  ''' <summary>
  ''' Every registration follows the same three steps: create a fresh GLBErrorInfoType, set
  ''' ErrorDescription and Help, then call AddErrorInfo with the code constant. The keys are the
  ''' string constants themselves, so no two classes may share a value.
  ''' </summary>
  Public Sub New()
    ' Set to a new instance before every block instead of being reused, so setting fields for one
    ' code never changes an object that was already passed to AddErrorInfo.
    Dim ErrorInfo As LyGLB_TYPES.TYPES.GLBErrorInfoType

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ' The order-activation text is read from My.Resources and so follows the resource culture,
    ' while the Peppol and UBL texts below are fixed English literals.
    ErrorInfo.ErrorDescription = My.Resources.No_order_detail_lines
    ErrorInfo.Help = My.Resources.Add_order_lines_before_order_c
    AddErrorInfo(PBLLinkCustomerToSupplierPricesExt.ActivateOrder.NoOrderDetailLines, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ' Placeholders expect the document number, then the relation, then the VAT number. If
    ' formatted with the arguments "F123", "R9" and "BE0123", the text reads "invoice / credit
    ' note F123 for relation R9 with VAT number BE0123".
    ErrorInfo.ErrorDescription = "The country for invoice / credit note {0} for relation {1} with VAT number {2} is not supported on the Peppol network."
    ' The country list is only help text, and nothing in this class decides which countries are
    ' accepted.
    ErrorInfo.Help = "The supported countries are BE, NL, LU and DE."
    AddErrorInfo(BINVInvoicing2SLA.PeppolInvoice.PeppolCountryNotSupported, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ErrorInfo.ErrorDescription = "The generated invoice {0} was not valid for sending on the Peppol network."
    ErrorInfo.Help = "Verify the generated peppol invoice."
    AddErrorInfo(BINVInvoicing2SLA.PeppolInvoice.PeppolInvoiceInvalid, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ErrorInfo.ErrorDescription = "Unable to send the invoice {0} on the Peppol network."
    ErrorInfo.Help = "Verify the recipient of the invoice."
    AddErrorInfo(BINVInvoicing2SLA.PeppolInvoice.PeppolInvoiceSendError, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ErrorInfo.ErrorDescription = "The generated invoice {0} was not valid for sending on the Peppol network."
    ErrorInfo.Help = "Verify the generated peppol credit note."
    AddErrorInfo(BINVInvoicing2SLA.PeppolInvoice.PeppolCreditNoteInvalid, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ErrorInfo.ErrorDescription = "Unable to send the credit note {0} on the Peppol network."
    ErrorInfo.Help = "Verify the recipient of the credit note."
    AddErrorInfo(BINVInvoicing2SLA.PeppolInvoice.PeppolCreditNoteSendError, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ErrorInfo.ErrorDescription = "Own relation parameter not set."
    ErrorInfo.Help = "Update the parameter own relation."
    AddErrorInfo(BINVInvoicing2SLA.PeppolInvoice.PeppolOwnRelationMissing, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ' The argument order here is customer first, invoice second and VAT number third, so it cannot
    ' follow the order of the country message above.
    ErrorInfo.ErrorDescription = "Customer {0} of invoice {1} is not registered on the Peppol network with VAT number {2}."
    ErrorInfo.Help = "Customer needs to register on the Peppol network."
    AddErrorInfo(BINVInvoicing2SLA.PeppolInvoice.cPeppolCustomerNotFound, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ErrorInfo.ErrorDescription = "Customer {0} does not except document of this type {1}"
    ErrorInfo.Help = "Customer does not accept this document type on the Peppol network."
    AddErrorInfo(BINVInvoicing2SLA.PeppolInvoice.cPeppolCustomerDocumentNotSupported, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ' Description and help both use {0} for the property and {1} for what it belongs to, so both
    ' read correctly from the same two arguments.
    ErrorInfo.ErrorDescription = "Property {0} is missing or empty for {1}"
    ErrorInfo.Help = "Make sure the property {0} is filled in for {1}"
    AddErrorInfo(BINVInvoicing2SLA.CreateUBL.MissingOrEmptyProperty, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ErrorInfo.ErrorDescription = My.Resources.Creation_of_new_invoice_subdir
    ErrorInfo.Help = My.Resources.Check_rights_or_check_database
    AddErrorInfo(BINVInvoicing2SLA.InvoiceDirectory.ErrorCreateDirectoryFailed, ErrorInfo)

    ' The six missing-table codes from here on all share the Check_if_directory_EmmptyFiles help
    ' resource, so editing that resource changes the help shown for every one of them.
    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ErrorInfo.ErrorDescription = My.Resources.Table_INVCNLNK_not_found_in_em
    ErrorInfo.Help = My.Resources.Check_if_directory_EmmptyFiles
    AddErrorInfo(BINVInvoicing2SLA.InvoiceDirectory.ErrorINVCNLNKNotFound, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ErrorInfo.ErrorDescription = My.Resources.Table_INVINVDT2_not_found_in_e
    ErrorInfo.Help = My.Resources.Check_if_directory_EmmptyFiles
    AddErrorInfo(BINVInvoicing2SLA.InvoiceDirectory.ErrorINVINVDT2NotFound, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ErrorInfo.ErrorDescription = My.Resources.Table_INVINVHD2_not_found_in_e
    ErrorInfo.Help = My.Resources.Check_if_directory_EmmptyFiles
    AddErrorInfo(BINVInvoicing2SLA.InvoiceDirectory.ErrorINVINVHD2NotFound, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ErrorInfo.ErrorDescription = My.Resources.Table_INVLOGAC_not_found_in_em
    ErrorInfo.Help = My.Resources.Check_if_directory_EmmptyFiles
    AddErrorInfo(BINVInvoicing2SLA.InvoiceDirectory.ErrorINVLOGACNotFound, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ErrorInfo.ErrorDescription = My.Resources.Table_INVST00_not_found_in_emp
    ErrorInfo.Help = My.Resources.Check_if_directory_EmmptyFiles
    AddErrorInfo(BINVInvoicing2SLA.InvoiceDirectory.ErrorINVST00NotFound, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ErrorInfo.ErrorDescription = My.Resources.Table_INVTY00_not_found_in_emp
    ErrorInfo.Help = My.Resources.Check_if_directory_EmmptyFiles
    AddErrorInfo(BINVInvoicing2SLA.InvoiceDirectory.ErrorINVTY00NotFound, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ErrorInfo.ErrorDescription = My.Resources.Parameter_INV_PAR_INVOICETBL_i
    ErrorInfo.Help = My.Resources.Add_parameter_INV_PAR_INVOICET
    AddErrorInfo(BINVInvoicing2SLA.InvoiceDirectory.ErrorParINVOICETBLNotFound, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ErrorInfo.ErrorDescription = My.Resources.Path_does_not_exist
    ErrorInfo.Help = My.Resources.Path_to_export_invoice_to_does
    AddErrorInfo(BINVInvoicing2SLA.Inter.ExportPathDoesNotExist, ErrorInfo)


    ' Among the price-calculation codes, only the region and the regional sales price entries take
    ' their help from the Check_Relation_Info resource; the rest use English literals.
    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ErrorInfo.ErrorDescription = My.Resources.Issue_with_region_definition
    ErrorInfo.Help = My.Resources.Check_Relation_Info
    AddErrorInfo(BINVPricingGroupInfoSLA.CalculateArticlePrice.ErrorDefiningRegion, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ErrorInfo.ErrorDescription = "Issue with purchase price"
    ErrorInfo.Help = "Check purchase prices"
    AddErrorInfo(BINVPricingGroupInfoSLA.CalculateArticlePrice.ErrorDefiningPurchasePrice, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ErrorInfo.ErrorDescription = "Issue with article pricegroup"
    ErrorInfo.Help = "Check article pricegroups"
    AddErrorInfo(BINVPricingGroupInfoSLA.CalculateArticlePrice.ErrorDefiningArticlePriceGroup, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ErrorInfo.ErrorDescription = "Issue with relation pricegroup"
    ErrorInfo.Help = "Check relation pricegroups"
    AddErrorInfo(BINVPricingGroupInfoSLA.CalculateArticlePrice.ErrorDefiningRelationPriceGroup, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ErrorInfo.ErrorDescription = "Issue with salesprice in region"
    ErrorInfo.Help = My.Resources.Check_Relation_Info
    AddErrorInfo(BINVPricingGroupInfoSLA.CalculateArticlePrice.ErrorDefiningSalesPriceInRegion, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ErrorInfo.ErrorDescription = "Issue with static price"
    ErrorInfo.Help = "Check static prices"
    AddErrorInfo(BINVPricingGroupInfoSLA.CalculateArticlePrice.ErrorDefiningStaticPrice, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ' This is the catch-all for price calculation, and it carries an empty help text.
    ErrorInfo.ErrorDescription = "UnknownError when calculating price"
    ErrorInfo.Help = ""
    AddErrorInfo(BINVPricingGroupInfoSLA.CalculateArticlePrice.UnknownError, ErrorInfo)

    ErrorInfo = New LyGLB_TYPES.TYPES.GLBErrorInfoType
    ' Invoice-overview selection message, also read from resources.
    ErrorInfo.ErrorDescription = My.Resources.There_was_no_invoice_selected_
    ErrorInfo.Help = My.Resources.Select_an_inovice
    AddErrorInfo(PBLInvoiceOverview2Ext.ShowInvoice.NoDocumentSelected, ErrorInfo)

  End Sub

End Class
End Namespace
