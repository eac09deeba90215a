Option Compare Text
Option Explicit On
Option Strict On

Imports Telerik.Windows.Controls
Imports BriteVex
Imports LyBAS_TYPES
Imports LyPRP_TYPES
Imports LyREL_TYPES
Imports System.ComponentModel
Imports System.ServiceModel
Imports System.Xml
Imports Thrift.Transport

Partial Public Class PBLMainExt
    Inherits PBLMainBase

#Region "Public Methods"

#Region "SPM Generated"

    ''' <summary>
    ''' Returns ERR_OK when the requested mode was entered, -100 when no order can be prepared from
    ''' the active cart, ERR_NOK for an unhandled mode or an exception, or otherwise whatever the
    ''' mode's initializer returned. It may call itself to fall back to Search or to the previous
    ''' mode. Each such call clears the flags again, so the last call made decides which flag stays
    ''' set.
    ''' </summary>
    Public Function OpenModus(pContentModus As DaltaDex.ENUMS.TContentModusEnum) As System.Int16

        Dim lResult As Short = ERR_OK

        ' lLocation records how far the method got, and the catch block stores it in the log entry
        ' so a failure can be placed within the method.
        Dim lLocation As String = LY_NOTINIT_STRING
        Try

            lLocation = "1.0"
            ' Clearing every flag first means at most one is True after the Select. A branch that
            ' fails before setting its flag leaves none set, and so does Case Else.
            IsBatteriesModus = False
            IsCreateOrderModus = False
            IsDocumentModus = False
            IsInformexSiteModus = False
            IsOrderOverViewModus = False
            IsPriceListModus = False
            IsSearchModus = False
            IsShoppingCartModus = False
            IsYQServiceModus = False


            ' Captured before any branch overwrites TcontentModus, so Search can tell which mode
            ' it came from and PriceLists can return there on failure.
            Dim lLastOpenedModus As DaltaDex.ENUMS.TContentModusEnum = TcontentModus

            lLocation = "1.1"
            Select Case pContentModus
                Case DaltaDex.ENUMS.TContentModusEnum.Search

                    lLocation = "1.2"
                    IsSearchModus = True
                    TcontentModus = pContentModus
                    lResult = InitializeSearchModus()
                    If lResult = ERR_OK Then

                        lLocation = "1.3"
                        ' Coming from Informex or PrepareOrder leaves the current status bar
                        ' message in place instead of replacing it with Ready. The empty Then
                        ' branch exists only to express that exclusion.
                        If lLastOpenedModus = DaltaDex.ENUMS.TContentModusEnum.Informex OrElse
                        lLastOpenedModus = DaltaDex.ENUMS.TContentModusEnum.PrepareOrder Then
                        Else
                            UpdateStatusBarMessage(My.Resources.Ready, DaltaDex.ENUMS.TStatusBarMessageTypeEnum.Info, 0)
                        End If

                        lLocation = "1.4"
                    End If

                    ' Runs whether or not InitializeSearchModus succeeded, and restores the search
                    ' tab that matches the cart's last search method. Any other method, such as
                    ' LicensePlate, leaves the tab selection unchanged.
                    If TShoppingCartActive IsNot Nothing Then
                        lLocation = "1.5"
                        Select Case TShoppingCartActive.TSearchMethod
                            Case DaltaDex.ENUMS.TSearchMethodEnum.ArticleName
                                lLocation = "1.6"
                                WINMain.RadTabItemArticleCode.IsSelected = True

                            Case DaltaDex.ENUMS.TSearchMethodEnum.Mmt
                                lLocation = "1.7"
                                WINMain.RadTabItemModel.IsSelected = True

                            Case DaltaDex.ENUMS.TSearchMethodEnum.VIN
                                lLocation = "1.8"
                                WINMain.RadTabItemVIN.IsSelected = True

                        End Select
                    End If

                Case DaltaDex.ENUMS.TContentModusEnum.Informex
                    lLocation = "2.1"
                    IsInformexSiteModus = True
                    TcontentModus = pContentModus
                    ' Informex has no initializer, so entering it only sets the flag, the mode and
                    ' the Ready message.
                    StatusBarMessage = My.Resources.Ready
                    lLocation = "2.2"

                Case DaltaDex.ENUMS.TContentModusEnum.PrepareOrder
                    lLocation = "3.1"
                    ' Short-circuiting means Count is never read when the cart or its item
                    ' collection is missing, because the Not(...) part is already True. A missing
                    ' cart, a missing collection or zero items all send the user back to Search
                    ' with a validation message.
                    If Not (TShoppingCartActive IsNot Nothing AndAlso TShoppingCartActive.TShoppingCartItemCollObs IsNot Nothing) OrElse
                        TShoppingCartActive.TShoppingCartItemCollObs.Count = 0 Then
                        ' The recursive call switches the window to Search before the message is
                        ' shown, so the validation message is the one left visible. lResult then
                        ' becomes -100, which skips the remaining checks and the order
                        ' initializer.
                        OpenModus(DaltaDex.ENUMS.TContentModusEnum.Search)


                        UpdateStatusBarMessage(My.Resources.You_need_an_active_shopping_ca, DaltaDex.ENUMS.TStatusBarMessageTypeEnum.Validation, 5)
                        lResult = -100
                    End If

                    ' Orders are capped at 1000 lines. A cart with 1001 items fails here and also
                    ' falls back to Search, while exactly 1000 items passes.
                    If lResult = ERR_OK AndAlso TShoppingCartActive.TShoppingCartItemCollObs.Count > 1000 Then
                        OpenModus(DaltaDex.ENUMS.TContentModusEnum.Search)
                        UpdateStatusBarMessage(My.Resources.Orders_can_t_contain_more_than, DaltaDex.ENUMS.TStatusBarMessageTypeEnum.Validation, 0)
                        lResult = -100
                    End If

                    ' A single article flagged IsUnavailable blocks the order. This check runs
                    ' only after the cart has passed the two checks above.
                    If lResult = ERR_OK AndAlso TShoppingCartActive.TShoppingCartItemCollObs.Any(Function(lItem) lItem.TArticle.IsUnavailable) Then
                        OpenModus(DaltaDex.ENUMS.TContentModusEnum.Search)
                        UpdateStatusBarMessage(My.Resources.Order_contains_unavailable_art, DaltaDex.ENUMS.TStatusBarMessageTypeEnum.Validation, 0)
                        lResult = -100
                    End If

                    If lResult = ERR_OK Then
                        lLocation = "3.2"
                        ' The flag and TcontentModus are set only after InitializeCreateOrderModus
                        ' succeeds, so a failed initialization leaves no mode flag set.
                        lResult = InitializeCreateOrderModus()
                        If lResult = ERR_OK Then
                            lLocation = "3.3"
                            IsCreateOrderModus = True
                            TcontentModus = pContentModus

                            WINMain.TextBoxOrderReference.Focus()

                            lLocation = "3.4"
                        End If
                    End If


                Case DaltaDex.ENUMS.TContentModusEnum.OrderOverview
                    lLocation = "4.1"
                    lResult = InitializeOrderOverviewModus()
                    If lResult = ERR_OK Then
                        lLocation = "4.2"
                        IsOrderOverViewModus = True
                        ' Raising the change for CurrentDate makes any binding on it re-read its
                        ' value each time this mode opens.
                        NotifyPropertyChanged("CurrentDate")
                        TcontentModus = pContentModus
                        lLocation = "4.3"
                    End If

                Case DaltaDex.ENUMS.TContentModusEnum.Documents

                    lLocation = "5.1"
                    lResult = InitializeDocumentModus()
                    If lResult = ERR_OK Then

                        lLocation = "5.2"
                        IsDocumentModus = True
                        NotifyPropertyChanged("CurrentDate")
                        TcontentModus = pContentModus
                        lLocation = "5.5"
                    End If

                Case DaltaDex.ENUMS.TContentModusEnum.PriceLists

                    lLocation = "7.1"

                    lResult = InitializePriceListModus()
                    If lResult = ERR_OK Then
                        IsPriceListModus = True
                        TcontentModus = pContentModus
                        StatusBarMessage = My.Resources.Ready
                        lLocation = "7.3"
                    Else
                        ' On failure the previous mode is reopened. The recursive call's own
                        ' result is discarded, so the caller still receives the failing code from
                        ' InitializePriceListModus.
                        OpenModus(lLastOpenedModus)
                        Exit Select
                    End If

                Case DaltaDex.ENUMS.TContentModusEnum.Batteries
                    lLocation = "8.1"
                    ' Unlike the other initializing branches, this one sets the flag,
                    ' TcontentModus and the Ready message before InitializeBatteriesModus runs.
                    ' The mode therefore stays selected even when the initializer fails, and its
                    ' result is still returned.
                    IsBatteriesModus = True
                    TcontentModus = pContentModus
                    StatusBarMessage = My.Resources.Ready

                    lResult = InitializeBatteriesModus()
                    If lResult = ERR_OK Then
                        lLocation = "8.2"


                    End If


                Case DaltaDex.ENUMS.TContentModusEnum.YQService
                    lLocation = "9.1"
                    ' Like Informex, this mode has no initializer, so only an exception can make
                    ' entering it fail.
                    IsYQServiceModus = True
                    TcontentModus = pContentModus
                    StatusBarMessage = My.Resources.Ready

                    lLocation = "9.2"

                Case DaltaDex.ENUMS.TContentModusEnum.ShoppingCart
                    lLocation = "10.1"
                    IsShoppingCartModus = True
                    TcontentModus = pContentModus
                    ' The status text depends on the cart's search method: LicensePlate gets its
                    ' own info message, and every other method gets Ready.
                    If TShoppingCartActive.TSearchMethod = DaltaDex.ENUMS.TSearchMethodEnum.LicensePlate Then
                        UpdateStatusBarMessage(My.Resources.Searching_by_license_plate_is_, DaltaDex.ENUMS.TStatusBarMessageTypeEnum.Info, 0)
                    Else
                        UpdateStatusBarMessage(My.Resources.Ready, DaltaDex.ENUMS.TStatusBarMessageTypeEnum.Info, 0)
                    End If
                    lLocation = "10.2"

                Case Else


                    ' Any mode value without a branch of its own ends here with ERR_NOK and a
                    ' Failed status message, while all mode flags stay cleared.
                    lLocation = "25.1"
                    lResult = ERR_NOK
                    StatusBarMessage = My.Resources.Failed
                    lLocation = "25.2"

            End Select


        Catch ex As Exception
            ' An exception is logged with the position reached, the result code at that moment and
            ' a fixed GUID that identifies this catch block, and is then turned into ERR_NOK.
            TLog = New TLogType()
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{444194E6-6EE4-465D-BC3B-C49868D3F80F}")
            TLog.FriendlyCode = lResult
            TLog.Message = "Exception occurred"
            TLog.Position = lLocation
            TLogCollObs.Add(TLog)
            lResult = ERR_NOK
        End Try

        Return lResult
    End Function

#End Region

#End Region

#Region "Private Methods"

#Region "SPM Generated"

#End Region

#Region "Extension"


    ''' <summary>
    ''' Loads the settings XML into the shared properties and repairs it on the way. Each of the
    ''' five elements is checked, and a missing or invalid value is replaced by its default and
    ''' written back into the document. The file is saved once at the end, and only if something was
    ''' repaired. Returns ERR_OK, the result of CreateSettingsFile, or ERR_NOK after a logged
    ''' exception.
    ''' </summary>
    Private Function ReadSettings() As System.Int16
        Dim lResult As Short = ERR_OK
        Dim lLocation As String = LY_NOTINIT_STRING
        Dim lNode As System.Xml.XmlNode = Nothing
        Dim isChanged As Boolean = False

        Try

            lLocation = "1.0"
            'Settings.xml exists?
            Dim lXMLDoc As System.Xml.XmlDocument = New XmlDocument()
            lLocation = "1.1"
            ' A missing file is created with defaults first, so the Load below has a file to read.
            ' A failing CreateSettingsFile result also skips every element check below.
            If Not IO.File.Exists(FilePathShopSettings) Then
                lLocation = "2.0"
                lResult = CreateSettingsFile()
                lLocation = "2.1"
            End If

            lXMLDoc.Load(FilePathShopSettings)

            lLocation = "1.2"
            ' A bare name on the document matches only a root element called Settings.
            Dim lNodeSettings = lXMLDoc.SelectSingleNode("Settings")
            If lNodeSettings Is Nothing Then
                lLocation = "3.0"
                lResult = CreateSettingsFile()
            End If

            Dim lNodeSettings1 = lXMLDoc.SelectSingleNode("Settings")
            ' Each block below runs only while lResult is ERR_OK and has the same shape. It reads
            ' the node and keeps its value if valid; otherwise it sets the default, creates the
            ' node if absent, writes the default into it and marks the document as changed.
            If Not IsNothing(lNodeSettings1) Then

                lLocation = "1.3"

                If lResult = ERR_OK Then
                    'Verify if default printer still exists.
                    lNode = lNodeSettings1.SelectSingleNode("DefaultPrinter")

                    ' The array is sized from the installed-printer count. With no printers
                    ' installed the bound is -1, which VB turns into an empty array, so Any
                    ' returns False and the stored printer is reset.
                    Dim lPrinters(System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count - 1) As String
                    System.Drawing.Printing.PrinterSettings.InstalledPrinters.CopyTo(lPrinters, 0)

                    ' A stored printer name is kept only if it still matches an installed printer.
                    ' For example, the name of a printer that has since been removed resets
                    ' DefaultPrinter to an empty string.
                    If lNode IsNot Nothing AndAlso
                          lPrinters.Any(Function(lPrinter) lPrinter = lNode.InnerText) Then
                        DefaultPrinter = lNode.InnerText
                    Else
                        'reset to empty/default

                        DefaultPrinter = String.Empty
                        If lNode Is Nothing Then
                            lNode = lXMLDoc.CreateNode(XmlNodeType.Element, "DefaultPrinter", "")
                        End If
                        lNode.InnerText = DefaultPrinter
                        ' AppendChild also handles an existing node, because XmlNode removes a
                        ' node from its current place before appending it. An invalid existing
                        ' element is therefore moved to the end of Settings rather than
                        ' duplicated.
                        lNodeSettings1.AppendChild(lNode)
                        isChanged = True
                    End If
                End If

                If lResult = ERR_OK Then
                    'Verify if admin modus is On or off.

                    lNode = lNodeSettings1.SelectSingleNode("IsAdminModusOnStartUp")
                    ' TryParse writes straight into IsAdminModusOnStartUp, so on success the
                    ' parsed value is already stored and only its inverse still needs setting.
                    ' Text such as "yes" fails to parse and falls back to False.
                    If lNode IsNot Nothing AndAlso Boolean.TryParse(lNode.InnerText, IsAdminModusOnStartUp) Then
                        IsNotAdminModusOnStartUp = Not IsAdminModusOnStartUp
                    Else
                        IsAdminModusOnStartUp = False
                        IsNotAdminModusOnStartUp = Not IsAdminModusOnStartUp
                        If lNode Is Nothing Then
                            lNode = lXMLDoc.CreateNode(XmlNodeType.Element, "IsAdminModusOnStartUp", "")
                        End If
                        lNode.InnerText = IsAdminModusOnStartUp.ToString
                        lNodeSettings1.AppendChild(lNode)
                        isChanged = True
                    End If
                End If

                If lResult = ERR_OK Then
                    'Verify if a popup is shown on a successful order.

                    lNode = lNodeSettings1.SelectSingleNode("ShowPopupOnSuccesfullOrder")

                    ' The empty Then branch keeps a parsable value exactly as TryParse stored it.
                    ' Anything else, including an empty element, resets the flag to True.
                    If lNode IsNot Nothing AndAlso
                            (Boolean.TryParse(lNode.InnerText, ShowPopupOnSuccesfullOrder)) Then

                    Else
                        'reset to empty/default
                        ShowPopupOnSuccesfullOrder = True
                        If lNode Is Nothing Then
                            lNode = lXMLDoc.CreateNode(XmlNodeType.Element, "ShowPopupOnSuccesfullOrder", "")
                        End If
                        lNode.InnerText = ShowPopupOnSuccesfullOrder.ToString
                        lNodeSettings1.AppendChild(lNode)
                        isChanged = True
                    End If
                End If

                If lResult = ERR_OK Then
                    'Verify if LanguageOnstartUp still exists.
                    lNode = lNodeSettings1.SelectSingleNode("LanguageOnstartUp")

                    ' The stored tag must equal the IETF tag of some culture known to .NET. For
                    ' example, "de-DE" is kept, while an empty or unknown tag falls back to "en".
                    If lNode IsNot Nothing AndAlso
                        System.Globalization.CultureInfo.GetCultures(Globalization.CultureTypes.AllCultures).Any(Function(lCultureInfor) lCultureInfor.IetfLanguageTag = lNode.InnerText) Then
                        SelectedLanguageOnStartUp = System.Globalization.CultureInfo.GetCultureInfo(lNode.InnerText)
                    Else
                        'reset to empty/default
                        SelectedLanguageOnStartUp = System.Globalization.CultureInfo.GetCultureInfo("en")
                        If lNode Is Nothing Then
                            lNode = lXMLDoc.CreateNode(XmlNodeType.Element, "LanguageOnstartUp", "")
                        End If
                        lNode.InnerText = SelectedLanguageOnStartUp.IetfLanguageTag
                        lNodeSettings1.AppendChild(lNode)
                        isChanged = True
                    End If
                End If

                If lResult = ERR_OK Then
                    'Verify if Report Logo path still exists.
                    lNode = lNodeSettings1.SelectSingleNode("Logo")

                    ' A logo path that is syntactically valid but points at a missing file is
                    ' redirected to FilePathLogo. The bundled icon is copied there first, and the
                    ' user is told. A missing node or an invalid path gets FilePathLogo directly,
                    ' and the icon is copied only if that file doesn't exist yet.
                    If lNode IsNot Nothing AndAlso IsValidFilePath(lNode.InnerText) = ERR_OK Then

                        If Not System.IO.File.Exists(lNode.InnerText) Then
                            UpdateStatusBarMessage(My.Resources.Your_personalised_logo_was_not, DaltaDex.ENUMS.TStatusBarMessageTypeEnum.Info, 5)
                            IO.File.Copy(IO.Path.Combine(My.Application.Info.DirectoryPath, "Images\logo-wiuse.ico"), FilePathLogo, True)
                            lNode.InnerText = FilePathLogo
                            isChanged = True
                        End If
                    Else
                        'reset to empty/default
                        If Not System.IO.File.Exists(FilePathLogo) Then
                            lLocation = "2.0"
                            IO.File.Copy(IO.Path.Combine(My.Application.Info.DirectoryPath, "Images\logo-wiuse.ico"), FilePathLogo, True)
                            lLocation = "2.1"
                        End If

                        If lNode Is Nothing Then
                            lNode = lXMLDoc.CreateNode(XmlNodeType.Element, "Logo", "")
                        End If

                        lNode.InnerText = FilePathLogo
                        lNodeSettings1.AppendChild(lNode)
                        isChanged = True

                    End If
                    ' Logo is read back from the document after the repairs, so it holds the path
                    ' that is now stored in the file.
                    Logo = lNodeSettings1.SelectSingleNode("Logo").InnerText

                End If

                lLocation = "1.4"

            End If

            ' A single save at the end covers all repairs, and a file that was already valid is
            ' not rewritten.
            If isChanged Then
                lXMLDoc.Save(FilePathShopSettings)
            End If

            ' These assignments run after the checks regardless of lResult. They copy the startup
            ' admin flag and language into the values used for this session.
            IsAdminModus = IsAdminModusOnStartUp
            SelectedLanguage = SelectedLanguageOnStartUp
            lLocation = "1.5"

        Catch ex As Exception
            TLog = New TLogType()
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{3D92D558-11B9-4299-8B95-6D7E785C4718}")
            TLog.FriendlyCode = lResult
            TLog.Message = "Exception occurred"
            TLog.Position = lLocation
            TLogCollObs.Add(TLog)
            lResult = ERR_NOK
        End Try

        Return lResult
    End Function

    ''' <summary>
    ''' Returns ERR_OK for a usable path and 1 for null, empty or whitespace. It returns 2 when the
    ''' path contains a character from GetInvalidPathChars, 3 when its file-name part contains one
    ''' from GetInvalidFileNameChars, and ERR_NOK on an exception. Each check runs only if the
    ''' previous one passed, so "   " returns 1 without scanning any characters.
    ''' </summary>
    Private Function IsValidFilePath(ByVal pPath As String) As System.Int16

        Dim lResult As Short = ERR_OK
        Dim lLocation As String = LY_NOTINIT_STRING

        Try
            lLocation = "1.0"
            If String.IsNullOrWhiteSpace(pPath) Then
                lLocation = "2.0"
                lResult = 1
            End If

            If lResult = ERR_OK Then
                For Each ic In IO.Path.GetInvalidPathChars
                    If pPath.Contains(ic) Then lResult = 2
                Next
            End If

            If lResult = ERR_OK Then
                ' Only the part after the last separator is checked, because separators are
                ' invalid in file names but normal in a full path. For example, "C:\data\logo.ico"
                ' is checked as "logo.ico".
                For Each ic In IO.Path.GetInvalidFileNameChars
                    If IO.Path.GetFileName(pPath).Contains(ic) Then lResult = 3
                Next
            End If

        Catch ex As Exception

            TLog = New TLogType()
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{0AC45062-2916-4909-B126-F8B0990E238B}")
            TLog.FriendlyCode = lResult
            TLog.Message = "Exception occurred"
            TLog.Position = lLocation
            TLogCollObs.Add(TLog)
            lResult = ERR_NOK
        End Try

        Return lResult

    End Function

    ''' <summary>
    ''' Creates the application data folder and the default logo file if needed, and sets Logo. It
    ''' then overwrites the settings file with one Settings element holding the five defaults: an
    ''' empty printer, admin mode on, popup on, language "en" and the logo path. ReadSettings calls
    ''' it when the file or its Settings root is missing.
    ''' </summary>
    Private Function CreateSettingsFile() As Short

        Dim lResult As Short = ERR_OK
        Dim lLocation As String = LY_NOTINIT_STRING
        Dim lFileStream As System.IO.FileStream

        Try

            lLocation = "1.0"
            'create DirectoryPathApplicationData if needed.
            System.IO.Directory.CreateDirectory(DirectoryPathApplicationData)

            lLocation = "1.1"

            'Create logo file.
            If Not IO.File.Exists(FilePathLogo) Then
                lLocation = "2.0"
                IO.File.Copy(IO.Path.Combine(My.Application.Info.DirectoryPath, "Images\logo-wiuse.ico"), FilePathLogo, True)
                lLocation = "2.1"
            End If
            Logo = FilePathLogo

            ' Create or overwrite the configuration file.
            lFileStream = System.IO.File.Create(FilePathShopSettings)

            lLocation = "1.2"

            Dim lXmlWriterSettings As New System.Xml.XmlWriterSettings()
            lXmlWriterSettings.Indent = True

            lLocation = "1.3"

            Dim lXMLReader = System.Xml.XmlWriter.Create(lFileStream, lXmlWriterSettings)

            lLocation = "1.4"

            'Write the configuration file.
            lXMLReader.WriteStartDocument()
            lXMLReader.WriteStartElement("Settings") '<Settings>
            lXMLReader.WriteStartElement("DefaultPrinter") '<DefaultPrinter>
            lXMLReader.WriteString(String.Empty)
            lXMLReader.WriteEndElement() '</DefaultPrinter>
            lXMLReader.WriteStartElement("IsAdminModusOnStartUp") '<IsAdminModusOnStartUp>
            ' A new file starts with admin mode on, whereas ReadSettings falls back to False when
            ' an existing value cannot be parsed.
            lXMLReader.WriteString("True")
            lXMLReader.WriteEndElement() '</IsAdminModusOnStartUp>
            lXMLReader.WriteStartElement("ShowPopupOnSuccesfullOrder") '<ShowPopupOnSuccesfullOrder>
            lXMLReader.WriteString("True")
            lXMLReader.WriteEndElement() '</ShowPopupOnSuccesfullOrder>
            lXMLReader.WriteStartElement("LanguageOnstartUp") '<LanguageOnstartUp>
            lXMLReader.WriteString("en")
            lXMLReader.WriteEndElement() '</LanguageOnstartUp>
            lXMLReader.WriteStartElement("Logo") '<Logo>
            lXMLReader.WriteString(FilePathLogo)
            lXMLReader.WriteEndElement() '</Logo>
            lXMLReader.WriteEndElement() '</Settings>

            lLocation = "1.5"

            ' The writer is closed first so that its open elements are ended and its buffered
            ' output is flushed into the stream before the stream itself closes.
            lXMLReader.Close()
            lFileStream.Close()

            lLocation = "1.6"

        Catch ex As Exception
            TLog = New TLogType()
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{54383CF0-2412-4928-9718-A367CC82CA02}")
            TLog.FriendlyCode = lResult
            TLog.Message = "Exception occurred"
            TLog.Position = lLocation
            TLogCollObs.Add(TLog)
            lResult = ERR_NOK
        End Try

        Return lResult

    End Function

#End Region
#End Region

#Region "Public Methods"


#Region "Extension"

    ''' <summary>
    ''' Shows the settings dialog modally with the current values. When the user confirms, it copies
    ''' the results into the shared settings properties, persists them through UpdateSettings and
    ''' offers a restart if the startup language changed. Returns the result of UpdateSettings, or
    ''' ERR_CancelButtonPressed when the dialog wasn't confirmed.
    ''' </summary>
    Public Function ModifySettings() As System.Int16

        Dim lLocation As String = LY_NOTINIT_STRING
        Dim lResult As Short = ERR_NOK

        Dim lXMLDoc As System.Xml.XmlDocument

        Dim lIsLanguageChanged As Boolean

        WINSettings = New DaltaDex.WINSettings(TLogCollObs, DefaultPrinter, IsAdminModusOnStartUp, SelectedLanguageOnStartUp,
                ShowPopupOnSuccesfullOrder, WINMain)

        ' Owning the dialog by the main window keeps it in front of that window, while ShowDialog
        ' blocks until it closes.
        WINSettings.Owner = System.Windows.Window.GetWindow(WINMain)
        WINSettings.ShowDialog()

        lLocation = "1.1"

        ' DialogResult is a nullable Boolean. A dialog closed without setting it leaves Nothing,
        ' which fails this comparison just like False and counts as a cancel.
        If WINSettings.DialogResult = True Then
            lLocation = "1.2"

            If Not String.IsNullOrWhiteSpace(WINSettings.NewLogoFilePath) Then
                Dim lNewLogoFilePath As String
                Dim lOldLogoFilePath As String = Logo
                ' A new logo is copied beside the current one with "New" appended to its base
                ' name. For example, a Logo of "C:\App\logo.ico" becomes "C:\App\logoNew.ico", and
                ' choosing yet another logo later gives "logoNewNew.ico".
                lNewLogoFilePath = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(Logo),
                    System.IO.Path.GetFileNameWithoutExtension(Logo) & "New" & System.IO.Path.GetExtension(Logo))

                System.IO.File.Copy(WINSettings.NewLogoFilePath, lNewLogoFilePath, True)
                Logo = lNewLogoFilePath

            End If

            DefaultPrinter = WINSettings.DefaultPrinter

            IsAdminModusOnStartUp = WINSettings.IsAdminModusOnStartUp
            IsNotAdminModusOnStartUp = WINSettings.IsNotAdminModusOnStartUp

            ' The language tags are compared before the new language overwrites
            ' SelectedLanguageOnStartUp, because the restart prompt depends on whether the tag
            ' actually changed.
            If Not SelectedLanguageOnStartUp.IetfLanguageTag.Equals(WINSettings.SelectedLanguage.IetfLanguageTag) Then
                lIsLanguageChanged = True
            End If

            SelectedLanguageOnStartUp = WINSettings.SelectedLanguage

            ShowPopupOnSuccesfullOrder = WINSettings.ShowPopupOnSuccesfullOrder

            lLocation = "1.3"
            lResult = UpdateSettings()

            If lResult = ERR_OK Then
                lLocation = "1.7"

                If lIsLanguageChanged Then

                    lLocation = "3.0"
                    ' Restart starts a new instance and Shutdown ends the current WPF application.
                    ' SelectedLanguage is not changed here, so answering No leaves the running
                    ' session in its current language.
                    If System.Windows.MessageBox.Show(My.Resources.You_have_to_restart_to_change_, My.Resources.Restart_now,
                    System.Windows.MessageBoxButton.YesNo) = System.Windows.MessageBoxResult.Yes Then
                        lLocation = "3.1"
                        System.Windows.Forms.Application.Restart()
                        System.Windows.Application.Current.Shutdown()
                    End If
                End If
            End If
        Else
            lResult = ERR_CancelButtonPressed
        End If

        Return lResult
    End Function

    ''' <summary>
    ''' Writes the five current settings values into the existing elements of the settings file and
    ''' saves it. Each SelectSingleNode call expects its element to exist, which ReadSettings
    ''' arranges by appending missing elements. There is no exception handling here, so a load or
    ''' save error reaches the caller; when the method completes it returns ERR_OK.
    ''' </summary>
    Public Function UpdateSettings() As Short
        Dim lLocation As String = LY_NOTINIT_STRING
        Dim lResult As Short = ERR_OK

        Dim lXMLDoc As System.Xml.XmlDocument = New XmlDocument()

        lXMLDoc.Load(FilePathShopSettings)

        lLocation = "1.4"


        Dim lNodeSettings = lXMLDoc.SelectSingleNode("Settings")
        ' Without a Settings root nothing is updated, but the document is still saved back
        ' unchanged.
        If lNodeSettings IsNot Nothing Then

            lLocation = "1.5"

            lNodeSettings.SelectSingleNode("DefaultPrinter").InnerText = DefaultPrinter.ToString
            lNodeSettings.SelectSingleNode("IsAdminModusOnStartUp").InnerText = IsAdminModusOnStartUp.ToString
            lNodeSettings.SelectSingleNode("LanguageOnstartUp").InnerText = SelectedLanguageOnStartUp.IetfLanguageTag
            lNodeSettings.SelectSingleNode("Logo").InnerText = Logo
            lNodeSettings.SelectSingleNode("ShowPopupOnSuccesfullOrder").InnerText = ShowPopupOnSuccesfullOrder.ToString

            lLocation = "1.6"
        End If
        lXMLDoc.Save(FilePathShopSettings)
        lLocation = "1.7"

        Return lResult
    End Function

    ''' <summary>
    ''' Runs on the worker thread started by CheckForNewVersion. It receives the download folder
    ''' path as e.Argument and asks the download server to fetch the new version for
    ''' TRELCompa.fldRELUid. Handles ties it to the WithEvents field, so it follows whichever
    ''' BackgroundWorker is currently assigned there.
    ''' </summary>
    Private Sub BackgroundWorkerUpdateVersion_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerUpdateVersion.DoWork
        Dim lFtpPathFolder As String = String.Empty
        Dim lFileFullPath As String = String.Empty
        Dim lResult As Short
        Dim lLocation As String = LY_NOTINIT_STRING

        Try
            lLocation = "1.0"
            lFtpPathFolder = CStr(e.Argument)

            Dim lPriceListsSLA As TRF03_PriceComputerWrap.PriceListsSLA = New TRF03_PriceComputerWrap.PriceListsSLA(Thrift03HttpClientUriDownloadServer)
            lLocation = "1.1"
            lResult = lPriceListsSLA.DownloadNewVersion(TRELCompa.fldRELUid, lFtpPathFolder)

            If lResult = ERR_OK Then
                lLocation = "1.2"
            End If

        Catch ex As Exception
            TLog = New TLogType()
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{FCA88ED4-44B4-4501-957A-17D7271086B9}")
            TLog.FriendlyCode = lResult
            TLog.Message = "Exception occurred"
            TLog.Position = lLocation
            TLogCollObs.Add(TLog)
            lResult = ERR_NOK
        Finally
            ' The check sits in Finally so that a failing server result and an exception, which
            ' sets ERR_NOK in the catch, both reach the same cleanup. On success IsBusy is left
            ' set here.
            If lResult <> ERR_OK Then
                IsBusy = False
                System.Windows.MessageBox.Show(My.Resources.Automatic_update_failed_Please0)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Sends the running assembly's version to the server, which fills in by reference the minimum
    ''' allowed version, the download path and whether a newer version exists. If one exists, the
    ''' user may download it now in the background. Declining is allowed only while the running
    ''' version still meets the minimum; otherwise the process exits.
    ''' </summary>
    Public Function CheckForNewVersion() As Short
        Dim lLocation As String = LY_NOTINIT_STRING
        Dim lResult As Short = ERR_OK
        Dim lMajorMinorBuildRevisionMinimumAllowed As Version = Nothing
        ' Nothing converts to False for a Boolean, so the flag stays False until the server call
        ' sets it.
        Dim lNewVersionAvailable As Boolean = Nothing
        Dim lPriceListsSLA As TRF03_PriceComputerWrap.PriceListsSLA

        Dim lftpPath As String = String.Empty

        Try

            lLocation = "1.0"
            lPriceListsSLA = New TRF03_PriceComputerWrap.PriceListsSLA(Thrift03HttpClientUriDownloadServer)

            Dim lAssemblyBeingChecked As Version = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version

            If lResult = ERR_OK Then
                lResult = lPriceListsSLA.CheckForNewVersion(TRELCompa.fldRELUid, lAssemblyBeingChecked, lMajorMinorBuildRevisionMinimumAllowed, lftpPath,
                                                            lNewVersionAvailable)
            End If
            If lResult = ERR_OK AndAlso lNewVersionAvailable = True Then

                Dim lResultMessageBox As System.Windows.MessageBoxResult = System.Windows.MessageBoxResult.None

                lResultMessageBox = System.Windows.MessageBox.Show(My.Resources.New_version_available_Would_yo,
                                                                   My.Resources.New_version_avaialble,
                                                                   System.Windows.MessageBoxButton.YesNo)
                Select Case lResultMessageBox
                    Case System.Windows.MessageBoxResult.Yes
                        lLocation = "3.0"

                        BusyMessage = My.Resources.Downloading_new_version
                        IsBusy = True
                        ' Assigning a new worker to the WithEvents field re-attaches the DoWork
                        ' handler automatically. RunWorkerAsync passes lftpPath to that handler as
                        ' e.Argument and returns at once, leaving the busy indicator on while the
                        ' download runs.
                        BackgroundWorkerUpdateVersion = New BackgroundWorker()
                        BackgroundWorkerUpdateVersion.WorkerReportsProgress = True
                        BackgroundWorkerUpdateVersion.WorkerSupportsCancellation = True
                        BackgroundWorkerUpdateVersion.RunWorkerAsync(lftpPath)

                    Case System.Windows.MessageBoxResult.No

                        If lMajorMinorBuildRevisionMinimumAllowed.Major <= lAssemblyBeingChecked.Major AndAlso
                            lMajorMinorBuildRevisionMinimumAllowed.Minor <= lAssemblyBeingChecked.Minor AndAlso
                            lMajorMinorBuildRevisionMinimumAllowed.Build <= lAssemblyBeingChecked.Build AndAlso
                            lMajorMinorBuildRevisionMinimumAllowed.Revision <= lAssemblyBeingChecked.Revision + 2 Then
                        Else
                            System.Windows.MessageBox.Show(My.Resources.You_can_no_longer_stall_this_u)
                            System.Environment.Exit(0)
                        End If

                End Select
            End If
        Catch ex As Exception
            ' This check matches the exception's message text. A 503 is reported on the status bar
            ' without logging, and the method returns whatever lResult already held, normally
            ' ERR_OK.
            If ex.Message.Contains("The remote server returned an error: (503) Server Unavailable") Then
                UpdateStatusBarMessage(My.Resources.Unable_to_check_for_new_versio, DaltaDex.ENUMS.TStatusBarMessageTypeEnum.Info, 3)
            Else
                TLog = New TLogType()
                TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                TLog.ClassName = Me.GetType.FullName
                TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
                TLog.Exception = ex
                TLog.UniqueLocation = New Guid("{2E0A182F-A54C-4EBA-BB40-241CEF792E29}")
                TLog.FriendlyCode = lResult
                TLog.Message = "Exception occurred"
                TLog.Position = lLocation
                TLogCollObs.Add(TLog)
                lResult = ERR_NOK
            End If
        End Try

        Return lResult
    End Function


    ''' <summary>
    ''' Reports the running assembly's version string to the server for TRELCompa.fldRELUid. Any
    ''' exception is swallowed and ERR_OK is returned either way, so callers can't tell whether the
    ''' report arrived.
    ''' </summary>
    Public Function SetCurrentWiuseVersionForRELCompa() As System.Int16
        Dim lLocation As String = LY_NOTINIT_STRING
        Dim lResult As Short = ERR_OK

        Try
            lLocation = "1.0"
            Dim lAssemblyBeingChecked As Version = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version

            Dim lSearchResult As TGLBReturnStruct = New TGLBReturnStruct

            lLocation = "2.0"
            lSearchResult = Thrift03Client.WIU00_SetCurrentWiuseVersionForRELCompa(TRELCompa.fldRELUid,
            lAssemblyBeingChecked.ToString)


        Catch ex As Exception
            lResult = ERR_OK
        End Try
        Return lResult
    End Function

    ''' <summary>
    ''' Loads the brands if they are not loaded yet, then selects the brand with short code YUAS,
    ''' sets the search article code to pPartNumber and adds that article to the cart.
    ''' </summary>
    Public Function AddYuasaArticleToShoppingCart(pPartNumber As String) As Short

        Dim lLocation As String = LY_NOTINIT_STRING
        Dim lResult As Short = ERR_OK
        Dim lException As Exception = Nothing
        Dim lMessage As String = String.Empty
        Try

            lLocation = "1.0"
            ' Brands are fetched only when not yet loaded. If GetAllBrands fails, its result skips
            ' the brand selection and reaches the Finally block.
            If TBrandCollobs Is Nothing Then

                lResult = GetAllBrands()

            End If

            If lResult = ERR_OK Then
                lLocation = "2.0"

                ' If no brand has the YUAS short code, nothing is added and the method still
                ' returns ERR_OK.
                SearchTBrand = TBrandCollobs.FirstOrDefault(Function(lItem)
                                                                Return lItem.fldShortCode = "YUAS"

                                                            End Function)
                If SearchTBrand IsNot Nothing Then
                    lLocation = "2.1"
                    SearchArticleCode = pPartNumber
                    ' Dispatcher.Invoke runs the add on the UI thread and blocks until it
                    ' finishes. The lambda assigns the captured lResult, so the add's result
                    ' becomes this method's result. The add is skipped if SearchTBrand is Nothing
                    ' by the time the lambda runs.
                    Dispatcher.Invoke(
                     Sub()

                         If SearchTBrand Is Nothing Then
                             Return
                         End If
                         lResult = AddArticleBySearchedArticleNumber()

                     End Sub)

                End If

            End If

        Catch ex As Exception
            lException = ex
            lResult = ERR_NOK
        Finally

            ' Only results above ERR_CancelButtonPressed that aren't ERR_OK are logged, so a
            ' cancel code and anything at or below it return without a log entry. An exception's
            ' ERR_NOK is logged here together with lException and the location, as long as it too
            ' lies above ERR_CancelButtonPressed.
            If (lResult > ERR_CancelButtonPressed) AndAlso Not lResult = ERR_OK Then
                TLog = New TLogType()
                TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                TLog.ClassName = Me.GetType.FullName
                TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
                TLog.Exception = lException
                TLog.UniqueLocation = New Guid("{4F21018C-2481-4DBB-B4A4-33C23CF95E69}")
                TLog.FriendlyCode = lResult
                TLog.Message = "Exception occurred"
                TLog.Position = lLocation
                TLogCollObs.Add(TLog)
            End If
        End Try

        Return lResult

    End Function


#End Region

#End Region

End Class
