' Error code used when no invoice is selected for showing.
Namespace TINVErrorHandling.PBLInvoiceOverview2Ext
Public Class ShowInvoice
  Public Const NoDocumentSelected As String = "{EFF774D7-12F0-402D-A06B-29DDF002A1D1}"

End Class
End Namespace
