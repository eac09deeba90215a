' Holds the error code reported when an invoice export path is missing.
Namespace TINVErrorHandling.BINVInvoicing2SLA
Public Class Inter
  Public Const ExportPathDoesNotExist As String = "{0E3717D5-FD0C-407C-A7D7-04132F3C9BA8}"

End Class
End Namespace
