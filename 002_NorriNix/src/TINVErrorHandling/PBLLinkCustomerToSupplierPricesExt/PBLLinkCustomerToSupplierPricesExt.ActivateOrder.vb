Namespace TINVErrorHandling.PBLLinkCustomerToSupplierPricesExt
''' <summary>
''' Code raised when an order is activated; its string is the key its text is registered under in
''' ErrorDescription.
''' </summary>
Public Class ActivateOrder
  '- Description of the error code
  Public Const NoOrderDetailLines As String = "{F5B21461-E6D8-4C37-A460-A8F6D86783DE}"

End Class
End Namespace
