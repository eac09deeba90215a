' Holds the four permission keys for the invoice overview; TINVSecurityDescriptionType registers
' entries under these same GUID strings, written there as separate literals.
Namespace TYPES.TCDINVSecurity.PL
Public Class MNMInvoiceOverview

    Public Const CanOpen As String = "{860C42E6-4E7D-4ECD-A924-919935297985}"
    Public Const CanEdit As String = "{6E470200-C5D7-4DC9-9748-1213F5C960A3}"
    Public Const CanPrintInvoiceOverview As String = "{1B84EB52-B43F-4B78-8E2F-DC49F5E5552B}"
    Public Const CanManagePrinter As String = "{01FCC213-1782-4515-B725-B8DEC85FABFA}"

End Class
End Namespace
