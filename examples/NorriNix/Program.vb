Imports NorriNix.EXT
Imports NorriNix.TYPES

''' <summary>
''' Shows an invoice header's status, type and flags for the codes given on the command line, sends
''' it through the V3 structure and back, converts a price with one alternative to its structure,
''' and looks up an error code in the invoicing error catalogue.
''' Usage: NorriNixExample.exe [status] [type] [flagset]
''' </summary>
Module Program

    ''' <summary>
    ''' Optional arguments are read by position: status code, type code, then flag set. Each is
    ''' parsed with CLng, so a non-numeric argument throws before anything is printed.
    ''' </summary>
    Function Main(ByVal args() As String) As Integer
        Dim lHeader As New TINVINVHD2Ext
        ' Clear runs first so every field starts from its reset value before the few below are
        ' set. The V3 round trip then shows which of them survive.
        lHeader.Clear()
        lHeader.fldInvoiceNr = "2024-0042"
        lHeader.fldTBL_INVST00 = If(args.Length > 0, CLng(args(0)), 1)
        lHeader.fldTBL_INVTY00 = If(args.Length > 1, CLng(args(1)), 0)
        ' The default 5 sets bits 1 and 4 of the flag set. With no arguments the header therefore
        ' shows printed and published, but neither mailed nor exported.
        lHeader.fldFlagSet1 = If(args.Length > 2, CLng(args(2)), 5)
        lHeader.fldTotalExclVat = 250D
        lHeader.fldPeppolStatus = "SENT"
        Console.WriteLine("Invoice {0}: status {1}, type {2}", lHeader.fldInvoiceNr, lHeader.InvoiceStatus, lHeader.InvoiceType)
        Console.WriteLine("  printed {0}, mailed {1}, published {2}, exported {3}", lHeader.IsPrinted, lHeader.IsMailed, lHeader.IsPublished, lHeader.IsExported)

        Dim lCopy As New TINVINVHD2Ext
        lCopy.FillType_V3(lHeader.FillStruct_V3())
        Console.WriteLine("  after the V3 structure: {0}, total excl. VAT {1}, Peppol {2}", lCopy.fldInvoiceNr, lCopy.fldTotalExclVat, lCopy.fldPeppolStatus)
        ' The unversioned structure carries no Peppol fields. Refilling the same copy from it
        ' resets the Peppol status to an empty string, so the line below prints it empty.
        lCopy.FillType(lHeader.FillStruct())
        Console.WriteLine("  after the unversioned structure: Peppol status '{0}'", lCopy.fldPeppolStatus)

        Dim lPrice As New TINVArticlePriceInfoType
        lPrice.Clear()
        lPrice.flxArticleName = "BOS-0451103219"
        lPrice.flxGrossPrice = 12.5D
        lPrice.flxGrossPriceInclVat = 15.13D
        lPrice.flxTARTArtic.fldName = lPrice.flxArticleName
        Dim lAlternative As New TINVArticlePriceInfoType
        lAlternative.Clear()
        lAlternative.flxArticleName = "MAN-W712/75"
        lAlternative.flxGrossPrice = 11D
        lPrice.flxTINVArticlePriceInfoCollObsAlternatives.Add(lAlternative)
        Dim lPriceStruct = lPrice.FillStruct()
        ' Element 0 of the alternatives array exists only because one alternative was added above.
        ' With none, this indexing would throw.
        Console.WriteLine("Price structure: {0} gross {1} ({2} incl. VAT), {3} alternative(s): {4} at {5}",
                          lPriceStruct.flxArticleName, lPriceStruct.flxGrossPrice, lPriceStruct.flxGrossPriceInclVat,
                          lPriceStruct.flxTINVArticlePriceInfoAlternativesStructColl.Length,
                          lPriceStruct.flxTINVArticlePriceInfoAlternativesStructColl(0).flxArticleName,
                          lPriceStruct.flxTINVArticlePriceInfoAlternativesStructColl(0).flxGrossPrice)

        Dim lErrors As New NorriNix.TINVErrorHandling.ErrorDescription
        ' The dictionary indexer throws KeyNotFoundException if the catalogue has no entry for
        ' this code.
        Dim lError = lErrors.ErrorHandlerDict(NorriNix.TINVErrorHandling.BINVInvoicing2SLA.Inter.ExportPathDoesNotExist)
        Console.WriteLine("Error {0}: {1} Help: {2}", NorriNix.TINVErrorHandling.BINVInvoicing2SLA.Inter.ExportPathDoesNotExist, lError.ErrorDescription, lError.Help)
        Console.WriteLine("Invoice rights registered: {0}", New TINVSecurityDescriptionType().SecurityInfoDict.Count)
        Return 0
    End Function

End Module
