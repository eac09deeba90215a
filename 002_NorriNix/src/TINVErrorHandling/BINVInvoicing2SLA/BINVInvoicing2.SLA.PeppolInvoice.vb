' Error codes for preparing and sending Peppol invoices and credit notes. They cover unsupported
' countries, invalid or unsent documents, a missing own-relation parameter, and customers who
' cannot be reached or who reject a document type. ErrorDescription registers a text for each key.
Namespace TINVErrorHandling.BINVInvoicing2SLA
Public Class PeppolInvoice
  Public Const PeppolCountryNotSupported As String = "{16F24E09-2F3C-45C4-841C-AE16105A76AC}"
  Public Const PeppolInvoiceInvalid As String = "{9D09314F-70C3-47A9-9B17-08034DF25BA2}"
  Public Const PeppolInvoiceSendError As String = "{56BCF8BB-C372-4EF4-9EBB-FF8E5CB0675B}"
  Public Const PeppolCreditNoteInvalid As String = "{326C57EC-B996-4BC4-8F8D-9FE7AF43D16F}"
  Public Const PeppolCreditNoteSendError As String = "{5DD5D303-CA91-4962-B881-C975432FB84E}"
  Public Const PeppolOwnRelationMissing As String = "{010A9246-3469-4D0C-AAC8-CEB25CE63EDB}"

  Public Const cPeppolCustomerNotFound As String = "{7A1E8ED3-FA37-446F-97B5-834C7F7F5258}"
  Public Const cPeppolCustomerDocumentNotSupported As String = "{1581FB61-0F8E-46D4-BEB2-BD3F091ED27B}"

End Class
End Namespace
