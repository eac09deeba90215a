' Error codes for setting up invoice directories: one for a failed subdirectory creation, others
' for missing tables and a missing invoice-table parameter. Each string is a key that the
' ErrorDescription constructor registers together with its text.
Namespace TINVErrorHandling.BINVInvoicing2SLA
Public Class InvoiceDirectory
  '- Description of the error code
  Public Const ErrorCreateDirectoryFailed As String = "{772EA333-2AD6-41C6-816C-F559B5772065}"
  Public Const ErrorINVCNLNKNotFound As String = "{76FCCB2B-8BA8-41FF-9C85-EC2114F23C0A}"
  Public Const ErrorINVINVDT2NotFound As String = "{97588F2F-48EE-409A-82FD-1870FA7B1D80}"
  Public Const ErrorINVINVHD2NotFound As String = "{25FAF317-A557-403B-B117-9A4FD709EB69}"
  Public Const ErrorINVLOGACNotFound As String = "{228BCA23-B79F-412B-8A23-B65E651C39E7}"
  Public Const ErrorINVST00NotFound As String = "{8CA127C7-8967-4ACB-B2D0-6B5B914AF0C5}"
  Public Const ErrorINVTY00NotFound As String = "{D9CCE1D7-56EB-4D91-B8B7-3676C6CE7FFF}"
  Public Const ErrorParINVOICETBLNotFound As String = "{B805508A-2DDD-422A-B69B-7A466F20F88E}"


End Class


End Namespace
