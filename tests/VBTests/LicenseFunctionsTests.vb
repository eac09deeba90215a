Imports System.IO
Imports DaltaDex
Imports Xunit

''' <summary>
''' LicenseFunctions of 003_DaltaDex, reached through the DaltaDex assembly: the request code
''' the supplier needs, and a licence file that is none. No test makes a licence or a key.
''' </summary>
Public Class LicenseFunctionsTests

    Private Const MacAddress As String = "00-1A-2B-3C-4D-5E"
    Private Const RelationUID As String = "{A4C81F02-6B3D-4E97-B5D0-C8F1273E96AB}"

    ' Each MAC byte mod 32 indexes the UID's hex digits: 00->0:A, 1A->26:3, 2B->11:D, 3C->28:9, 4D->13:E, 5E->30:A.
    <Fact>
    Public Sub RequestCodeTakesTheUIDDigitsTheMacBytesPick()
        Dim lLicenseFunctions As New LicenseFunctions
        Dim lCode As String = Nothing

        lLicenseFunctions.GenerateRequestCode(MacAddress, RelationUID, lCode)

        Assert.Equal("A3D9EA", lCode)
        Assert.True(lLicenseFunctions.RequestCodeValid(MacAddress, RelationUID, "A3D9EA"))
    End Sub

    <Fact>
    Public Sub ChangedRequestCodeIsRefused()
        Dim lLicenseFunctions As New LicenseFunctions
        Dim lCode As String = Nothing
        lLicenseFunctions.GenerateRequestCode(MacAddress, RelationUID, lCode)

        Dim lChangedCode As String = lCode.Substring(0, 5) & If(lCode(5) = "0"c, "1", "0")

        Assert.False(lLicenseFunctions.RequestCodeValid(MacAddress, RelationUID, lChangedCode))
    End Sub

    <Fact>
    Public Sub PlainTextFileIsNoLicense()
        Dim lPath As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".LIC")
        Dim lValue As String = String.Empty
        File.WriteAllText(lPath, "[REL.RelationUID]" & RelationUID & Environment.NewLine & "[WIUSE.DeviceUID]DaltaDex" & Environment.NewLine)
        Try
            Dim lReturnCode As Short = LicenseFunctions.GetLicenseKeyValue(lPath, "LyORD00L", "REL", "RelationUID", lValue)

            Assert.Equal(-1S, lReturnCode)
            Assert.Equal(String.Empty, lValue)
        Finally
            File.Delete(lPath)
        End Try
    End Sub

End Class
