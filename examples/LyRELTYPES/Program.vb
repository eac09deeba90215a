Imports LyREL_TYPES.TYPES

''' <summary>
''' Lists the relation parameters of one group (given on the command line), looks up an error code
''' of the relation error catalogue, and builds a licence template header.
''' Usage: LyRELTYPESExample.exe [group]
''' </summary>
Module Program

    Function Main(ByVal args() As String) As Integer
        Dim lGroup As String = If(args.Length > 0, args(0), "PRINTER")
        Dim lParameters As New TRELParameterDescriptionType
        Console.WriteLine("{0} relation parameters; group {1}:", lParameters.ParameterInfoDict.Count, lGroup)
        For Each lParameter In lParameters.ParameterInfoDict.Values.Where(Function(p) String.Equals(p.GroupName, lGroup, StringComparison.OrdinalIgnoreCase))
            Console.WriteLine("  {0} ({1}, {2}): {3} - {4} [default '{5}']", lParameter.ParameterCd, lParameter.ParameterType, lParameter.DataType,
                              lParameter.Title, lParameter.Description, lParameter.DefaultValue)
        Next

        Dim lErrors As New LyREL_TYPES.TRELErrorHandling.ErrorDescription
        Dim lCode As String = LyREL_TYPES.TRELErrorHandling.BRELInfoSLA.ValidatePassword.PasswordToShort
        Console.WriteLine("Error {0} of {1}: {2} Help: {3}", lCode, lErrors.ErrorHandlerDict.Count,
                          lErrors.ErrorHandlerDict(lCode).ErrorDescription, lErrors.ErrorHandlerDict(lCode).Help)

        Dim lHeader As New TRELLicenseTemplateHeaderType
        lHeader.FileName = "licence.tpl"
        lHeader.Version = "2"
        Console.WriteLine("Licence template header: {0}, version {1}, interactive {2}", lHeader.FileName, lHeader.Version, lHeader.Interactive)
        Return 0
    End Function

End Module
