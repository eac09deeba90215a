' Queries a parts-catalogue web service and shapes its answers for the main window, and prints a
' snapshot of the unit view. Each service call builds a pipe-separated command string, signs it
' with an MD5 of that string plus the secret key, sends it with the login through ServiceWsClient
' and deserializes the returned XML into TResponseType. The methods depend on shared state set in
' order: ListCategories reads TRowFindVehicle, ListUnits reads TRowCategorySelected, and
' ListDetailCollObsByUnit reads TRowUnitSelected and fills the image-map buttons. Exceptions are
' caught, logged to TLogCollObs and reported as -1. Option Compare Text makes every = string
' comparison here case-insensitive.
Option Compare Text

Imports System.Collections.ObjectModel
Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Windows
Imports System.Windows.Media
Imports System.Windows.Media.Imaging
Imports System.Xml.Serialization
Imports Telerik.Windows.Controls
Imports DaltaDex.YQService
Imports Point = System.Windows.Point

Partial Public Class PBLMainExt
    Inherits PBLMainBase

#Region "YQService"
    ''' <summary>
    ''' Loads the category list for the vehicle in TRowFindVehicle and turns the flat rows into a
    ''' tree. Roots go into TRowCollObsCategories, and each row's TRowCollObsSubCategories holds its
    ''' children. Returns 0 on success or -1 after logging.
    ''' </summary>
    Public Function ListCategories() As Int16
        Dim pStrCurrentPosition As String = "?.?"
        Dim oFuncRetVal As Int16
        Dim oQueryDataLogin As QueryDataLogin = Nothing
        Dim oQueryDataLoginBody As QueryDataLoginBody = Nothing
        Dim oQueryDataLoginResponse As QueryDataLoginResponse = Nothing
        Dim oServiceWsClient As ServiceWsClient = Nothing
        Dim oStrQueryData As String = String.Empty
        Dim oMD5 As MD5 = Nothing
        Dim oBytes As Byte()
        Dim oStrMD5Hash As String = String.Empty
        Dim oTResponseType As TResponseType = Nothing
        Dim oXMLSerializer As XmlSerializer = Nothing

        Try

            ' Clearing the categories and the selection first means a failed call leaves an empty
            ' tree and no selected category, rather than the previous vehicle's data.
            TRowCollObsCategories = New TRowCollObsType
            TRowCategorySelected = Nothing

            SearchVIN = Regex.Replace(SearchVIN, "[^a-zA-Z0-9]", "").ToUpper

            oMD5 = MD5.Create()
            oServiceWsClient = New ServiceWsClient()

            ' The command is a colon after the operation name, then Key=Value pairs joined by "|".
            ' It is hashed exactly as built here, so any change to its text also changes the
            ' signature.
            oStrQueryData = $"ListCategories:Locale={YQServiceLanguage}|Catalog={TRowFindVehicle.Catalog}|VehicleId={TRowFindVehicle.VehicleId}|CategoryId=-1|ssd={TRowFindVehicle.Ssd}"

            ' The signature is the MD5 of the UTF-8 command with YQServiceSecretKey appended. Only
            ' the hash goes over the wire, together with the plain command and YQServiceLogin.
            oBytes = oMD5.ComputeHash(Encoding.UTF8.GetBytes(oStrQueryData & YQServiceSecretKey))

            ' BitConverter gives dash-separated upper-case hex pairs such as "0A-1F-…". Removing
            ' the dashes leaves a 32-character hex string.
            oStrMD5Hash = BitConverter.ToString(oBytes).Replace("-", "")
            oQueryDataLoginBody = New YQService.QueryDataLoginBody(oStrQueryData, YQServiceLogin, oStrMD5Hash)
            oQueryDataLogin = New YQService.QueryDataLogin(oQueryDataLoginBody)
            oQueryDataLoginResponse = oServiceWsClient.QueryDataLogin(oQueryDataLogin)

            oXMLSerializer = New XmlSerializer(GetType(YQService.TResponseType))
            ' Marks the deserialization step, so a log entry whose Position is "1.1" failed on
            ' parsing the reply rather than on the request.
            pStrCurrentPosition = "1.1"
            oTResponseType = oXMLSerializer.Deserialize(New StringReader(oQueryDataLoginResponse.Body.Return))

            ' Recreated after the reply arrives, so the tree is built into a fresh collection.
            TRowCollObsCategories = New TRowCollObsType
            For Each oTRowType As TRowType In oTResponseType.TListCategories.TRowCollObs
                ' A row is a root when its parent id is empty or "0". Every other row is reached
                ' only through its ancestors.
                If oTRowType.ParentCategoryId = String.Empty OrElse oTRowType.ParentCategoryId = CStr(0) Then
                    TRowCollObsCategories.Add(oTRowType)
                    ' Direct children are the rows whose ParentCategoryId equals this row's
                    ' CategoryId as text. FillSubCategories then repeats the same step one level
                    ' down for each child.
                    oTRowType.TRowCollObsSubCategories = New TRowCollObsType(oTResponseType.TListCategories.TRowCollObs.Where(Function(pTRowType) pTRowType.ParentCategoryId = oTRowType.CategoryId.ToString))
                    For Each oSubTRowType As TRowType In oTRowType.TRowCollObsSubCategories
                        FillSubCategories(oTResponseType.TListCategories.TRowCollObs, oSubTRowType)
                    Next
                End If
            Next

        Catch oException As Exception
            ' FriendlyCode records oFuncRetVal before it is set to -1, so the log holds the code
            ' the method had reached when the exception occurred.
            TLog = New TLogType With {.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name, .ClassName = Me.GetType.FullName, .MethodName = MethodBase.GetCurrentMethod.Name, .Exception = oException, .UniqueLocation = New Guid("{B6499AB6-096D-409D-B05E-063A002F06A8}"), .FriendlyCode = oFuncRetVal, .Message = "Exception occurred", .Position = pStrCurrentPosition}
            TLogCollObs.Add(TLog)
            oFuncRetVal = -1
        Finally
            If oServiceWsClient IsNot Nothing Then
                oServiceWsClient.Close()
                oServiceWsClient = Nothing
            End If
            If oMD5 IsNot Nothing Then
                oMD5.Dispose()
                oMD5 = Nothing
            End If
        End Try

        Return oFuncRetVal
    End Function
    ''' <summary>
    ''' Recursively assigns each row's children from the same flat list by matching ParentCategoryId
    ''' to the row's CategoryId text. The depth of recursion equals the depth of the category tree.
    ''' Returns 0, or -1 if any level throws.
    ''' </summary>
    Public Function FillSubCategories(pTRowCollObs As YQService.TRowCollObsType, ByRef pTRow As YQService.TRowType) As Int16
        Dim pStrCurrentPosition As String = "?.?"
        Dim oFuncRetVal As Int16

        Try

            ' Taken once, so the lambda compares every candidate against the same string.
            Dim lStrCategoryId = pTRow.CategoryId.ToString
            pTRow.TRowCollObsSubCategories = New TRowCollObsType(pTRowCollObs.Where(Function(pTRowType) pTRowType.ParentCategoryId = lStrCategoryId))
            ' Rows with no children stop the recursion here.
            If pTRow.TRowCollObsSubCategories IsNot Nothing AndAlso pTRow.TRowCollObsSubCategories.Count > 0 Then
                For Each oSubTRowType As TRowType In pTRow.TRowCollObsSubCategories
                    FillSubCategories(pTRowCollObs, oSubTRowType)
                Next
            End If

        Catch oException As Exception
            TLog = New TLogType With {.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name, .ClassName = Me.GetType.FullName, .MethodName = MethodBase.GetCurrentMethod.Name, .Exception = oException, .UniqueLocation = New Guid("{B6499AB6-096D-409D-B05E-063A002F06A8}"), .FriendlyCode = oFuncRetVal, .Message = "Exception occurred", .Position = pStrCurrentPosition}
            TLogCollObs.Add(TLog)
            oFuncRetVal = -1
        Finally
        End Try

        Return oFuncRetVal
    End Function
    ''' <summary>
    ''' Fetches the units of the selected category and stores them on the category row itself. The
    ''' result is reused on later calls, so each category is queried only once. Returns 0 when
    ''' nothing is selected.
    ''' </summary>
    Public Function ListUnits() As Int16
        Dim pStrCurrentPosition As String = "?.?"
        Dim oFuncRetVal As Int16
        Dim oQueryDataLogin As QueryDataLogin = Nothing
        Dim oQueryDataLoginBody As QueryDataLoginBody = Nothing
        Dim oQueryDataLoginResponse As QueryDataLoginResponse = Nothing
        Dim oServiceWsClient As ServiceWsClient = Nothing
        Dim oStrQueryData As String = String.Empty
        Dim oMD5 As MD5 = Nothing
        Dim oBytes As Byte()
        Dim oStrMD5Hash As String = String.Empty
        Dim oTResponseType As TResponseType = Nothing
        Dim oXMLSerializer As XmlSerializer = Nothing

        Try

            If TRowCategorySelected IsNot Nothing Then

                ' The service is called only when the category has no units yet. A category whose
                ' reply contained zero units is queried again on each call.
                If TRowCategorySelected.TRowCollObs Is Nothing OrElse TRowCategorySelected.TRowCollObs.Count = 0 Then

                    SearchVIN = Regex.Replace(SearchVIN, "[^a-zA-Z0-9]", "").ToUpper

                    oMD5 = MD5.Create()
                    oServiceWsClient = New ServiceWsClient()

                    ' Uses the selected category's own Ssd rather than the vehicle's, and asks for
                    ' localized text.
                    oStrQueryData = $"ListUnits:Locale={YQServiceLanguage}|Catalog={TRowFindVehicle.Catalog}|VehicleId={TRowFindVehicle.VehicleId}|CategoryId={TRowCategorySelected.CategoryId}|ssd={TRowCategorySelected.Ssd}|Localized=true"

                    oBytes = oMD5.ComputeHash(Encoding.UTF8.GetBytes(oStrQueryData & YQServiceSecretKey))

                    oStrMD5Hash = BitConverter.ToString(oBytes).Replace("-", "")
                    oQueryDataLoginBody = New YQService.QueryDataLoginBody(oStrQueryData, YQServiceLogin, oStrMD5Hash)
                    oQueryDataLogin = New YQService.QueryDataLogin(oQueryDataLoginBody)
                    oQueryDataLoginResponse = oServiceWsClient.QueryDataLogin(oQueryDataLogin)

                    oXMLSerializer = New XmlSerializer(GetType(YQService.TResponseType))
                    pStrCurrentPosition = "1.1"
                    oTResponseType = oXMLSerializer.Deserialize(New StringReader(oQueryDataLoginResponse.Body.Return))

                    ' Units are cached on TRowCategorySelected, so they stay attached to the
                    ' category object shared with the tree built by ListCategories.
                    TRowCategorySelected.TRowCollObs = oTResponseType.TListUnits.TRowCollObs

                End If
            End If

            ' Runs whether or not a request was made.
            DoEvents()

        Catch oException As Exception
            TLog = New TLogType With {.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name, .ClassName = Me.GetType.FullName, .MethodName = MethodBase.GetCurrentMethod.Name, .Exception = oException, .UniqueLocation = New Guid("{B6499AB6-096D-409D-B05E-063A002F06A8}"), .FriendlyCode = oFuncRetVal, .Message = "Exception occurred", .Position = pStrCurrentPosition}
            TLogCollObs.Add(TLog)
            oFuncRetVal = -1
        Finally
            If oServiceWsClient IsNot Nothing Then
                oServiceWsClient.Close()
                oServiceWsClient = Nothing
            End If
            If oMD5 IsNot Nothing Then
                oMD5.Dispose()
                oMD5 = Nothing
            End If
        End Try

        Return oFuncRetVal
    End Function
    ''' <summary>
    ''' Loads the parts of the selected unit, derives display fields from their attributes, and
    ''' drops rows that carry a REPLPART attribute. It then loads the unit's image map, keeps
    ''' hotspots whose OEM matches a remaining part, and rebuilds one toggle button per hotspot in
    ''' WINMain.GridUnitImageButtons. With no unit selected, it only clears the buttons.
    ''' </summary>
    Public Function ListDetailCollObsByUnit() As Int16
        Dim pStrCurrentPosition As String = "?.?"
        Dim oFuncRetVal As Int16
        Dim oQueryDataLogin As QueryDataLogin = Nothing
        Dim oQueryDataLoginBody As QueryDataLoginBody = Nothing
        Dim oQueryDataLoginResponse As QueryDataLoginResponse = Nothing
        Dim oServiceWsClient As ServiceWsClient = Nothing
        Dim oStrQueryData As String = String.Empty
        Dim oMD5 As MD5 = Nothing
        Dim oBytes As Byte()
        Dim oStrMD5Hash As String = String.Empty
        Dim oTResponseType As TResponseType = Nothing
        Dim oXMLSerializer As XmlSerializer = Nothing
        Dim oStrUnitId As String = String.Empty
        Dim oStrKeyNote As String = String.Empty
        Dim oTAttributeType As TAttributeType
        Dim oTRowCollObs As ObservableCollection(Of YQService.TRowType)
        Dim oRadToggleButtonImageButton As RadToggleButton
        Dim oTRowType As YQService.TRowType
        Try

            If TRowUnitSelected IsNot Nothing Then

                ' Collects the rows to drop during the attribute pass.
                oTRowCollObs = New ObservableCollection(Of YQService.TRowType)

                SearchVIN = Regex.Replace(SearchVIN, "[^a-zA-Z0-9]", "").ToUpper

                oMD5 = MD5.Create()
                oServiceWsClient = New ServiceWsClient()

                ' WithLinks=true asks for linked rows. Locale and Localized control the language
                ' of the returned names.
                oStrQueryData = $"ListDetailByUnit:Locale={YQServiceLanguage}|Catalog={TRowFindVehicle.Catalog}|UnitId={TRowUnitSelected.UnitId}|ssd={TRowUnitSelected.Ssd}|Localized=true|WithLinks=true"

                oBytes = oMD5.ComputeHash(Encoding.UTF8.GetBytes(oStrQueryData & YQServiceSecretKey))

                oStrMD5Hash = BitConverter.ToString(oBytes).Replace("-", "")
                oQueryDataLoginBody = New YQService.QueryDataLoginBody(oStrQueryData, YQServiceLogin, oStrMD5Hash)
                oQueryDataLogin = New YQService.QueryDataLogin(oQueryDataLoginBody)
                oQueryDataLoginResponse = oServiceWsClient.QueryDataLogin(oQueryDataLogin)

                oXMLSerializer = New XmlSerializer(GetType(YQService.TResponseType))
                pStrCurrentPosition = "1.1"
                oTResponseType = oXMLSerializer.Deserialize(New StringReader(oQueryDataLoginResponse.Body.Return))

                ' The unit's parts replace any earlier list on TRowUnitSelected on every call.
                ' There is no caching here, unlike ListUnits.
                TRowUnitSelected.TRowCollObs = oTResponseType.TListDetailsByUnit.TRowCollObs

                For Each oTRowType In TRowUnitSelected.TRowCollObs
                    ' Attribute keys are upper-cased before comparison, so "gm_part_number" and
                    ' "GM_PART_NUMBER" both set OEM. When an attribute is absent, the field keeps
                    ' whatever the reply supplied.
                    oTAttributeType = oTRowType.TAttributeCollObs.FirstOrDefault(Function(lItem As TAttributeType) lItem.Key.ToUpper = "GM_PART_NUMBER")
                    If oTAttributeType IsNot Nothing Then
                        oTRowType.OEM = oTAttributeType.Value
                    End If
                    oTAttributeType = oTRowType.TAttributeCollObs.FirstOrDefault(Function(lItem As TAttributeType) lItem.Key.ToUpper = "NOTE")
                    If oTAttributeType IsNot Nothing Then
                        ' The part's name is removed from the note and then leading and trailing
                        ' semicolons are trimmed. For example, Name "Bolt" with NOTE "Bolt;M8x20"
                        ' becomes ";M8x20", then "M8x20".
                        oTRowType.Note = oTAttributeType.Value.Replace(oTRowType.Name, "").Trim(";"c)
                    End If
                    ' NOTE, PARTSPEC and COMMENT1 all write Note in that order, so when several
                    ' are present the last one found wins: COMMENT1, then PARTSPEC, then NOTE.
                    oTAttributeType = oTRowType.TAttributeCollObs.FirstOrDefault(Function(lItem As TAttributeType) lItem.Key.ToUpper = "PARTSPEC")
                    If oTAttributeType IsNot Nothing Then
                        oTRowType.Note = oTAttributeType.Value.Replace(oTRowType.Name, "").Trim(";"c)
                    End If
                    oTAttributeType = oTRowType.TAttributeCollObs.FirstOrDefault(Function(lItem As TAttributeType) lItem.Key.ToUpper = "COMMENT1")
                    If oTAttributeType IsNot Nothing Then
                        oTRowType.Note = oTAttributeType.Value.Replace(oTRowType.Name, "").Trim(";"c)
                    End If
                    oTAttributeType = oTRowType.TAttributeCollObs.FirstOrDefault(Function(lItem As TAttributeType) lItem.Key.ToUpper = "POSITION")
                    If oTAttributeType IsNot Nothing Then
                        ' Appended only after the note steps, so those steps strip the original
                        ' name and not the extended one. Name "Bolt" with POSITION 2 and SIDE L
                        ' becomes "Bolt; Position:2; Side:L".
                        oTRowType.Name = $"{oTRowType.Name}; Position:{oTAttributeType.Value}"
                    End If
                    oTAttributeType = oTRowType.TAttributeCollObs.FirstOrDefault(Function(lItem As TAttributeType) lItem.Key.ToUpper = "SIDE")
                    If oTAttributeType IsNot Nothing Then
                        oTRowType.Name = $"{oTRowType.Name}; Side:{oTAttributeType.Value}"
                    End If
                    ' Rows with a REPLPART attribute are only recorded here. They are not removed
                    ' inside the loop, because the collection is being enumerated at this point.
                    oTAttributeType = oTRowType.TAttributeCollObs.FirstOrDefault(Function(lItem As TAttributeType) lItem.Key.ToUpper = "REPLPART")
                    If oTAttributeType IsNot Nothing Then
                        oTRowCollObs.Add(oTRowType)
                    End If
                Next

                ' Removes the recorded rows after the enumeration has finished.
                For Each oTRowType In oTRowCollObs
                    TRowUnitSelected.TRowCollObs.Remove(oTRowType)
                Next

                ' The second request reuses the same client and MD5 instance, which are released
                ' once in Finally. This command carries no Locale.
                oStrQueryData = $"ListImageMapByUnit:Catalog={TRowFindVehicle.Catalog}|UnitId={TRowUnitSelected.UnitId}|ssd={TRowUnitSelected.Ssd}|WithLinks=true"

                oBytes = oMD5.ComputeHash(Encoding.UTF8.GetBytes(oStrQueryData & YQServiceSecretKey))

                oStrMD5Hash = BitConverter.ToString(oBytes).Replace("-", "")
                oQueryDataLoginBody = New YQService.QueryDataLoginBody(oStrQueryData, YQServiceLogin, oStrMD5Hash)
                oQueryDataLogin = New YQService.QueryDataLogin(oQueryDataLoginBody)
                oQueryDataLoginResponse = oServiceWsClient.QueryDataLogin(oQueryDataLogin)

                ' The same "1.1" position covers both deserializations, so a log entry does not
                ' distinguish which reply failed to parse.
                oXMLSerializer = New XmlSerializer(GetType(YQService.TResponseType))
                pStrCurrentPosition = "1.1"
                oTResponseType = oXMLSerializer.Deserialize(New StringReader(oQueryDataLoginResponse.Body.Return))

                TRowCollObsImageMapByUnit = New TRowCollObsType
                For Each oTRowType In oTResponseType.TListImageMapByUnit.TRowCollObs
                    ' A hotspot is kept only if some part still in the list has the same OEM,
                    ' compared case-insensitively under Option Compare Text. Hotspots for REPLPART
                    ' rows or unmatched parts therefore get no button.
                    If TRowUnitSelected.TRowCollObs.Any(Function(pTRowType As TRowType) pTRowType.OEM = oTRowType.OEM) Then
                        TRowCollObsImageMapByUnit.Add(oTRowType)
                    End If
                Next

                ' Old buttons are removed before new ones are added, so the grid always reflects
                ' only the current unit.
                WINMain.GridUnitImageButtons.Children.Clear()
                For Each oTRowType In TRowCollObsImageMapByUnit
                    oRadToggleButtonImageButton = New RadToggleButton
                    oRadToggleButtonImageButton.Name = "RadToggleButtonImageButton"
                    ' Each button carries its hotspot row as DataContext. WINMain's mouse and
                    ' check handlers and the RadToggleButtonStyle1 style work from that row.
                    oRadToggleButtonImageButton.DataContext = oTRowType
                    AddHandler oRadToggleButtonImageButton.MouseEnter, AddressOf WINMain.RadToggleButton_MouseEnter
                    AddHandler oRadToggleButtonImageButton.MouseLeave, AddressOf WINMain.RadToggleButton_MouseLeave
                    AddHandler oRadToggleButtonImageButton.Checked, AddressOf WINMain.RadToggleButton_Checked
                    AddHandler oRadToggleButtonImageButton.Unchecked, AddressOf WINMain.RadToggleButton_Unchecked
                    oRadToggleButtonImageButton.Background = Brushes.Transparent
                    oRadToggleButtonImageButton.HorizontalAlignment = HorizontalAlignment.Left
                    oRadToggleButtonImageButton.SetResourceReference(FrameworkElement.StyleProperty, "RadToggleButtonStyle1")
                    oRadToggleButtonImageButton.VerticalAlignment = VerticalAlignment.Top
                    WINMain.GridUnitImageButtons.Children.Add(oRadToggleButtonImageButton)
                Next

            Else

                ' With no unit selected, hotspot buttons from a previous unit are cleared.
                WINMain.GridUnitImageButtons.Children.Clear()

            End If

        Catch oException As Exception
            TLog = New TLogType With {.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name, .ClassName = Me.GetType.FullName, .MethodName = MethodBase.GetCurrentMethod.Name, .Exception = oException, .UniqueLocation = New Guid("{DDA4032A-B127-4BDF-9312-3B5CC6FE7498}"), .FriendlyCode = oFuncRetVal, .Message = "Exception occurred", .Position = pStrCurrentPosition}
            TLogCollObs.Add(TLog)
            oFuncRetVal = -1
        Finally
            If oServiceWsClient IsNot Nothing Then
                oServiceWsClient.Close()
                oServiceWsClient = Nothing
            End If
            If oMD5 IsNot Nothing Then
                oMD5.Dispose()
                oMD5 = Nothing
            End If
        End Try

        Return oFuncRetVal
    End Function
    ''' <summary>
    ''' Lets the user pick a printer, optionally saves it as the default, then prints
    ''' WINMain.GridContent as a PNG snapshot on one landscape A4 page. Returns 0, UpdateSettings'
    ''' result when the default was saved, or -1 after logging.
    ''' </summary>
    Public Function PrintYQService() As Int16

        Dim pStrCurrentPosition As String = "?.?"
        Dim oMS As MemoryStream = Nothing
        Dim oFuncRetVal As Int16
        Dim height As Integer
        Dim width As Integer

        Dim oPrintDocument As PrintDocument = Nothing

        Try

            Dim oWinExportWebImageFile As WINPrinterSelect = New WINPrinterSelect
            oWinExportWebImageFile.Owner = WINMain

            oWinExportWebImageFile.PrinterName = Me.DefaultPrinter
            oWinExportWebImageFile.ShowDialog()

            ' DialogResult is a nullable Boolean, so a cancelled or closed dialog skips printing.
            If oWinExportWebImageFile.DialogResult = True Then
                If oWinExportWebImageFile.SetAsDefaultPrinter Then
                    Me.DefaultPrinter = oWinExportWebImageFile.PrinterName
                    oFuncRetVal = UpdateSettings()
                End If
                ' oFuncRetVal stays 0 when the default is not changed. When it is changed,
                ' printing goes ahead only if UpdateSettings returned 0.
                If oFuncRetVal = 0 Then
                    ' Simplifies to the X of ImageUnit's right edge within GridContent, so the
                    ' snapshot is cropped just after the image. With GridContent 1000 wide and
                    ' ImageUnit at X 100 and 600 wide: 1000 - (1000 - 700) = 700.
                    width = WINMain.GridContent.ActualWidth - (WINMain.GridContent.ActualWidth - (WINMain.ImageUnit.TranslatePoint(New Point(0, 0), WINMain.GridContent).X + WINMain.ImageUnit.ActualWidth))
                    height = WINMain.GridContent.ActualHeight

                    Dim rtb As RenderTargetBitmap = New RenderTargetBitmap(width, height, 0.0, 0.0, PixelFormats.Pbgra32)
                    rtb.Render(WINMain.GridContent)

                    Dim oImageEncoder As PngBitmapEncoder = New PngBitmapEncoder()

                    oImageEncoder.Frames.Add(BitmapFrame.Create(rtb))
                    oMS = New MemoryStream
                    oImageEncoder.Save(oMS)
                    ' Rewinds the stream so Image.FromStream reads the PNG from its start.
                    oMS.Position = 0

                    oPrintDocument = New PrintDocument
                    oPrintDocument.DefaultPageSettings.Landscape = True
                    oPrintDocument.PrinterSettings.PrinterName = oWinExportWebImageFile.PrinterName
                    oPrintDocument.DefaultPageSettings.PaperSize = New PaperSize
                    oPrintDocument.DefaultPageSettings.PaperSize.RawKind = System.Drawing.Printing.PaperKind.A4

                    ' The handler reads oMS when the page is printed. Print runs before Finally
                    ' disposes the stream, so the stream is still open. The image is drawn at the
                    ' page's top-left corner at its own size, with no scaling.
                    AddHandler oPrintDocument.PrintPage, Sub(sender As Object, e As PrintPageEventArgs)
                                                             e.Graphics.DrawImage(System.Drawing.Image.FromStream(oMS), e.PageBounds.Location)
                                                         End Sub
                    oPrintDocument.Print()

                End If
            End If

        Catch oException As Exception
            TLog = New TLogType With {.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name, .ClassName = Me.GetType.FullName, .MethodName = MethodBase.GetCurrentMethod.Name, .Exception = oException, .UniqueLocation = New Guid("{8D0CB974-6D1B-492E-BAB4-241F1C812857}"), .FriendlyCode = oFuncRetVal, .Message = "Exception occurred", .Position = pStrCurrentPosition}
            Me.TLogCollObs.Add(TLog)
            oFuncRetVal = -1
        Finally
            ' The stream and the print document are released whether printing succeeded, was
            ' skipped or threw.
            If oMS IsNot Nothing Then
                oMS.Dispose()
                oMS = Nothing
            End If
            If oPrintDocument IsNot Nothing Then
                oPrintDocument.Dispose()
                oPrintDocument = Nothing
            End If
        End Try

        Return oFuncRetVal

    End Function
#End Region

End Class
