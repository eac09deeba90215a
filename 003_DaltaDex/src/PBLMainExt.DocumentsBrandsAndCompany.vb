' Loads the data a company session works with: the company record, its rights, its child
' relations, its brand lists, two external catalogues and its documents. It also adds catalogue
' parts to the shopping cart. Every Thrift03Client call outside GetCompany passes a TRELCompa
' field, so GetCompany has to fill TRELCompa before the other methods run;
' GetYQServiceBrandsAndModels fills the TARTTransCollObsActiveYQService list that
' AddYQServiceDetailToShoppingCart matches brands against. Each method returns a Short: 0 on
' success, the server's ReturnCode when a remote step reports failure, -100 for a rejected
' catalogue reply, or -1 after an exception, with general exceptions logged as a TLogType in
' TLogCollObs and lPosition naming the last step reached. Option Compare Text makes the = operator
' compare strings case-insensitively throughout, while String.Equals, StartsWith and Contains stay
' case-sensitive.
Option Compare Text

Imports System.Collections.ObjectModel
Imports System.ComponentModel

Imports System.IO

Imports System.Net
Imports System.Reflection
Imports System.Security.Cryptography
Imports System.ServiceModel.Channels
Imports System.Text.RegularExpressions
Imports System.Windows.Input
Imports System.Xml.Serialization

Imports BriteVex
Imports BriteVex.BASE
Imports BriteVex.EXT
Imports LyBAS_TYPES.ENUMS
Imports NorriNix.BASE
Imports NorriNix.EXT
Imports DaltaDex.Commands
Imports DaltaDex.ENUMS
Imports DaltaDex.EXT
Imports DaltaDex.YQService
Imports LyPRP_TYPES.BASE
Imports LyPRP_TYPES.EXT
Imports LyREL_TYPES.BASE
Imports LyREL_TYPES.EXT
Imports LyREL_TYPES.TYPES
Imports LyTRF03C_WMSExternal
Imports LyTRF03C_WMSExternal.PriceComputer
Imports Newtonsoft.Json
Imports Telerik.Windows.Controls
Imports TRF03_PriceComputerWrap
Imports TRFExtendedStructClnInt.Class


Partial Public Class PBLMainExt
    Inherits PBLMainBase

#Region "Methods"
    ''' <summary>
    ''' Turns the OEM number of a YQService row into an article name for the brand selected in
    ''' TRowFindVehicle, prices that one article and adds the priced items to the cart. When the
    ''' brand has no active entry nothing is attempted and 0 is returned.
    ''' </summary>
    Function AddYQServiceDetailToShoppingCart(pTRow As YQService.TRowType) As Short
        '"1.0"
        Dim lPosition As String = "?.?"
        Dim lResult As Short
        Dim lAddedARTTrans As TARTTransType
        Dim lArticleNameCollObs As ObservableCollection(Of String)
        Dim lTShoppingCartItemCollObs As TShoppingCartItemCollObsType
        Dim lAddToShoppingCartResult As String = String.Empty

        Try
            lPosition = "1.0"
            lTShoppingCartItemCollObs = New TShoppingCartItemCollObsType
            lArticleNameCollObs = New ObservableCollection(Of String)
            ' The active brand list is loaded on first use only; if the load leaves it Nothing,
            ' the lookup below throws and the method ends on the logged -1 path.
            If TARTTransCollObsActiveYQService Is Nothing Then
                lResult = GetYQServiceBrandsAndModels()
            End If
            ' Codes are compared upper-cased; SingleOrDefault gives Nothing when no code matches
            ' and throws when two match, which also ends in the catch block.
            lAddedARTTrans = TARTTransCollObsActiveYQService.SingleOrDefault(Function(t) t.Code.ToUpper = TRowFindVehicle.Brand.ToUpper)
            If Not lAddedARTTrans Is Nothing Then
                ' Keeps only the ASCII letters and digits of the trimmed, upper-cased OEM number,
                ' e.g. ' 12-34.5b ' becomes '12345B'.
                lAddToShoppingCartResult = Regex.Replace(pTRow.OEM.Trim().ToUpper(), "[^a-zA-Z0-9]", "")
                If lAddedARTTrans.ShortCode.ToUpper = "FI" Then
                    ' PadLeft fills with zeros up to 13 characters and leaves longer numbers as
                    ' they are, e.g. '12345A' (6 characters) becomes '000000012345A'.
                    lAddToShoppingCartResult = lAddToShoppingCartResult.PadLeft(13, "0")
                    If Not IsNumeric(lAddToShoppingCartResult.Last) Then
                        ' When the padded number ends in a non-digit, the character at index 2 is
                        ' replaced by 'K', so '000000012345A' becomes '00K000012345A'.
                        lAddToShoppingCartResult = lAddToShoppingCartResult.Remove(2, 1).Insert(2, "K")
                    End If
                ElseIf lAddedARTTrans.ShortCode.ToUpper = "ME" Then
                    ' A leading digit gets an 'A' in front, e.g. '1234' becomes 'A1234'; an OEM
                    ' number with no letters or digits is empty here, so indexing position 0
                    ' throws and the failure is logged.
                    If IsNumeric(lAddToShoppingCartResult(0)) Then
                        lAddToShoppingCartResult = lAddToShoppingCartResult.Insert(0, "A")
                    End If
                ElseIf lAddedARTTrans.ShortCode.ToUpper = "IV" Then
                    ' TrimStart drops every leading zero, e.g. '00123' becomes '123', and a number
                    ' made only of zeros becomes empty.
                    If lAddToShoppingCartResult.StartsWith("0") Then
                        lAddToShoppingCartResult = lAddToShoppingCartResult.TrimStart("0")
                    End If
                End If
                ' Every short code is put in front with a hyphen, so the FI example above ends as
                ' 'FI-00K000012345A'; other short codes get only this prefix.
                lAddToShoppingCartResult = $"{lAddedARTTrans.ShortCode}-{lAddToShoppingCartResult}"
                lArticleNameCollObs.Add(lAddToShoppingCartResult)
                ' Only a 0 result from pricing lets the items reach AddToShoppingCart; a nonzero
                ' result from AddToShoppingCart is returned without any status message.
                lResult = CalculatePriceForArticleNameCollObs(lArticleNameCollObs, False, TShoppingCartActive.IsAlphaScaleOrder, lTShoppingCartItemCollObs)
                If lResult = 0 Then
                    lResult = AddToShoppingCart(lTShoppingCartItemCollObs)
                    If lResult = 0 Then
                        lPosition = "1.10"
                        UpdateStatusBarMessage(My.Resources.Resources.Succesfully_added_article_to_b, TStatusBarMessageTypeEnum.Info, 0)
                    End If
                Else
                    UpdateStatusBarMessage(My.Resources.Resources.Something_went_wrong_trying_to2, TStatusBarMessageTypeEnum.Errorr, 0)
                End If
            End If
        Catch ex As Exception
            ' Records the exception with this method's own GUID, the lResult at the moment of
            ' failure and the last lPosition reached, so the log shows which step threw; the
            ' caller then gets -1.
            TLog = New TLogType With {.Executable = Assembly.GetExecutingAssembly().GetName().Name,
                                         .ClassName = [GetType]().FullName,
                                         .MethodName = MethodBase.GetCurrentMethod().Name,
                                         .Exception = ex,
                                         .UniqueLocation = New Guid("{3ABC45B8-2041-4A70-86ED-5D44207A5CFE}"),
                                         .FriendlyCode = lResult,
                                         .Message = "Exception occurred",
                                         .Position = lPosition}
            TLogCollObs.Add(TLog)
            lResult = -1
        Finally
        End Try
        Return lResult
    End Function
    ''' <summary>
    ''' Reloads TRELDOCARCollObs with the company's documents dated between
    ''' DocumentFilterSelectedStartDate and DocumentFilterSelectedEndDate and makes the first one
    ''' current in TRELDOCAR.
    ''' </summary>
    Public Function GetRelDocarCollObs() As Short
        '"1.0"
        Dim lPosition As String = "?.?"
        Dim lResult As Short
        Dim lTRELDOCARExt As TRELDOCARExt
        Dim lTRELDOCARCollStruct As TRELDOCARCollStruct

        Try
            lPosition = "1.0"
            ' Clearing first means a failed call leaves an empty list instead of the documents of
            ' the previous filter.
            TRELDOCARCollObs.Clear()
            lTRELDOCARCollStruct = New TRELDOCARCollStruct()
            lTRELDOCARCollStruct.TRELDOCARStructColl = New List(Of TRELDOCARStruct)
            lTRELDOCARCollStruct.TGLBReturn = New TGLBReturnStruct()
            ' lResult is still 0 here, so this gate always passes; the nested lResult checks chain
            ' the steps so each one runs only after the previous one returned 0.
            If lResult = 0 Then
                lPosition = "2.0"
                ' The pointer joins the RELUid and OverruleHidePrices as 0 or 1, e.g. 'uid|1' when
                ' the flag is True; the dates travel as OLE Automation doubles, and the reply
                ' replaces the preset struct.
                lTRELDOCARCollStruct = Thrift03Client.GetDocsByPointerAndPeriod(TRELCompa.fldRELUid & "|" & Convert.ToInt32(OverruleHidePrices), "RELCOMPA", "CompaId", TRELCompa.fldId, DocumentFilterSelectedStartDate.ToOADate, DocumentFilterSelectedEndDate.ToOADate)
                lResult = lTRELDOCARCollStruct.TGLBReturn.ReturnCode
                If lResult = 0 Then
                    lPosition = "2.1"
                    For Each lTRELDOCARStruct In lTRELDOCARCollStruct.TRELDOCARStructColl
                        ' Entries carrying their own nonzero ReturnCode are skipped without
                        ' changing lResult, so the method can still return 0 with fewer documents.
                        If lTRELDOCARStruct.TGLBReturn.ReturnCode = 0 Then
                            lPosition = "2.2"
                            lTRELDOCARExt = New TRELDOCARExt
                            lTRELDOCARExt.FillType(lTRELDOCARStruct)
                            TRELDOCARCollObs.Add(lTRELDOCARExt)
                            lPosition = "2.3"
                        End If
                    Next lTRELDOCARStruct
                    If lResult = 0 Then
                        lPosition = "2.4"
                        If Not TRELDOCARCollObs Is Nothing Then
                            If TRELDOCARCollObs.Count > 0 Then
                                lPosition = "2.5"
                                ' Only the first document becomes current; with no documents
                                ' TRELDOCAR keeps whatever it referred to before.
                                TRELDOCAR = TRELDOCARCollObs(0)
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            TLog = New TLogType With {.Executable = Assembly.GetExecutingAssembly().GetName().Name,
                                         .ClassName = [GetType]().FullName,
                                         .MethodName = MethodBase.GetCurrentMethod().Name,
                                         .Exception = ex,
                                         .UniqueLocation = New Guid("{15DD7607-8688-4AE9-A736-CAD6C083D456}"),
                                         .FriendlyCode = lResult,
                                         .Message = "Exception occurred",
                                         .Position = lPosition}
            TLogCollObs.Add(TLog)
            lResult = -1
        Finally
        End Try
        Return lResult
    End Function
    ''' <summary>
    ''' Fetches the bytes of one document by its DocGUID and hands them to a new CustomCommands
    ''' bound to WINMain.pdfViewer, which replaces the previous Commands.
    ''' </summary>
    Public Function GetRelDocarDocument(ByRef pTRELDOCAR As TRELDOCARExt) As Short
        '"1.0"
        Dim lPosition As String = "?.?"
        Dim lResult As Short
        Dim lTRELDOCARStructExt As TRELDOCARStructExt

        Try
            lPosition = "1.0"
            lTRELDOCARStructExt = New TRELDOCARStructExt
            lTRELDOCARStructExt.TRELDOCARStruct = New TRELDOCARStruct()
            lTRELDOCARStructExt.TRELDOCARStruct.TGLBReturn = New TGLBReturnStruct()
            If lResult = 0 Then
                lPosition = "2.0"
                lTRELDOCARStructExt = Thrift03Client.GetDocumentByDocGUID(TRELCompa.fldRELUid & "|" & Convert.ToInt32(OverruleHidePrices), pTRELDOCAR.fldDocGUID)
                ' Storing the bytes on the passed object lets SaveTRELDOCAR write them later
                ' without fetching again.
                pTRELDOCAR.Document = lTRELDOCARStructExt.Document
                lPosition = "2.1"
                ' The viewer shows the fetched bytes. A Nothing document makes the MemoryStream
                ' constructor throw, which is logged.
                Commands = New CustomCommands(WINMain.pdfViewer, New System.IO.MemoryStream(pTRELDOCAR.Document))
                lPosition = "2.2"
            End If
        Catch ex As Exception
            TLog = New TLogType With {.Executable = Assembly.GetExecutingAssembly().GetName().Name,
                                         .ClassName = [GetType]().FullName,
                                         .MethodName = MethodBase.GetCurrentMethod().Name,
                                         .Exception = ex,
                                         .UniqueLocation = New Guid("{07B238EA-B29D-4ED1-8B36-8BAE0EF8D5D7}"),
                                         .FriendlyCode = lResult,
                                         .Message = "Exception occurred",
                                         .Position = lPosition}
            TLogCollObs.Add(TLog)
            lResult = -1
        Finally
        End Try
        Return lResult
    End Function
    ''' <summary>
    ''' Asks for a .pdf target path and writes the document bytes there, fetching them first when
    ''' GetRelDocarDocument has not already stored them. Cancelling the dialog, or a fetch that
    ''' still yields no bytes, returns 0 with nothing written.
    ''' </summary>
    Public Function SaveTRELDOCAR(ByRef pTRELDOCAR As TRELDOCARExt) As Short
        '"1.0"
        Dim lPosition As String = "?.?"
        Dim lResult As Short
        Dim LSaveFileDialog As System.Windows.Forms.SaveFileDialog = Nothing
        Dim lTRELDOCARStructExt As TRELDOCARStructExt
        Dim LRes As System.Windows.Forms.DialogResult

        Try
            lPosition = "1.0"
            LSaveFileDialog = New System.Windows.Forms.SaveFileDialog
            LSaveFileDialog.Filter = "Pdf files|*.pdf"
            ' RestoreDirectory puts the process's current directory back after the dialog closes,
            ' so relative paths used elsewhere keep pointing where they did.
            LSaveFileDialog.RestoreDirectory = True
            LRes = LSaveFileDialog.ShowDialog()
            If LRes = System.Windows.Forms.DialogResult.OK Then
                lPosition = "1.1"
                If pTRELDOCAR.Document Is Nothing Then
                    lPosition = "1.2"
                    lTRELDOCARStructExt = New TRELDOCARStructExt
                    lTRELDOCARStructExt.TRELDOCARStruct = New TRELDOCARStruct()
                    lTRELDOCARStructExt.TRELDOCARStruct.TGLBReturn = New TGLBReturnStruct()
                    ' Same fetch as in GetRelDocarDocument; because pTRELDOCAR is updated, a
                    ' second save of the same document skips the server.
                    lTRELDOCARStructExt = Thrift03Client.GetDocumentByDocGUID(TRELCompa.fldRELUid & "|" & Convert.ToInt32(OverruleHidePrices), pTRELDOCAR.fldDocGUID)
                    pTRELDOCAR.Document = lTRELDOCARStructExt.Document
                    lPosition = "1.3"
                End If
                If Not pTRELDOCAR.Document Is Nothing Then
                    lPosition = "1.4"
                    ' WriteAllBytes creates the file or overwrites an existing one; the dialog's
                    ' overwrite prompt is the only question asked.
                    System.IO.File.WriteAllBytes(LSaveFileDialog.FileName, pTRELDOCAR.Document)
                    lPosition = "1.5"
                End If
            End If
        Catch ex As Exception
            TLog = New TLogType With {.Executable = Assembly.GetExecutingAssembly().GetName().Name,
                                         .ClassName = [GetType]().FullName,
                                         .MethodName = MethodBase.GetCurrentMethod().Name,
                                         .Exception = ex,
                                         .UniqueLocation = New Guid("{309DA76E-BA64-4BF3-AC9A-0AB9C4011097}"),
                                         .FriendlyCode = lResult,
                                         .Message = "Exception occurred",
                                         .Position = lPosition}
            TLogCollObs.Add(TLog)
            lResult = -1
        Finally
            ' The dialog is disposed on every path, including when ShowDialog, the fetch or the
            ' write throws.
            If Not LSaveFileDialog Is Nothing Then
                LSaveFileDialog.Dispose()
                LSaveFileDialog = Nothing
            End If
        End Try
        Return lResult
    End Function
    ''' <summary>
    ''' Rebuilds TBrandCollobs from the brands the server returns for the company, with a wait
    ''' cursor and status messages meanwhile. Cursor and collection changes go through
    ''' Dispatcher.Invoke, which runs them synchronously on the dispatcher thread whatever thread
    ''' calls this method.
    ''' </summary>
    Public Function GetAllBrands() As Short
        '"1.0"
        Dim lPosition As String = "?.?"
        Dim lResult As Short
        Dim lTARTTRANSStructColl As TARTTRANSStructColl
        Dim lError As Exception = Nothing


        Try
            lPosition = "1.0"
            Dispatcher.Invoke(Sub() Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait)

            UpdateStatusBarMessage(My.Resources.Resources.Loading_brands, TStatusBarMessageTypeEnum.Info, 0)
            If lResult = 0 Then
                lPosition = "2.0"
                lTARTTRANSStructColl = Thrift03Client.GetWiuseBrandCollByRELPointer(TRELCompa.fldRELUid, TRELCompa.fldRELUid)

                lResult = lTARTTRANSStructColl.TGLBReturn.ReturnCode
                If lResult = 0 Then
                    lPosition = "2.1"
                    ' A new collection replaces the old one before filling, so an exception
                    ' mid-loop leaves a partly filled list.
                    TBrandCollobs = New TARTTransCollobsExt
                    Dim TARTTransExt As TARTTransExt
                    For Each lTARTTRANSStruct In lTARTTRANSStructColl.TARTTRANSStructColl_
                        lPosition = "2.2"
                        TARTTransExt = New TARTTransExt()
                        DirectCast(TARTTransExt, TARTTRANSBase).FillTypeThrift(CObj(lTARTTRANSStruct))
                        ' TARTTransExt is declared outside the loop and captured by the lambda;
                        ' because Invoke waits, each item is added before the next iteration
                        ' reassigns the variable.
                        Dispatcher.Invoke(Sub() TBrandCollobs.Add(TARTTransExt))
                    Next lTARTTRANSStruct
                    lPosition = "2.3"
                    UpdateStatusBarMessage(My.Resources.Resources.Ready, TStatusBarMessageTypeEnum.Info, 0)

                End If
            End If
        Catch ex As Exception
            ' The exception is only kept here; the Finally block does the logging for this method.
            lError = ex
            lResult = -1
        Finally
            ' The cursor is cleared on every exit, also through the dispatcher.
            Dispatcher.Invoke(Sub() Mouse.OverrideCursor = Nothing)
            ' Logs any nonzero result above -100: -1 from an exception, or a server ReturnCode
            ' such as 5, which is logged with no exception attached; codes of -100 or lower are
            ' not logged.
            If lResult > -100 AndAlso Not lResult = 0 Then
                TLog = New TLogType With {.Executable = Assembly.GetExecutingAssembly().GetName().Name,
                                         .ClassName = [GetType]().FullName,
                                         .MethodName = MethodBase.GetCurrentMethod().Name,
                                         .Exception = lError,
                                         .UniqueLocation = New Guid("{4F21018C-2481-4DBB-B4A4-33C23CF95E69}"),
                                         .FriendlyCode = lResult,
                                         .Message = "Exception occurred",
                                         .Position = lPosition}
                TLogCollObs.Add(TLog)
            End If
        End Try
        Return lResult
    End Function
    ''' <summary>
    ''' Downloads the manufacturer list from an external parts API in InformexLanguage and keeps in
    ''' TInformexBrandCollObs only the manufacturers whose code equals the ShortCode of an active
    ''' INFORMEX entry from the server.
    ''' </summary>
    Public Function GetInformexBrandsAndModels() As Short
        Dim lPosition As String = "?.?"
        Dim lResult As Short
        Dim lUrlString As String
        Dim lInformexJsonResponse As TInformexJsonResponseType = Nothing
        Try
            lPosition = "1.0"
            Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait
            ' The collection is replaced before any network call, so every failure path leaves it
            ' empty.
            TInformexBrandCollObs = New TInformexBrandCollObsType

            ' The API key and the language are placed in the URL path.
            lUrlString = $"https://api-prod.cardna.be/parts-v1/{ApiKeyInformex}/list/mmt/{InformexLanguage}"

            If lResult = 0 Then
                lPosition = "2.0"
                ' A synchronous GET; HTTP error statuses and connection failures surface as
                ' WebException, which is handled below.
                Dim lInformexWebRequest As HttpWebRequest = DirectCast(WebRequest.Create(lUrlString), HttpWebRequest)
                Dim lInformexWebResponse As WebResponse = lInformexWebRequest.GetResponse()
                lPosition = "2.1"
                Dim lInformexDataStream As Stream = lInformexWebResponse.GetResponseStream()
                Dim lInformexStreamReader As New StreamReader(lInformexDataStream)
                Dim lResponseFromServer As String = lInformexStreamReader.ReadToEnd()
                lInformexJsonResponse = JsonConvert.DeserializeObject(Of TInformexJsonResponseType)(lResponseFromServer)

                ' The first status code must equal 'OK' exactly, because Equals is case-sensitive
                ' despite Option Compare Text; otherwise -100 skips the later steps. A missing
                ' Header or an empty Status throws instead and is logged.
                If lInformexJsonResponse.Header.Status(0).Code.Name.Equals("OK") Then
                    lPosition = "2.2"
                Else
                    UpdateStatusBarMessage(My.Resources.Resources.Something_went_wrong_retrievin, TStatusBarMessageTypeEnum.Errorr, 0)
                    lResult = -100
                End If


            End If
            If lResult = 0 Then
                lPosition = "3.0"
                ' A nonzero ReturnCode leaves TARTTransCollObsActiveInformex as it was, is
                ' returned, and skips the filtering step.
                Dim lTARTTRANSStructColl As TARTTRANSStructColl = Thrift03Client.GetARTTransCollByType(TRELCompa.fldRELUid, "INFORMEX")

                lResult = lTARTTRANSStructColl.TGLBReturn.ReturnCode
                If lResult = 0 Then
                    lPosition = "3.1"
                    TARTTransCollObsActiveInformex = New TARTTRANSCollObsType
                    TARTTransCollObsActiveInformex.FillType(lTARTTRANSStructColl)
                End If
            End If



            If lResult = 0 Then
                lPosition = "4.0"
                For Each lInformexBrandType as TInformexBrandType in lInformexJsonResponse.Body.Manufacturers

                    ' The match is case-sensitive, e.g. manufacturer codes 'AB' and 'CD' with one
                    ' active ShortCode 'AB' keep only 'AB'; manufacturers with no active entry are
                    ' dropped.
                    If TARTTransCollObsActiveInformex.Any(Function(k) k.ShortCode.Equals(lInformexBrandType.ManufacturerCode))
                        lPosition = "4.1"
                        TInformexBrandCollObs.Add(lInformexBrandType)
                        lPosition = "4.2"
                    End If
                Next


            End If

        Catch ex As WebException
            ' Network failures are shown on the status bar only and return -1 without a log entry.
            UpdateStatusBarMessage(My.Resources.Resources.Search_platform_is_currently_u, TStatusBarMessageTypeEnum.Errorr, 5)
            lResult = -1

        Catch ex As Exception
            TLog = New TLogType With {.Executable = Assembly.GetExecutingAssembly().GetName().Name,
                                         .ClassName = [GetType]().FullName,
                                         .MethodName = MethodBase.GetCurrentMethod().Name,
                                         .Exception = ex,
                                         .UniqueLocation = New Guid("{41354CD5-C48D-49BB-BBF4-E0033D749234}"),
                                         .FriendlyCode = lResult,
                                         .Message = "Exception occurred",
                                         .Position = lPosition}
            TLogCollObs.Add(TLog)
            lResult = -1
        Finally
            ' The wait cursor is cleared on every exit, including the -100 and WebException paths.
            Mouse.OverrideCursor = Nothing
        End Try
        Return lResult
    End Function

    ''' <summary>
    ''' Signs and sends a ListCatalogs login query through the web service client and parses the XML
    ''' reply into TResponseType. It then loads the active YQSERVICE entries into
    ''' TARTTransCollObsActiveYQService for AddYQServiceDetailToShoppingCart. An exception in the
    ''' login step skips that load and leaves the list as it was.
    ''' </summary>
    Public Function GetYQServiceBrandsAndModels() As Short
        Dim lPosition As String = "?.?"
        Dim lResult As Short
        Dim lTARTTRANSStructColl As TARTTRANSStructColl

        Dim lQueryDataLogin As QueryDataLogin = Nothing
        Dim lQueryDataLoginBody As QueryDataLoginBody = Nothing
        Dim lQueryDataLoginResponse As QueryDataLoginResponse = Nothing
        Dim lSeviceWsClient As ServiceWsClient = Nothing
        Dim ConvString As String = String.Empty

        Dim MD5CryptoProvider As MD5 = Nothing
        Dim MD5HashValue As Byte()
        Dim ssd As String = String.Empty
        Dim lTVehicleLoginResponse As YQService.TResponseType = Nothing
        Dim lXmlSerializer As XmlSerializer = Nothing

        Try
            Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait
            lPosition = "1.0"
            MD5CryptoProvider = MD5.Create


            lSeviceWsClient = New ServiceWsClient

            If lResult = 0 Then
                lPosition = "2.0"
                ' The command string ends in 'ssd=' and is sent as it stands; the secret key is
                ' appended only for hashing.
                ConvString = $"ListCatalogs:Locale={YQServiceLanguage}|ssd="
                MD5HashValue = MD5CryptoProvider.
               ComputeHash(System.Text.Encoding.UTF8.
               GetBytes(ConvString & YQServiceSecretKey))
                ' The signature is the MD5 of command plus key, written as uppercase hex without
                ' dashes: always 32 characters, because MD5 yields 16 bytes.
                ssd = BitConverter.ToString(MD5HashValue).Replace("-", "")
                lQueryDataLoginBody = New QueryDataLoginBody(ConvString, YQServiceLogin, ssd)
                lQueryDataLogin = New QueryDataLogin(lQueryDataLoginBody)

                lPosition = "2.1"
                ' A fault from the service throws here, before the entries below are loaded.
                lQueryDataLoginResponse = lSeviceWsClient.QueryDataLogin(lQueryDataLogin)

                lPosition = "2.2"
                lXmlSerializer = New XmlSerializer(GetType(YQService.TResponseType))
                ' The reply body carries XML as a string, so it is parsed separately; a body that
                ' does not fit TResponseType makes XmlSerializer throw InvalidOperationException,
                ' which is logged.
                lTVehicleLoginResponse = DirectCast(lXmlSerializer.Deserialize(New StringReader(lQueryDataLoginResponse.Body.Return)), YQService.TResponseType)


            End If
            If lResult = 0 Then
                lPosition = "3.0"
                ' A nonzero ReturnCode leaves TARTTransCollObsActiveYQService unchanged and is
                ' returned.
                lTARTTRANSStructColl = Thrift03Client.GetARTTransCollByType(TRELCompa.fldRELUid, "YQSERVICE")
                lResult = lTARTTRANSStructColl.TGLBReturn.ReturnCode
                If lResult = 0 Then
                    lPosition = "3.1"
                    TARTTransCollObsActiveYQService = New TARTTRANSCollObsType
                    TARTTransCollObsActiveYQService.FillType(lTARTTRANSStructColl)
                End If
            End If
        Catch ex As Exception
            TLog = New TLogType With {.Executable = Assembly.GetExecutingAssembly().GetName().Name,
                                         .ClassName = [GetType]().FullName,
                                         .MethodName = MethodBase.GetCurrentMethod().Name,
                                         .Exception = ex,
                                         .UniqueLocation = New Guid("{41354CD5-C48D-49BB-BBF4-E0033D749234}"),
                                         .FriendlyCode = lResult,
                                         .Message = "Exception occurred",
                                         .Position = lPosition}
            TLogCollObs.Add(TLog)
            lResult = -1
        Finally
            Mouse.OverrideCursor = Nothing
        End Try
        Return lResult
    End Function

    ''' <summary>
    ''' Loads the company for RelUid into TRELCompa; the other methods in this file pass its
    ''' fldRELUid and fldId to the server, so this call has to succeed before they run.
    ''' </summary>
    Public Function GetCompany() As Short
        Dim lPosition As String = "?.?"
        Dim lResult As Short
        Dim lTRELCOMPAStruct As TRELCOMPAStruct

        Try
            lPosition = "1.0"
            ' TRELCompa is replaced before the call, so after any failure it holds an empty
            ' instance instead of the previous company.
            TRELCompa = New TRELCompaExt()
            lPosition = "1.1"
            lTRELCOMPAStruct = Thrift03Client.GetRELCompaByRelUid(RelUid, RelUid)
            lResult = lTRELCOMPAStruct.TGLBReturn.ReturnCode
            If lResult = 0 Then
                lPosition = "1.2"
                TRELCompa.FillTypeThrift(lTRELCOMPAStruct)
                lPosition = "1.3"
            End If
        Catch ex As Thrift.Transport.TTransportException
            ' Connection failures and 502 or 503 replies show a message and call CloseApplication;
            ' the texts are matched case-sensitively by Contains.
            If ex.Message.Contains("Couldn't connect to server") OrElse ex.Message.Contains("502") OrElse ex.Message.Contains("503") Then
                System.Windows.MessageBox.Show(My.Resources.Resources.The_server_is_currently_under_)
                CloseApplication()
            End If
            ' This test is separate, so a message matching both shows both boxes if
            ' CloseApplication returns. Transport errors matching neither are not logged and not
            ' set to -1, so lResult is returned as it stood: 0 when GetRELCompaByRelUid itself
            ' threw.
            If ex.Message.Contains("forbidden") Then
                System.Windows.MessageBox.Show(My.Resources.Resources.Outgoing_communication_is_bloc)
                CloseApplication()
            End If

        Catch ex As Exception
            TLog = New TLogType With {.Executable = Assembly.GetExecutingAssembly().GetName().Name,
                                         .ClassName = [GetType]().FullName,
                                         .MethodName = MethodBase.GetCurrentMethod().Name,
                                         .Exception = ex,
                                         .UniqueLocation = New Guid("{A22B4F45-EFA3-49BD-AE69-7F09F16EF965}"),
                                         .FriendlyCode = lResult,
                                         .Message = "Exception occurred",
                                         .Position = lPosition}
            TLogCollObs.Add(TLog)
            lResult = -1
        End Try
        Return lResult
    End Function
    ''' <summary>
    ''' Copies each child relation of the company into a TRELRelationInfoType, adds it to
    ''' TRELRelationInfoCollObs, and then swaps in a new collection ordered by Name.
    ''' </summary>
    Public Function GetChildrenByRelPointer() As Short
        '"1.0"
        Dim lPosition As String = "?.?"
        Dim lResult As Short
        Dim lTRELRelationInfoStructColl As TRELRelationInfoStructColl
        Dim lTRELRelationInfoType As TRELRelationInfoType = Nothing

        Try
            lPosition = "1.0"
            lTRELRelationInfoStructColl = New TRELRelationInfoStructColl()
            lTRELRelationInfoStructColl.TGLBReturn = New TGLBReturnStruct()
            lPosition = "1.1"
            ' The server's reply replaces the preset struct; its ReturnCode decides whether any
            ' rows are copied.
            lTRELRelationInfoStructColl = Thrift03Client.GetChildrenByRelPointer(TRELCompa.fldRELUid, "RELCOMPA", "CompaId", TRELCompa.fldId)
            lResult = lTRELRelationInfoStructColl.TGLBReturn.ReturnCode
            If lResult = 0 Then
                lPosition = "1.2"
                For lKey = 0 To lTRELRelationInfoStructColl.TRELRelationInfoStructColl_.Count - 1
                    lPosition = "1.3"
                    lTRELRelationInfoType = New TRELRelationInfoType()
                    lTRELRelationInfoType.AddressLine1 = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(lKey).AddressLine1
                    lTRELRelationInfoType.AddressLine2 = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(lKey).AddressLine2
                    lTRELRelationInfoType.AddressLine3 = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(lKey).AddressLine3
                    lTRELRelationInfoType.CityName = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(lKey).CityName
                    lTRELRelationInfoType.Comment = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(lKey).Comment
                    lTRELRelationInfoType.CountryIsoCd = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(lKey).CountryIsoCd
                    lTRELRelationInfoType.CountryName = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(lKey).CountryName
                    lTRELRelationInfoType.Description = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(lKey).Description
                    ' ExternalEclic is carried in ExtraProperty1, and RelationObject is left
                    ' Nothing for every row.
                    lTRELRelationInfoType.ExtraProperty1 = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(lKey).ExternalEclic
                    lTRELRelationInfoType.Id = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(lKey).Id
                    lTRELRelationInfoType.Name = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(lKey).Name
                    lTRELRelationInfoType.PointerCd = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(lKey).PointerCd
                    lTRELRelationInfoType.PointerId = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(lKey).PointerId
                    lTRELRelationInfoType.PointerTableCd = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(lKey).PointerTableCd
                    lTRELRelationInfoType.PostalCode = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(lKey).PostalCode
                    lTRELRelationInfoType.PostBox = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(lKey).PostBox
                    lTRELRelationInfoType.RelationObject = Nothing
                    lTRELRelationInfoType.State = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(lKey).State
                    lTRELRelationInfoType.Status = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(lKey).Status
                    lTRELRelationInfoType.VatCode = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(lKey).VatCode
                    lPosition = "1.4"
                    ' Rows are added to the existing collection without clearing it first, so any
                    ' earlier contents are kept and sorted along with the new rows.
                    TRELRelationInfoCollObs.Add(lTRELRelationInfoType)
                    lPosition = "1.5"
                Next lKey
                lPosition = "1.6"
                ' OrderBy is a stable sort, so rows with equal names keep their server order; the
                ' property then refers to a new instance.
                TRELRelationInfoCollObs = New TRELRelationInfoCollObsType(TRELRelationInfoCollObs.OrderBy(Function(lItem) lItem.Name))
                lPosition = "1.7"
            End If
        Catch ex As Exception
            TLog = New TLogType With {.Executable = Assembly.GetExecutingAssembly().GetName().Name,
                                         .ClassName = [GetType]().FullName,
                                         .MethodName = MethodBase.GetCurrentMethod().Name,
                                         .Exception = ex,
                                         .UniqueLocation = New Guid("{8F1CF013-C0EB-430B-92CA-78997BF6ACFC}"),
                                         .FriendlyCode = lResult,
                                         .Message = "Exception occurred",
                                         .Position = lPosition}
            TLogCollObs.Add(TLog)
            lResult = -1
        Finally
        End Try
        Return lResult
    End Function
    ''' <summary>
    ''' Sets the company's feature flags from the positional list the server returns; each flag is
    ''' read only when the list is long enough to hold its position.
    ''' </summary>
    Public Function GetRights() As Short
        '"1.0"
        Dim lPosition As String = "?.?"
        Dim lResult As Short

        Try
            lPosition = "1.0"
            ' These flags are reset first, so a short list or a failed call leaves them False;
            ' CanDownloadPricelists is not reset and changes only when position 4 is present.
            CanOrder = False
            IsEnabledInformex = False
            IsWACSCompany = False
            IsAlphaScaleCompany = false
            IsEnabledPromoPrices = False
            Dim lListOfRights = Thrift03Client.REL00_GetWiuseRightsByRELUID_V0(TRELCompa.fldRELUid, TRELCompa.fldRELUid)
            ' With a list of three values, CanOrder, IsEnabledInformex and IsWACSCompany come from
            ' positions 0 to 2, while IsAlphaScaleCompany and IsEnabledPromoPrices stay False;
            ' positions 5 and 6 are not read here.
            If Not lListOfRights.Count < 1 Then CanOrder = lListOfRights(0)
            If Not lListOfRights.Count < 2 Then IsEnabledInformex = lListOfRights(1)
            If Not lListOfRights.Count < 3 Then IsWACSCompany = lListOfRights(2)
            If Not lListOfRights.Count < 4 Then IsAlphaScaleCompany = lListOfRights(3)
            If Not lListOfRights.Count < 5 Then CanDownloadPricelists = lListOfRights(4)
            If Not lListOfRights.Count < 8 Then IsEnabledPromoPrices = lListOfRights(7)
        Catch ex As Exception
            TLog = New TLogType With {.Executable = Assembly.GetExecutingAssembly().GetName().Name,
                                         .ClassName = [GetType]().FullName,
                                         .MethodName = MethodBase.GetCurrentMethod().Name,
                                         .Exception = ex,
                                         .UniqueLocation = New Guid("{937B38AA-0501-4D98-A424-9DD9EAC5EA9B}"),
                                         .FriendlyCode = lResult,
                                         .Message = "Exception occurred",
                                         .Position = lPosition}
            TLogCollObs.Add(TLog)
            lResult = -1
        Finally
        End Try
        Return lResult
    End Function
#End Region

End Class
