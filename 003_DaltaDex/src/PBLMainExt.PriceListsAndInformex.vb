' Reads the license and keeps its values, downloads brand price lists in the background, fetches
' an external parts selection and turns it into shopping-cart lines, and prints the embedded web
' view. ReadLicenseFile fills values that later code relies on, such as ApiKeyInformex for the
' parts request URL and RelUid. A download runs from DownloadPriceList, which picks the target
' file, to the BackgroundWorkerDownloadPricelist2 handlers, which download, unzip and record it in
' TINVPricelistCollObsDownloaded. That list is saved to and read from an XML file by the
' Write/Read pair. StartWebServerOnEmptyLocalHostPort starts a loopback web server, and its
' DataReady event starts the parts import on the UI thread. Methods return Int16 codes, with 0 for
' success and -1 for a logged failure, and string "=" is case-insensitive here because of Option
' Compare Text.
Option Compare Text
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports System.Collections.ObjectModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports LyBAS01T
Imports LyBAS01W
Imports NorriNix.TYPES
Imports Newtonsoft.Json
Imports Telerik.Windows.Controls
Imports Telerik.Windows.Controls.GridView
Imports Telerik.Windows.Controls.GridView.Export
Imports Telerik.Windows.Zip
Imports Telerik.Windows.Zip.Extensions
Imports TRF03_PriceComputerWrap
Partial Public Class PBLMainExt
    Inherits PBLMainBase

    ''' <summary>
    ''' Checks the license step by step, and each step runs only while lReturnCode is still 0. When
    ''' there is no license file, the license dialog is shown first, and the application closes if
    ''' the user cancels it. Any mandatory key that is missing sets -1. At the end that shows the
    ''' license dialog again, and the method still returns -1 even when the dialog is accepted.
    ''' Non-numeric or non-Boolean key text throws inside CLng/CBool. The Catch then sets -1 without
    ''' showing the dialog again.
    ''' </summary>
    Public Function ReadLicenseFile() As Int16
        Const THIS_METH_NAME As String = "ReadLicenseFile"
        Const LOGIN_METH_NAME As String = "Login"
        Dim lPosition As String = "?.?"
        ' Nothing assigned to an Int16 gives 0, which is the success value that gates every later
        ' step.
        Dim lReturnCode As Int16 = Nothing
        Dim lActionText As String = String.Empty
        Dim lException As Exception = Nothing
        Dim lWINLicense As WINLicense = Nothing

        Try
            lPosition = "1.0"
            If Not File.Exists(FilePathLicense) Then
                lPosition = "2.0"
                ' This assigns the WINLicense member, not the local lWINLicense, so the re-show
                ' block further down can reuse the same window.
                WINLicense = New WINLicense With {.Owner = Me.WINMain}
                WINLicense.ShowDialog()
                If WINLicense.DialogResult = True Then
                Else
                    lReturnCode = -1
                    MessageBox.Show(My.Resources.You_need_a_License_to_run_the_)
                    CloseApplication()
                End If
            End If

            ' ValidateLicense and GetRights may return codes other than -1. Those skip the later
            ' steps and the re-show, because the re-show only checks for exactly -1.
            If lReturnCode = 0 Then
                lPosition = "3.0"
                lReturnCode = ValidateLicense(FilePathLicense)
            End If

            If lReturnCode = 0 Then
                lPosition = "4.0"
                lReturnCode = GetRights()
            End If

            If lReturnCode = 0 Then
                lPosition = "5.0"
                SalesCategoryId = Thrift03Client.GetWiuseCategoryIdByRELPointer(TRELCompa.fldRELUid, "RELCOMPA", "CompaId", TRELCompa.fldId)
            End If

            If lReturnCode = 0 Then
                lPosition = "6.0"
                ActiveCurrency = Thrift03Client.INV00_GetCustomerCurrencyByRELUid_V0(TRELCompa.fldRELUid)
            End If

            If lReturnCode = 0 Then
                lPosition = "7.0"
                lActionText = String.Empty
                ' The article category is mandatory. A failed lookup and an empty value are both
                ' treated as a missing license key (-1).
                lReturnCode = LicenseFunctions.GetLicenseKeyValue(FilePathLicense, "LyORD00L", "ORD", "ART_CATEGORY_ID", lActionText)
                If lReturnCode = 0 AndAlso lActionText <> String.Empty Then
                    lPosition = "7.1"
                    ArticleCategroryId = CLng(lActionText)
                Else
                    lReturnCode = -1
                End If
            End If

            ' The API key is read, and required, only when Informex is enabled. It is later placed
            ' in the parts request URL.
            If lReturnCode = 0 AndAlso IsEnabledInformex Then
                lPosition = "7.2"
                lActionText = String.Empty
                lReturnCode = LicenseFunctions.GetLicenseKeyValue(FilePathLicense, "LyORD00L", "ART", "API_KEY_INFORMEX", lActionText)
                If lReturnCode = 0 AndAlso lActionText <> String.Empty Then
                    lPosition = "7.3"
                    ApiKeyInformex = lActionText
                Else
                    lReturnCode = -1
                End If
            End If

            If lReturnCode = 0 Then
                lPosition = "7.4"
                lActionText = String.Empty
                lReturnCode = LicenseFunctions.GetLicenseKeyValue(FilePathLicense, "LyORD00L", "REL", "RelationUID", lActionText)
                If lReturnCode = 0 AndAlso lActionText <> String.Empty Then
                    lPosition = "7.5"
                    RelUid = lActionText
                Else
                    lReturnCode = -1
                End If
            End If

            If lReturnCode = 0 Then
                lPosition = "7.6"
                lActionText = String.Empty
                ' OverruleHidePrices is optional. A failed lookup or an empty value resets the
                ' code to 0 and defaults the flag to False, so this step never blocks startup.
                lReturnCode = LicenseFunctions.GetLicenseKeyValue(FilePathLicense, "LyORD00L", "WIUSE", "OverruleHidePrices", lActionText)
                If lReturnCode = 0 AndAlso lActionText <> String.Empty Then
                    lPosition = "7.7"
                    OverruleHidePrices = CBool(lActionText)
                Else
                    lReturnCode = 0
                    OverruleHidePrices = False
                End If
            End If

            ' Only the exact code -1 gets here. Accepting the dialog does nothing more, and the
            ' application keeps running with -1 as the result.
            If lReturnCode = -1 Then
                If WINLicense Is Nothing Then
                    WINLicense = New WINLicense With {.Owner = Me.WINMain}
                End If
                WINLicense.ShowDialog()
                If WINLicense.DialogResult = True Then
                Else
                    MessageBox.Show(My.Resources.You_need_a_License_to_run_the_)
                    CloseApplication()
                End If
            End If

        Catch ex As Exception
            lReturnCode = -1
            lException = ex
        Finally
            ' Only codes from -1 to -99 are logged. Codes of -100 and below are not logged here.
            If lReturnCode < 0 And lReturnCode > -100 Then
                TLog = New TLogType With {.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, .ClassName = Me.GetType().FullName, .MethodName = System.Reflection.MethodInfo.GetCurrentMethod().Name, .Exception = lException, .UniqueLocation = New Guid("{D583F27F-86EE-4933-805D-3BEE3FE778D3}"), .FriendlyCode = lReturnCode, .Message = "Exception occurred", .Position = lPosition}
                TLogCollObs.Add(TLog)
            End If
        End Try

        Return lReturnCode
    End Function

    ''' <summary>
    ''' Runs on the worker thread with the TPricelistInfoUIType passed to RunWorkerAsync. It
    ''' downloads a password-protected zip, extracts it to the file the user chose, and records the
    ''' download. Every exit path writes the return code into that same object and hands it back
    ''' through e.Result.
    ''' </summary>
    Private Sub BackgroundWorkerDownloadPricelist2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerDownloadPricelist2.DoWork
        Const cTHIS_METH_NAME As String = "BackgroundWorkerDownloadPricelist2_DoWork"
        Dim lPosition As String = "?.?"
        Dim lReturnCode As Int16 = Nothing
        Dim lFolderInfolder As String = String.Empty
        Dim lFolderNameTo As String = String.Empty
        Dim lFileNameFrom As String = String.Empty
        Dim lFileNameZipped As String = String.Empty
        Dim lTPricelistInfoUIType As TPricelistInfoUIType = Nothing
        Try
            lPosition = "1.0"
            lTPricelistInfoUIType = e.Argument
            lFolderInfolder = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
            ' The temporary zip is named from brand and version. For example, brand "AB" and
            ' version "12" give "AB12.zip" in the local application-data folder.
            lFileNameZipped = lTPricelistInfoUIType.flxTINVPricelistServer.flxBrand + lTPricelistInfoUIType.flxTINVPricelistServer.flxVersion + ".zip"
            lFileNameFrom = Path.Combine(lFolderInfolder, lFileNameZipped)
            If lReturnCode = 0 Then
                lPosition = "2.0"
                Dim lPriceListsSLA As New PriceListsSLA()
                ' lReturnCode is still 0 here, so the download always runs. Extraction and the
                ' later steps run only on 0.
                lReturnCode = lPriceListsSLA.GetPriceListZip2(lTPricelistInfoUIType.flxTINVPricelistServer.flxEndpoint, TRELCompa.fldRELUid, lTPricelistInfoUIType.flxTINVPricelistServer, lFileNameFrom)
            End If
            If lReturnCode = 0 Then
                lPosition = "3.0"
                Dim lDefaultEncryptionSettings = New DefaultEncryptionSettings()
                lDefaultEncryptionSettings.Password = lTPricelistInfoUIType.flxTINVPricelistServer.flxPassWord

                Using ls As Stream = File.Open(lFileNameFrom, FileMode.Open)
                    lPosition = "3.1"
                    ' The zip is opened read-only with the server record's password, and entry
                    ' names are decoded as UTF-8.
                    Using lZipArchive As New ZipArchive(ls, ZipArchiveMode.Read, False, New UTF8Encoding(), Nothing, lDefaultEncryptionSettings)
                        For Each lZipArchiveEntry In lZipArchive.Entries
                            lPosition = "3.2"
                            ' Every entry is written to the single target path with overwrite on,
                            ' so with several entries the last one extracted is what remains.
                            ZipFile.ExtractToFile(lZipArchiveEntry, lTPricelistInfoUIType.flxFileName, True)
                            lPosition = "3.3"
                            lZipArchiveEntry.Dispose()
                        Next
                    End Using
                End Using
            End If
            ' The zip is deleted only after a successful extraction. After a failure it stays in
            ' the local application-data folder.
            If lReturnCode = 0 AndAlso File.Exists(lFileNameFrom) Then
                lPosition = "3.4"
                File.Delete(lFileNameFrom)
            End If
            If lReturnCode = 0 Then
                lPosition = "4.0"
                ' The server record becomes the downloaded record, which is what the overview
                ' compares against later.
                lTPricelistInfoUIType.flxTINVPricelistDownloaded = lTPricelistInfoUIType.flxTINVPricelistServer
                ' A brand already recorded, or its placeholder, is replaced (the overview finds it by
                ' brand alone), the first download of a brand is added, and the list is saved. These
                ' comparisons are case-insensitive under Option Compare Text.
                Dim lTINVPricelistType As TINVPricelistType = TINVPricelistCollObsDownloaded.FirstOrDefault(Function(p) p.flxBrand = lTPricelistInfoUIType.flxTINVPricelistServer.flxBrand)
                If lTINVPricelistType IsNot Nothing Then
                    lPosition = "4.1"
                    Dim lIndex As Integer = TINVPricelistCollObsDownloaded.IndexOf(lTINVPricelistType)
                    TINVPricelistCollObsDownloaded.Item(lIndex) = lTPricelistInfoUIType.flxTINVPricelistServer
                Else
                    TINVPricelistCollObsDownloaded.Add(lTPricelistInfoUIType.flxTINVPricelistServer)
                End If
                ' Persists the whole list at once. A write failure becomes this worker's return
                ' code, so the completed handler reports the download as failed.
                lReturnCode = WriteTINVPRLSTDownloaded()
                If lReturnCode = 0 Then
                    lPosition = "4.2"
                End If
            End If
        Catch ex As Exception
            TLog = New TLogType With {.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, .ClassName = Me.GetType().FullName, .MethodName = System.Reflection.MethodInfo.GetCurrentMethod().Name, .Exception = ex, .UniqueLocation = New Guid("{8D216888-98E8-4BE0-9ABD-E4EE9E1BF25A}"), .FriendlyCode = lReturnCode, .Message = "Exception occurred", .Position = lPosition}
            TLogCollObs.Add(TLog)
            lReturnCode = -1
        Finally
            ' Runs even after an exception, so RunWorkerCompleted always receives an object with a
            ' return code.
            lTPricelistInfoUIType.flxReturncode = lReturnCode
            e.Result = lTPricelistInfoUIType
        End Try
    End Sub

    Private Sub BackgroundWorkerDownloadPricelist2_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorkerDownloadPricelist2.ProgressChanged

    End Sub

    ''' <summary>
    ''' Runs back on the UI thread after DoWork. It reports success with the target file name or
    ''' failure with the code. It also clears the busy state that DownloadPriceList set.
    ''' </summary>
    Private Sub BackgroundWorkerDownloadPricelist2_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerDownloadPricelist2.RunWorkerCompleted
        Dim lTPricelistInfoUIType As TPricelistInfoUIType = Nothing
        lTPricelistInfoUIType = e.Result

        If lTPricelistInfoUIType.flxReturncode = 0 Then
            UpdateStatusBarMessage(String.Format(My.Resources.Resources.IS_Download_finished_you_can_f, lTPricelistInfoUIType.flxFileName), ENUMS.TStatusBarMessageTypeEnum.Info, 0)
        Else
            UpdateStatusBarMessage(String.Format(My.Resources.Resources.IS_Download_failed_for_0_error, lTPricelistInfoUIType.flxTARTTrans.fldCode, lTPricelistInfoUIType.flxReturncode), ENUMS.TStatusBarMessageTypeEnum.Errorr, 0)
        End If
        Me.IsBusy = False
    End Sub

    ''' <summary>
    ''' Asks the service for the price list endpoints of one relation and adds them to the
    ''' collection the caller passed in. The collection is not cleared first, so repeated calls add
    ''' more entries. An empty result returns -100 with an info message and is not logged.
    ''' </summary>
    Private Function GetPricelistEndpointCollObs(pRELUid As String, ByRef pTINVPricelistEndpointCollObs As NorriNix.TYPES.TINVPricelistEndpointCollObsType) As Int16
        Const cTHIS_METH_NAME As String = "GetPricelistEndpointCollObs"
        Dim lPosition As String = "?.?"
        Dim lReturnCode As Int16 = Nothing
        Dim lTINVPricelistEndpointType As TINVPricelistEndpointType
        Dim lTHttpClient As Thrift.Transport.THttpClient = Nothing
        Dim lTBinaryProtocol As Thrift.Protocol.TBinaryProtocol = Nothing
        Dim lClient As BTRF03ServiceSL.Client = Nothing

        Try
            lPosition = "1.0"
            Dim lTINVPricelistEndpointCollStruct As New TINVPricelistEndpointCollStruct

            If lReturnCode = 0 Then
                lPosition = "2.0"
                ' The server reports its own return code inside the struct. A non-zero value is
                ' passed on unchanged and skips the copy loop.
                lTINVPricelistEndpointCollStruct = Me.Thrift03Client.INV00_GetPricelistEnpointCollByRELUid_V0(pRELUid)
                lReturnCode = lTINVPricelistEndpointCollStruct.FlxTGLBReturn.ReturnCode
                If lReturnCode = 0 Then
                    lPosition = "2.1"
                    If lTINVPricelistEndpointCollStruct.FlxTINVPricelistEndpointStructColl Is Nothing OrElse lTINVPricelistEndpointCollStruct.FlxTINVPricelistEndpointStructColl.Count = 0 Then
                        lReturnCode = -100
                        UpdateStatusBarMessage(My.Resources.No_pricelists_available, ENUMS.TStatusBarMessageTypeEnum.Info, 3)
                    End If
                End If
            End If

            If lReturnCode = 0 Then
                lPosition = "3.0"
                For Each lTINVPricelistEndpointStruct As TINVPricelistEndpointStruct In lTINVPricelistEndpointCollStruct.FlxTINVPricelistEndpointStructColl
                    lPosition = "3.1"
                    lTINVPricelistEndpointType = New TINVPricelistEndpointType
                    ' The brand list is copied into a new ObservableCollection so the UI-side type
                    ' holds its own bindable list.
                    lTINVPricelistEndpointType.flxBrandCollObs = New ObservableCollection(Of String)(lTINVPricelistEndpointStruct.FlxBrandCollObs)
                    lTINVPricelistEndpointType.flxEndpoint = lTINVPricelistEndpointStruct.FlxEndpoint
                    lTINVPricelistEndpointType.flxEndpointId = lTINVPricelistEndpointStruct.FlxEndpointId
                    pTINVPricelistEndpointCollObs.Add(lTINVPricelistEndpointType)
                Next
            End If
        Catch ex As Exception
            TLog = New TLogType With {.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, .ClassName = Me.GetType().FullName, .MethodName = System.Reflection.MethodInfo.GetCurrentMethod().Name, .Exception = ex, .UniqueLocation = New Guid("{E1617B48-CB6D-409C-8CBC-DD3B802CD2C5}"), .FriendlyCode = lReturnCode, .Message = "Exception occurred", .Position = lPosition}
            TLogCollObs.Add(TLog)
            lReturnCode = -1
        Finally
        End Try
        Return lReturnCode
    End Function

    ''' <summary>
    ''' Loads TINVPricelistCollObsDownloaded from DownloadedPricelists.xml in the roaming
    ''' application-data folder. The serializer uses the collection's runtime type, so the
    ''' collection must already exist before this is called.
    ''' </summary>
    Private Function ReadTINVPRLSTDownloaded() As Int16
        Const THIS_METH_NAME As String = "ReadTINVPRLSTDownloaded"
        Const LOGIN_METH_NAME As String = "Login"
        Dim lPosition As String = "?.?"
        Dim lReturnCode As Int16 = Nothing
        Dim lXmlSerializer As Xml.Serialization.XmlSerializer = Nothing
        Dim lXmlReader As Xml.XmlReader = Nothing
        Dim lFileName As String = String.Empty

        Try
            lPosition = "1.0"
            lFileName = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Application.ApplicationName, "DownloadedPricelists.xml")
            ' When the file is missing, the current in-memory list is written first so the read
            ' that follows has a file to open. The read still runs even if that write failed.
            If Not File.Exists(lFileName) Then
                lPosition = "1.1"
                lReturnCode = WriteTINVPRLSTDownloaded()
            End If

            lPosition = "1.2"
            lXmlSerializer = New Xml.Serialization.XmlSerializer(Me.TINVPricelistCollObsDownloaded.GetType)
            lXmlReader = Xml.XmlReader.Create(lFileName)

            ' If the XML root does not match the collection type, nothing is deserialized and the
            ' in-memory list stays as it was, still returning 0.
            If lXmlSerializer.CanDeserialize(lXmlReader) Then
                lPosition = "1.3"
                Me.TINVPricelistCollObsDownloaded = lXmlSerializer.Deserialize(lXmlReader)
                lPosition = "1.4"
            End If
        Catch ex As Exception
            TLog = New TLogType With {.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, .ClassName = Me.GetType().FullName, .MethodName = System.Reflection.MethodInfo.GetCurrentMethod().Name, .Exception = ex, .UniqueLocation = New Guid("{1035FBDD-3F9F-4680-B127-B62E4EFFBF97}"), .FriendlyCode = lReturnCode, .Message = "Exception occurred", .Position = lPosition}
            TLogCollObs.Add(TLog)
            lReturnCode = -1
        Finally
            ' The reader is closed in Finally so the file is not left locked after a failed read.
            If lXmlReader IsNot Nothing Then
                lXmlReader.Close()
                lXmlReader.Dispose()
            End If
        End Try

        Return lReturnCode
    End Function

    ''' <summary>
    ''' Only picks the target file and starts the background download, so it returns 0 before any
    ''' data arrives. The result comes later through RunWorkerCompleted. The same pTPricelistInfoUI
    ''' object travels through the worker.
    ''' </summary>
    Public Function DownloadPriceList(ByRef pTPricelistInfoUI As TPricelistInfoUIType) As Int16
        Const cTHIS_METH_NAME As String = "DownloadPriceList"
        Dim lPosition As String = "?.?"
        Dim lReturnCode As Int16 = Nothing
        Dim lSaveFileDialog As Windows.Forms.SaveFileDialog = Nothing
        Dim lDialogResult As Windows.Forms.DialogResult = Nothing

        Try
            lPosition = "1.0"
            Mouse.OverrideCursor = Cursors.Wait

            If lReturnCode = 0 Then
                lPosition = "2.0"
                lSaveFileDialog = New Windows.Forms.SaveFileDialog()
                lSaveFileDialog.Filter = "text files|*.txt"
                ' The suggested name is the brand, an underscore, a yyyyMMddHHmmss timestamp and
                ' ".txt". The default name is "AB_" followed by the timestamp digits.
                lSaveFileDialog.FileName = pTPricelistInfoUI.flxTINVPricelistServer.flxBrand + "_" + DateTime.Now.ToString("yyyyMMddHHmmss") + ".txt"
                lSaveFileDialog.RestoreDirectory = True
                lPosition = "2.1"
                lDialogResult = lSaveFileDialog.ShowDialog
                If lDialogResult = Forms.DialogResult.OK Then
                    lPosition = "2.2"
                    ' flxFileName is the path that DoWork extracts the zip entries into.
                    pTPricelistInfoUI.flxFileName = lSaveFileDialog.FileName
                    Me.IsBusy = True
                    Me.BusyMessage = String.Format(My.Resources.IS_Downloading_0_pricelist, pTPricelistInfoUI.flxTARTTrans.fldCode)
                    UpdateStatusBarMessage(String.Format(My.Resources.IS_Downloading_0_pricelist, pTPricelistInfoUI.flxTARTTrans.fldCode), ENUMS.TStatusBarMessageTypeEnum.Info, 0)
                    ' RunWorkerAsync throws when a previous download is still running, and that
                    ' exception ends in the Catch below.
                    BackgroundWorkerDownloadPricelist2.RunWorkerAsync(pTPricelistInfoUI)
                End If
            End If

        Catch ex As Exception
            TLog = New TLogType With {.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, .ClassName = Me.GetType().FullName, .MethodName = System.Reflection.MethodInfo.GetCurrentMethod().Name, .Exception = ex, .UniqueLocation = New Guid("{C36439F0-51AA-43D6-8C9B-9012888C1FDA}"), .FriendlyCode = lReturnCode, .Message = "Exception occurred", .Position = lPosition}
            TLogCollObs.Add(TLog)
            lReturnCode = -1
        Finally
            ' The wait cursor covers only the dialog and the start of the worker, not the download
            ' itself.
            Mouse.OverrideCursor = Nothing
        End Try
        Return lReturnCode
    End Function

    ''' <summary>
    ''' Writes the whole TINVPricelistCollObsDownloaded as indented XML to the same path that
    ''' ReadTINVPRLSTDownloaded reads, replacing any earlier content.
    ''' </summary>
    Private Function WriteTINVPRLSTDownloaded() As Int16
        Const THIS_METH_NAME As String = "WriteTINVPRLSTDownloaded"
        Const LOGIN_METH_NAME As String = "Login"
        Dim lPosition As String = "?.?"
        Dim lReturnCode As Int16 = Nothing
        Dim lXmlSerializer As Xml.Serialization.XmlSerializer = Nothing
        Dim lXmlWriter As Xml.XmlWriter = Nothing
        Dim lXmlWriterSettings As Xml.XmlWriterSettings = Nothing
        Dim lFileName As String = String.Empty

        Try
            lPosition = "1.0"
            lXmlWriterSettings = New Xml.XmlWriterSettings
            lXmlWriterSettings.Indent = True
            '.ApplicationData: Determines wich user can change the file. That is the roaming profile (visible on all computers) or local profile only

            lFileName = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Application.ApplicationName, "DownloadedPricelists.xml")
            lPosition = "1.1"
            ' XmlWriter.Create throws if the application's folder under application data does not
            ' exist, and that returns -1.
            lXmlWriter = Xml.XmlWriter.Create(lFileName, lXmlWriterSettings)
            lXmlSerializer = New Xml.Serialization.XmlSerializer(Me.TINVPricelistCollObsDownloaded.GetType)
            lPosition = "1.2"
            lXmlSerializer.Serialize(lXmlWriter, Me.TINVPricelistCollObsDownloaded)
            lPosition = "1.3"

        Catch ex As Exception
            TLog = New TLogType With {.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, .ClassName = Me.GetType().FullName, .MethodName = System.Reflection.MethodInfo.GetCurrentMethod().Name, .Exception = ex, .UniqueLocation = New Guid("{1FF1BDDD-C008-4327-A204-A2AFFD255326}"), .FriendlyCode = lReturnCode, .Message = "Exception occurred", .Position = lPosition}
            TLogCollObs.Add(TLog)
            lReturnCode = -1
        Finally
            ' Flush and Close in Finally make sure the buffered XML reaches disk even when
            ' serialization succeeded. They also release the file after a failure.
            If lXmlWriter IsNot Nothing Then
                lXmlWriter.Flush()
                lXmlWriter.Close()
                lXmlWriter.Dispose()
            End If
        End Try

        Return lReturnCode
    End Function

    ''' <summary>
    ''' Finds a free loopback port, builds the LocalHost URL from it and starts the local web server
    ''' with SendResponse as its handler.
    ''' </summary>
    Private Function StartWebServerOnEmptyLocalHostPort() As Int16
        Const cTHE_METH_NAME As String = "StartWebServerOnEmptyLocalHostPort"
        Dim lPosition As String = "?.?"
        Dim lReturnCode As Int16 = Nothing

        Try
            lPosition = "1.0"
            ' Port 0 lets the operating system choose an unused port.
            Dim lTcpListner As New TcpListener(IPAddress.Loopback, 0)
            lPosition = "1.1"
            lTcpListner.Start()
            lPosition = "1.2"
            LocalHostPort = CType(lTcpListner.LocalEndpoint, System.Net.IPEndPoint).Port
            LocalHost = "http://localhost:" & LocalHostPort & "/"
            lPosition = "1.3"
            ' The probe listener is stopped so the port is free again for the web server to bind.
            lTcpListner.Stop()

            If lReturnCode = 0 Then
                lPosition = "2.0"
                WebServer = New LyBAS01W.WebServer(AddressOf SendResponse, LocalHost)
                lPosition = "2.1"
                WebServer.Run()
                lPosition = "2.2"
            End If

        Catch ex As Exception
            TLog = New TLogType With {.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, .ClassName = Me.GetType().FullName, .MethodName = System.Reflection.MethodInfo.GetCurrentMethod().Name, .Exception = ex, .UniqueLocation = New Guid("{D0CD2B64-E430-4E8A-AB1F-794142786705}"), .FriendlyCode = lReturnCode, .Message = "Exception occurred", .Position = lPosition}
            TLogCollObs.Add(TLog)
            lReturnCode = -1
        End Try

        Return lReturnCode
    End Function

    ''' <summary>
    ''' Handles the server's DataReady event by queuing the Informex import on the UI thread.
    ''' </summary>
    Private Sub WebServer_DataReady() Handles WebServer.DataReady
        Dim lAddArticlesFromInformexDelegate As New AddArticlesFromInformexDelegate(AddressOf AddTShoppingCartItemCollObsFromInformex)
        ' BeginInvoke returns at once, so the import's return code is dropped. Failures show up
        ' only in the status bar and in TLogCollObs.
        Me.Dispatcher.BeginInvoke(lAddArticlesFromInformexDelegate) 'Execute it in the ui thread for timing issues when activating the timer
    End Sub

    ''' <summary>
    ''' Fetches the finished parts selection of the current Informex session as JSON. It maps each
    ''' part to a "ShortCode-code" article name, prices the names, adds them to the active shopping
    ''' cart and shows the outcome in the status bar. Because it runs on the UI thread, the blocking
    ''' HTTP call holds the UI until the response arrives.
    ''' </summary>
    Private Function AddTShoppingCartItemCollObsFromInformex() As Int16
        Const cTHIS_METH_NAME = "AddTShoppingCartItemCollObsFromInformex"
        Dim lPosition As String = "?.?"
        Dim lReturnCode As Int16 = Nothing
        Dim lTARTTRANSStructColl As New TARTTRANSStructColl
        Dim lTARTTransType As TARTTransType
        Dim lInformexResult As String
        Dim lHttpWebRequest As WebRequest
        Dim lHttpWebResponse As WebResponse
        Dim lReceiveStream As Stream
        Dim lStreamReader As StreamReader
        Dim lJsonResponse As String
        Dim lTInformexJsonResponseType As TInformexJsonResponseType
        Dim lArtCodeToAddToCart As String = String.Empty
        Dim lArtInfSourceCodeToAddToCart As String = String.Empty
        Try
            lPosition = "1.0"

            Dim lObservableCollection = New ObservableCollection(Of String)
            Dim lTShoppingCartItemCollObs As New TShoppingCartItemCollObsType

            ' The URL is built from ApiKeyInformex, which ReadLicenseFile sets, plus the session
            ' id and UI language.
            lInformexResult = $"https://api-prod.cardna.be/parts-v1/{ApiKeyInformex}/session/{SessionIdInformex}/result/references/{UsedLanguage}"
            lPosition = "1.1"
            lHttpWebRequest = WebRequest.Create(lInformexResult)
            lPosition = "1.2"
            lHttpWebResponse = lHttpWebRequest.GetResponse()
            lReceiveStream = lHttpWebResponse.GetResponseStream()
            lStreamReader = New StreamReader(lReceiveStream)
            lJsonResponse = lStreamReader.ReadToEnd
            lTInformexJsonResponseType = JsonConvert.DeserializeObject(Of TInformexJsonResponseType)(lJsonResponse)

            lPosition = "1.3"
            ' Rejects a response with no status entries, and one with no body unless the first
            ' status is PARTS_SELECTION_EMPTY. In both cases it returns to Search mode with code
            ' 0. After this check the OK branch always has a body.
            If lTInformexJsonResponseType.Header.Status.Length = 0 OrElse (IsNothing(lTInformexJsonResponseType.Body) AndAlso lTInformexJsonResponseType.Header.Status(0).Code.Name <> "PARTS_SELECTION_EMPTY") Then
                UpdateStatusBarMessage(My.Resources.Something_went_wrong_trying_to1, ENUMS.TStatusBarMessageTypeEnum.Errorr, 0)
                OpenModus(ENUMS.TContentModusEnum.Search)
                Return lReturnCode
            End If

            ' The brand list is loaded lazily on first use. The return code of that load is
            ' overwritten by the later steps.
            If TARTTransCollObsActiveInformex Is Nothing Then
                lReturnCode = GetInformexBrandsAndModels()
            End If

            ' Equals is ordinal and case-sensitive, unlike the "<>" above, which follows Option
            ' Compare Text. So a status of "ok" would fall to the last branch.
            If lTInformexJsonResponseType.Header.Status(0).Code.Name.Equals("OK") Then
                lPosition = "1.4"
                ' The manufacturer label is matched case-insensitively against brand names.
                ' SingleOrDefault throws if two brands share the name, which ends in the Catch.
                lTARTTransType = TARTTransCollObsActiveInformex.SingleOrDefault(Function(p) p.fldName = lTInformexJsonResponseType.Body.ManufacturerLabel)
                If lTARTTransType IsNot Nothing Then
                    lPosition = "1.5"
                    For Each lTInformexArticleType As TInformexArticleType In lTInformexJsonResponseType.Body.Parts
                        lArtInfSourceCodeToAddToCart = lTInformexArticleType.ArticleCode
                        'check before adding
                        If lTARTTransType.ShortCode.ToUpper = "FI" Then 'fiat's 11 number articlecode becomes 13 numbers in informex
                            ' Non-alphanumerics are removed, the code is upper-cased and it is
                            ' left-padded with zeros to 13 characters. For example, "12345678901"
                            ' becomes "0012345678901". PadLeft never shortens a longer code.
                            lArtInfSourceCodeToAddToCart = System.Text.RegularExpressions.Regex.Replace(lArtInfSourceCodeToAddToCart.Trim(), "[^a-zA-Z0-9]", "").ToUpper.PadLeft(13, "0"c)
                            'lArtInfSource.ArtInfSourceCode => 13  chars => 0063104 425200 => 00063104324 325K => when last char is not numeric then 00=>03=> 00063104324 K:...
                            If Not IsNumeric(lArtInfSourceCodeToAddToCart.Last) Then
                                lArtInfSourceCodeToAddToCart = lArtInfSourceCodeToAddToCart.Remove(2, 1).Insert(2, "K")
                            End If
                        ElseIf lTARTTransType.ShortCode.ToUpper = "ME" AndAlso IsNumeric(lArtInfSourceCodeToAddToCart(0)) Then
                            ' For this brand a code that starts with a digit gets an "A" prefix,
                            ' so "1234" becomes "A1234". An empty code throws on the index access.
                            lArtInfSourceCodeToAddToCart = lArtInfSourceCodeToAddToCart.Insert(0, "A")
                        ElseIf lTARTTransType.ShortCode.ToUpper = "IV" AndAlso lArtInfSourceCodeToAddToCart.StartsWith("0") Then
                            ' Leading zeros are dropped for this brand, so "000123" becomes "123".
                            lArtInfSourceCodeToAddToCart = lArtInfSourceCodeToAddToCart.TrimStart("0"c)
                        End If

                        ' The article name joins the brand short code and the adjusted code, for
                        ' example "ME-A1234".
                        Dim lNuParts As String = $"{lTARTTransType.ShortCode}-{lArtInfSourceCodeToAddToCart}"
                        lObservableCollection.Add(lNuParts)
                    Next

                    ' All parts are priced in one call, using the active cart's alpha-scale
                    ' setting. They are added to the cart only when pricing returns 0.
                    lReturnCode = CalculatePriceForArticleNameCollObs(lObservableCollection, False, TShoppingCartActive.IsAlphaScaleOrder, lTShoppingCartItemCollObs)

                    If lReturnCode = 0 Then
                        lReturnCode = AddToShoppingCart(lTShoppingCartItemCollObs)
                    End If
                    ' Switches to Search mode after pricing whether or not it succeeded.
                    OpenModus(ENUMS.TContentModusEnum.Search)
                Else
                    lPosition = "2.1"
                    ' When the manufacturer is not among the active brands, no parts are added.
                    ' The status bar names the manufacturer and model, and the content mode is
                    ' left unchanged.
                    StatusBarMessage = My.Resources.Insufficient_information_found0 + lTInformexJsonResponseType.Body.ManufacturerLabel _
                    + " " + lTInformexJsonResponseType.Body.ModelLabel + My.Resources._Please_contact_supplier1
                End If
            ElseIf lTInformexJsonResponseType.Header.Status(0).Code.Name.Equals("PARTS_SELECTION_EMPTY") Then
                lPosition = "3.1"
                ' An empty selection is reported as zero articles added.
                StatusBarMessage = 0 & My.Resources._articles_added
            Else
                lPosition = "4.1"
                ' Any other status is reported as articles that cannot be delivered.
                StatusBarMessage = My.Resources.Articles_can_not_be_delivered
            End If
        Catch ex As Exception
            TLog = New TLogType With {.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, .ClassName = Me.GetType().FullName, .MethodName = System.Reflection.MethodInfo.GetCurrentMethod().Name, .Exception = ex, .UniqueLocation = New Guid("{DC9B3826-06F4-45C5-B265-F88EAF458CB0}"), .FriendlyCode = lReturnCode, .Message = "Exception occurred", .Position = lPosition}
            TLogCollObs.Add(TLog)
            lReturnCode = -1
        End Try
        Return lReturnCode
    End Function

    ''' <summary>
    ''' Lets the user pick a printer, optionally saves it as the default, and prints the Informex
    ''' web view in landscape. Cancelling the dialog prints nothing and returns 0.
    ''' </summary>
    Public Function PrintInformex() As Int16
        Const cTHIS_METH_NAME = "PrintInformex"
        Dim lPosition As String = "?.?"
        Dim lReturnCode As Int16 = Nothing
        Dim lPrintWindow As WINPrinterSelect
        Dim lCoreWebView2PrintSettings As Microsoft.Web.WebView2.Core.CoreWebView2PrintSettings

        Try
            lPrintWindow = New WINPrinterSelect() With {.Owner = Me.WINMain, .PrinterName = DefaultPrinter}
            lPrintWindow.ShowDialog()

            ' DialogResult is a nullable Boolean, so only True enters the Case. False and Nothing
            ' both skip printing.
            Select Case lPrintWindow.DialogResult
                Case True
                    If lPrintWindow.SetAsDefaultPrinter Then
                        DefaultPrinter = lPrintWindow.PrinterName
                        ' The print still runs if saving the settings failed. In that case the
                        ' method returns the UpdateSettings code.
                        lReturnCode = UpdateSettings()
                    End If
                    ' The print settings come from the web view's own environment, so the web view
                    ' must already be initialised.
                    lCoreWebView2PrintSettings = WINMain.WebView2Informex.CoreWebView2.Environment.CreatePrintSettings
                    lCoreWebView2PrintSettings.PrinterName = lPrintWindow.PrinterName
                    lCoreWebView2PrintSettings.Orientation = Microsoft.Web.WebView2.Core.CoreWebView2PrintOrientation.Landscape
                    ' PrintAsync is not awaited, so the method returns before printing ends, and
                    ' print errors that happen later do not reach this Catch.
                    WINMain.WebView2Informex.CoreWebView2.PrintAsync(lCoreWebView2PrintSettings)
            End Select
        Catch ex As Exception
            TLog = New TLogType With {.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, .ClassName = Me.GetType().FullName, .MethodName = System.Reflection.MethodInfo.GetCurrentMethod().Name, .Exception = ex, .UniqueLocation = New Guid("{8D0CB974-6D1B-492E-BAB4-241F1C812857}"), .FriendlyCode = lReturnCode, .Message = "Exception occurred", .Position = lPosition}
            TLogCollObs.Add(TLog)
            lReturnCode = -1
        Finally
        End Try
        Return lReturnCode
    End Function

    ''' <summary>
    ''' Handler passed to the local web server. It returns an empty string for every request and
    ''' does not read the request.
    ''' </summary>
    Public Function SendResponse(request As HttpListenerRequest) As String
        Return String.Empty
    End Function
End Class
