Namespace TINVErrorHandling.BINVInvoicing2SLA
''' <summary>
''' Raised while building the UBL document; its registered message takes two arguments.
''' </summary>
Public Class CreateUBL
  '- Description of the error code
  Public Const MissingOrEmptyProperty As String = "{6866298A-832D-4BCE-9240-E4BB1CCD420D}"

End Class


End Namespace
