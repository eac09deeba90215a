Imports System.IO
Imports System.Net
Imports NorriNix.TYPES
Imports Thrift.Protocol
Imports Thrift.Transport

''' <summary>
''' Fetches price lists and new program versions for one customer (its RELUid).
''' A price-list endpoint (flxEndpoint of INV00_GetPricelistEnpointCollByRELUid_V0) is an HTTP folder
''' holding, per brand, "pricelists/{brand}": a TINVPriceListStruct_V2 in Thrift binary (version,
''' zip password, registration time), and "pricelists/{brand}/{version}.zip": the price list.
''' The download server (New(uri)) is a BTRF03ServiceSL server; the Message of its
''' WIU00_GetEndpointForDownloads_V0 is the HTTP folder of the program's releases, holding "version":
''' a TWiuseVersionStruct in Thrift binary (latest version, file name of its set-up), and that file.
''' Every request carries the customer as ?RELUid=. A missing file (404) is "nothing to offer",
''' -100; other server errors, such as "(503) Server Unavailable", reach the caller as exceptions.
''' </summary>
Public Class PriceListsSLA

    Public Const ERR_OK As Int16 = 0
    Public Const ERR_NOTHING_TO_OFFER As Int16 = -100

    Private pvUri As String

    ''' <summary>
    ''' For the price-list calls, which are given their endpoint.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' For the version calls, with the URI of the download server.
    ''' </summary>
    Public Sub New(pUri As String)
        pvUri = pUri
    End Sub

    ''' <summary>
    ''' Adds to pTINVPricelistCollObs the latest price list of each brand of the endpoint that has
    ''' one (endpoint and endpoint id are left to the caller). Returns 0, -100 when no brand has a
    ''' price list, or the first non-zero return code a price list carries.
    ''' </summary>
    Public Function GetLatestPricelistVersion_V1(pTINVPricelistEndpoint As TINVPricelistEndpointType, pRELUid As String, pTINVPricelistCollObs As TINVPricelistCollObsType) As Int16
        Dim lResult As Int16 = ERR_NOTHING_TO_OFFER
        Dim lBytes As Byte()
        Dim lTINVPriceListStruct As TINVPriceListStruct_V2

        For Each lBrand As String In pTINVPricelistEndpoint.flxBrandCollObs
            lBytes = DownloadOrNothing(pTINVPricelistEndpoint.flxEndpoint, "pricelists/" & Uri.EscapeDataString(lBrand), pRELUid)
            If lBytes IsNot Nothing Then
                lTINVPriceListStruct = New TINVPriceListStruct_V2
                ReadStruct(lBytes, lTINVPriceListStruct)
                If lTINVPriceListStruct.FlxTGLBReturn.ReturnCode <> ERR_OK Then
                    Return lTINVPriceListStruct.FlxTGLBReturn.ReturnCode
                End If
                pTINVPricelistCollObs.Add(New TINVPricelistType With {
                    .flxBrand = lTINVPriceListStruct.FlxBrand,
                    .flxVersion = lTINVPriceListStruct.FlxVersion,
                    .flxPassWord = lTINVPriceListStruct.FlxPassword,
                    .FlxDateTimeReg = DateTime.FromOADate(lTINVPriceListStruct.FlxDateTimeReg)})
                lResult = ERR_OK
            End If
        Next

        Return lResult
    End Function

    ''' <summary>
    ''' Writes the zip of pTINVPricelist (its brand and version) from pEndpoint to pZipPath.
    ''' Returns 0, or -100 when the endpoint has no such zip.
    ''' </summary>
    Public Function GetPriceListZip2(pEndpoint As String, pRELUid As String, pTINVPricelist As TINVPricelistType, pZipPath As String) As Int16
        Dim lBytes As Byte() = DownloadOrNothing(pEndpoint, "pricelists/" & Uri.EscapeDataString(pTINVPricelist.flxBrand) & "/" & Uri.EscapeDataString(pTINVPricelist.flxVersion) & ".zip", pRELUid)
        If lBytes Is Nothing Then
            Return ERR_NOTHING_TO_OFFER
        End If
        File.WriteAllBytes(pZipPath, lBytes)
        Return ERR_OK
    End Function

    ''' <summary>
    ''' Asks the download server for the folder of releases and the latest version in it.
    ''' pNewVersionAvailable is True when that version is above pVersion; pMinimumAllowed is the
    ''' latest version (the caller allows some revisions of lag); pDownloadFolder goes to
    ''' DownloadNewVersion. Returns 0, the server's return code, or -100 when no release is there.
    ''' </summary>
    Public Function CheckForNewVersion(pRELUid As String, pVersion As Version, ByRef pMinimumAllowed As Version, ByRef pDownloadFolder As String, ByRef pNewVersionAvailable As Boolean) As Int16
        Dim lResult As Int16
        Dim lDownloadFolder As String = Nothing
        Dim lTWiuseVersionStruct As TWiuseVersionStruct = Nothing
        Dim lLatestVersion As Version

        lResult = GetEndpointForDownloads(pRELUid, lDownloadFolder)
        If lResult = ERR_OK Then
            lResult = GetLatestVersion(lDownloadFolder, pRELUid, lTWiuseVersionStruct)
        End If
        If lResult = ERR_OK Then
            lLatestVersion = New Version(lTWiuseVersionStruct.VersionNr)
            pMinimumAllowed = lLatestVersion
            pDownloadFolder = lDownloadFolder
            pNewVersionAvailable = lLatestVersion > pVersion
        End If

        Return lResult
    End Function

    ''' <summary>
    ''' Downloads the set-up of the latest version from pDownloadFolder into the temporary folder
    ''' and starts it. Returns 0, the release's return code, or -100 when there is nothing to
    ''' download.
    ''' </summary>
    Public Function DownloadNewVersion(pRELUid As String, pDownloadFolder As String) As Int16
        Dim lResult As Int16
        Dim lTWiuseVersionStruct As TWiuseVersionStruct = Nothing
        Dim lBytes As Byte()
        Dim lFilePath As String

        lResult = GetLatestVersion(pDownloadFolder, pRELUid, lTWiuseVersionStruct)
        If lResult = ERR_OK Then
            lBytes = DownloadOrNothing(pDownloadFolder, Uri.EscapeDataString(lTWiuseVersionStruct.DownloadFileName), pRELUid)
            If lBytes Is Nothing Then
                lResult = ERR_NOTHING_TO_OFFER
            Else
                lFilePath = Path.Combine(Path.GetTempPath(), Path.GetFileName(lTWiuseVersionStruct.DownloadFileName))
                File.WriteAllBytes(lFilePath, lBytes)
                Process.Start(lFilePath)
            End If
        End If

        Return lResult
    End Function

    ''' <summary>
    ''' WIU00_GetEndpointForDownloads_V0 on the download server: its Message is the folder.
    ''' </summary>
    Private Function GetEndpointForDownloads(pRELUid As String, ByRef pDownloadFolder As String) As Int16
        Dim lTGLBReturnStruct As TGLBReturnStruct

        Using lTHttpClient As New THttpClient(New Uri(pvUri))
            lTHttpClient.Open()
            lTGLBReturnStruct = New BTRF03ServiceSL.Client(New TBinaryProtocol(lTHttpClient)).WIU00_GetEndpointForDownloads_V0(pRELUid)
        End Using
        pDownloadFolder = lTGLBReturnStruct.Message

        Return lTGLBReturnStruct.ReturnCode
    End Function

    Private Function GetLatestVersion(pDownloadFolder As String, pRELUid As String, ByRef pTWiuseVersionStruct As TWiuseVersionStruct) As Int16
        Dim lBytes As Byte() = DownloadOrNothing(pDownloadFolder, "version", pRELUid)
        If lBytes Is Nothing Then
            Return ERR_NOTHING_TO_OFFER
        End If
        pTWiuseVersionStruct = New TWiuseVersionStruct
        ReadStruct(lBytes, pTWiuseVersionStruct)

        Return pTWiuseVersionStruct.TGLBReturn.ReturnCode
    End Function

    ''' <summary>
    ''' The bytes of pFolder/pName, or Nothing when the server has no such file (404).
    ''' </summary>
    Private Shared Function DownloadOrNothing(pFolder As String, pName As String, pRELUid As String) As Byte()
        Dim lUri As New Uri(New Uri(pFolder.TrimEnd("/"c) & "/"), pName & "?RELUid=" & Uri.EscapeDataString(pRELUid))

        Using lWebClient As New WebClient()
            Try
                Return lWebClient.DownloadData(lUri)
            Catch ex As WebException When TypeOf ex.Response Is HttpWebResponse AndAlso DirectCast(ex.Response, HttpWebResponse).StatusCode = HttpStatusCode.NotFound
                Return Nothing
            End Try
        End Using
    End Function

    Private Shared Sub ReadStruct(pBytes As Byte(), pTBase As TBase)
        Using lTransport As New TStreamTransport(New MemoryStream(pBytes), Nothing)
            pTBase.Read(New TBinaryProtocol(lTransport))
        End Using
    End Sub

End Class
