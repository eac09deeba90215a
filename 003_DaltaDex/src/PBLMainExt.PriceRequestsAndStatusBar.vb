' Runs the price-request workflow and a set of status-bar, timer and dispatcher helpers.
' SelectPriceRequestFilePath validates a tab-delimited text file row by row against the brand data
' loaded from the Thrift service, and stores its path in PriceRequestFileLocation only if every
' row passes. SendPriceRequest and AddPriceRequestToCart re-read that stored file, turn each row
' into a "SHORTCODE-ARTICLE" key using rules per short code, and price the keys through
' CalculatePriceForArticleNameCollObs. The first writes the priced items to a tab-delimited
' report; the second adds them to the active cart. Both therefore depend on a successful selection
' first. Every Short-returning method gives 0 on normal completion and -1 after logging a caught
' exception with its last lPosition breadcrumb.
Option Compare Text

Imports System.Collections.ObjectModel
Imports System.Diagnostics.CodeAnalysis
Imports System.ComponentModel.DataAnnotations
Imports System.ServiceModel
Imports System.Text.RegularExpressions
Imports System.Windows.Threading
Imports BriteVex.EXT
Imports DaltaDex.ENUMS
Imports Newtonsoft.Json
Imports Telerik.Windows.Controls
Imports Telerik.Windows.Controls.GridView
Imports Telerik.Windows.Documents.Spreadsheet.FormatProviders.OpenXml.Xlsx
Imports Telerik.Windows.Documents.Spreadsheet.Model
Imports Thrift.Protocol
Imports Thrift.Transport


Partial Public Class PBLMainExt
    Inherits PBLMainBase

    ''' <summary>
    ''' The return code is 0 both when the file is accepted and when a row fails validation. A
    ''' rejection is visible only as a Validation status-bar message, and it leaves
    ''' PriceRequestFileLocation unchanged.
    ''' </summary>
    Public Function SelectPriceRequestFilePath() As Short

        ' Breadcrumb updated as the method advances, so the log entry written in the catch block
        ' shows how far execution got.
        Dim lPosition As String = "?.?"
        Dim lReturnCode As Short
        Dim lItems As List(Of String)
        Dim lColumn As String()
        Dim lArticleName As String
        Dim lBrand As String
        Dim ltartrans As TARTTransType
        Dim lQuantity As Integer
        Dim lOpenFileDialog As System.Windows.Forms.OpenFileDialog
        Dim lDialogResult As System.Windows.Forms.DialogResult
        Dim lLineNumber As Integer

        Try

            lPosition = "1.0"
            Dim lTARTTRANSCollObs As New TARTTRANSCollObsType
            If lReturnCode = 0 Then
                lPosition = "2.0"
                ' Loads the company's translation entries of type "INFORMEXCONV". Brand names in
                ' the file are matched against these entries, and the service's return code
                ' decides whether the dialog is shown at all.
                Dim ltgstructcoll As TARTTRANSStructColl = Me.Thrift03Client.GetARTTransCollByType(TRELCompa.fldRELUid, "INFORMEXCONV")

                lReturnCode = ltgstructcoll.TGLBReturn.ReturnCode

                If lReturnCode = 0 Then
                    lPosition = "2.1"

                    lTARTTRANSCollObs.FillType(ltgstructcoll)

                    ' The brand list is loaded lazily, only when it is missing or empty. A nonzero
                    ' code from GetAllBrands skips the dialog and is returned.
                    If TBrandCollobs Is Nothing OrElse TBrandCollobs.Count = 0 Then
                        lPosition = "2.2"
                        lReturnCode = Me.GetAllBrands()
                    End If
                End If
            End If

            If lReturnCode = 0 Then
                lPosition = "3.0"

                lOpenFileDialog = New System.Windows.Forms.OpenFileDialog()

                lOpenFileDialog.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                lOpenFileDialog.Filter = "text files|*.txt"

                lPosition = "3.1"
                lDialogResult = lOpenFileDialog.ShowDialog()

                ' Yes is accepted alongside OK, so both results count as a confirmed choice.
                If lDialogResult = System.Windows.Forms.DialogResult.OK OrElse lDialogResult = System.Windows.Forms.DialogResult.Yes Then
                    lPosition = "3.2"
                    ' Option Compare Text makes this comparison case-insensitive, so a ".TXT" file
                    ' is accepted as well.
                    If IO.Path.GetExtension(lOpenFileDialog.FileName) = ".txt" Then

                        lPosition = "3.3"
                        lItems = IO.File.ReadAllLines(lOpenFileDialog.FileName).ToList

                        lLineNumber = lItems.Count

                        For lIndex As Integer = 1 To lLineNumber - 1

                            lPosition = "3.4"
                            lItems(lIndex) = lItems(lIndex).Trim

                            ' Trim also strips leading and trailing tabs, so a row with an empty
                            ' first or last column loses that column and fails the three-column
                            ' check. For example, "Brand<tab>AB-12<tab>3" yields exactly three
                            ' columns.
                            lColumn = lItems(lIndex).Split(vbTab)

                            If lColumn.Count <> 3 Then

                                UpdateStatusBarMessage(My.Resources.Invalid_amount_of_columns_on_l & lIndex + 1 & ", " & lColumn.Count & My.Resources._columns_found_3_expected, TStatusBarMessageTypeEnum.Validation)

                                ' Validation stops at the first bad row. Exit Try skips the path
                                ' assignment and leaves the return code at 0.
                                Exit Try

                            Else

                                lPosition = "3.5"
                                lBrand = lColumn(0)

                                ltartrans = lTARTTRANSCollObs.FirstOrDefault(Function(pTARTTRANS) pTARTTRANS.fldARTSearchName1.ToLower = lBrand.ToLower)
                                If ltartrans IsNot Nothing AndAlso TBrandCollobs.Any(Function(pTARTTRANS) pTARTTRANS.fldARTUid = ltartrans.fldARTUid) Then
                                    lPosition = "3.6"
                                    ' The quantity must parse as an integer greater than zero, so
                                    ' "0", "-2" and "2.5" are all rejected.
                                    If Integer.TryParse(lColumn(2), lQuantity) AndAlso lQuantity > 0 Then

                                        lPosition = "3.7"
                                        lArticleName = lColumn(1)
                                        ' Only ASCII letters and digits count toward the 1 to 70
                                        ' character rule. For example, "AB-12.3/x" becomes
                                        ' "AB123x", which has length 6. The stripped value is used
                                        ' only for this check, and the file is not rewritten.
                                        lArticleName = Regex.Replace(lArticleName, "[^a-zA-Z0-9]", "")
                                        If lArticleName.Length = 0 Then

                                            UpdateStatusBarMessage(My.Resources.Invalid_part_number_on_line & lIndex + 1 & My.Resources._at_least_1_alphanumeric_chara, TStatusBarMessageTypeEnum.Validation)

                                            Exit Try

                                        ElseIf lArticleName.Length > 70 Then

                                            UpdateStatusBarMessage(My.Resources.Invalid_part_number_on_line & lIndex + 1 & My.Resources._Part_number_can_t_be_more_tha, TStatusBarMessageTypeEnum.Validation)

                                            Exit Try

                                        End If
                                    Else

                                        UpdateStatusBarMessage(My.Resources.Invalid_character_found_on_lin & lIndex + 1 & My.Resources.for_amount_positive_integer_ex, TStatusBarMessageTypeEnum.Validation)

                                        Exit Try

                                    End If
                                Else

                                    UpdateStatusBarMessage(My.Resources.Unknown_brand_on_line & lIndex + 1, TStatusBarMessageTypeEnum.Validation)

                                    Exit Try

                                End If
                            End If
                        Next

                        ' Reached only when every data row passed. This stored path is the input
                        ' that SendPriceRequest and AddPriceRequestToCart re-read later.
                        PriceRequestFileLocation = lOpenFileDialog.FileName
                    Else

                        ' Shown when the chosen file's extension is not .txt.
                        UpdateStatusBarMessage(My.Resources.Price_request_must_be_a_tab_de, TStatusBarMessageTypeEnum.Validation)

                    End If
                End If
            End If

        Catch lEx As Exception

            ' The fixed GUID identifies this catch site in the log, and Position records the last
            ' breadcrumb reached.
            TLog = New TLogType With {.Executable = Reflection.Assembly.GetExecutingAssembly.GetName().Name, .ClassName = Me.GetType.FullName, .MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name, .Exception = lEx, .UniqueLocation = New Guid("{128de566-3e1a-496c-9276-36d093d0fa8e}"), .FriendlyCode = lReturnCode, .Message = "Exception occurred", .Position = lPosition}
            TLogCollObs.Add(TLog)
            lReturnCode = -1
        End Try

        Return lReturnCode

    End Function

    ''' <summary>
    ''' Copies the bundled template from the application folder to a path the user chooses.
    ''' Cancelling returns 0 without copying anything.
    ''' </summary>
    Public Function DownloadPriceRequestTemplate() As Short

        Dim lPosition As String = "?.?"
        Dim lReturnCode As Short
        Dim lFileDialog As System.Windows.Forms.SaveFileDialog
        Dim lDialogResult As System.Windows.Forms.DialogResult


        Try

            lPosition = "1.0"

            lFileDialog = New System.Windows.Forms.SaveFileDialog()

            lFileDialog.CheckPathExists = False
            lFileDialog.CreatePrompt = False
            lFileDialog.DefaultExt = "xltx"
            lFileDialog.Filter = "Excel Template|*.xltx"
            lFileDialog.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            lFileDialog.OverwritePrompt = True

            ' An empty or wrongly suffixed name shows a message box and then reopens the dialog.
            ' The loop ends only on a successful copy or when the user cancels.
            Do

                lPosition = "1.1"
                lDialogResult = lFileDialog.ShowDialog

                If lDialogResult = System.Windows.Forms.DialogResult.OK OrElse lDialogResult = System.Windows.Forms.DialogResult.Yes Then
                    lPosition = "1.2"
                    ' Unlike "=" comparisons, EndsWith is not affected by Option Compare Text, so
                    ' the ".xltx" suffix check is case-sensitive.
                    If lFileDialog.FileName = String.Empty Then

                        System.Windows.MessageBox.Show(My.Resources.Filename_cannot_be_empty)

                    ElseIf lFileDialog.FileName.EndsWith(".xltx") = False Then

                        System.Windows.MessageBox.Show(My.Resources.File_must_be_a_text_file_xltx)

                    Else
                        lPosition = "1.3"
                        ' The overwrite flag is passed as True because OverwritePrompt already
                        ' made the user confirm replacing an existing file.
                        IO.File.Copy(IO.Path.Combine(My.Application.Info.DirectoryPath, "wiusetemplate.xltx"), lFileDialog.FileName, True)

                        Exit Do
                    End If
                Else
                    Exit Do
                End If
            Loop

        Catch lEx As Exception

            TLog = New TLogType With {.Executable = Reflection.Assembly.GetExecutingAssembly.GetName().Name, .ClassName = Me.GetType.FullName, .MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name, .Exception = lEx, .UniqueLocation = New Guid("{911E3749-D187-421D-842B-C4FA00FA8431}"), .FriendlyCode = lReturnCode, .Message = "Exception occurred", .Position = lPosition}
            TLogCollObs.Add(TLog)
            lReturnCode = -1
        End Try

        Return lReturnCode
    End Function

    ''' <summary>
    ''' Precondition: PriceRequestFileLocation must have been set by SelectPriceRequestFilePath.
    ''' Rows are not re-validated here, so the column count, brand and quantity are assumed to be
    ''' correct.
    ''' </summary>
    Public Function SendPriceRequest() As Short

        Dim lPosition As String = "?.?"
        Dim lReturnCode As Short
        Dim lItems As List(Of String)
        Dim lArticleNumber As String
        Dim lBrand As String
        Dim lColumn As String()
        Dim lQuantity As Integer
        Dim lSaveFileDialog As System.Windows.Forms.SaveFileDialog
        Dim lTShoppingCartItemCollObs As TShoppingCartItemCollObsType
        Dim lString As String
        Dim lTARTTransType As TARTTransType = Nothing
        Dim lTARTTRANSCollObsType As TARTTRANSCollObsType = Nothing
        Dim lDialogResult As System.Windows.Forms.DialogResult
        Dim lShortCodeArticleNameList As ObservableCollection(Of String)
        Dim lStringBuilder As System.Text.StringBuilder
        Dim lShortCodeArticleNameString As String


        Try

            lPosition = "1.0"

            lShortCodeArticleNameList = New ObservableCollection(Of String)
            lTShoppingCartItemCollObs = New TShoppingCartItemCollObsType

            lSaveFileDialog = New System.Windows.Forms.SaveFileDialog

            lSaveFileDialog.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            lSaveFileDialog.Filter = "text files|*.txt"

            lTARTTRANSCollObsType = New TARTTRANSCollObsType
            ' Brand translations are fetched again on every call rather than reused from the
            ' selection step.
            lTARTTRANSCollObsType.FillType(Me.Thrift03Client.GetARTTransCollByType(TRELCompa.fldRELUid, "INFORMEXCONV"))

            ' If the user cancels, nothing is read or written and the method returns 0.
            lDialogResult = lSaveFileDialog.ShowDialog

            If lDialogResult = System.Windows.Forms.DialogResult.OK OrElse lDialogResult = System.Windows.Forms.DialogResult.Yes Then

                lString = lSaveFileDialog.FileName

                lItems = IO.File.ReadAllLines(PriceRequestFileLocation).ToList

                ' Removing the header row keeps lItems positions aligned with the order of the
                ' generated keys, which the quantity mapping later relies on.
                lItems.RemoveAt(0)

                For Each lItem As String In lItems

                    lItem = lItem.Trim

                    lColumn = lItem.Split(vbTab)

                    lBrand = lColumn(0)
                    lArticleNumber = lColumn(1)
                    ' The quantity column is converted implicitly. A non-numeric value throws and
                    ' ends the method through the catch block with -1.
                    lQuantity = lColumn(2)

                    ' First throws when no entry matches the brand, which also exits through the
                    ' catch block with -1.
                    lTARTTransType = lTARTTRANSCollObsType.First(Function(pTARTTRANS) pTARTTRANS.fldARTSearchName1.ToLower = lBrand.ToLower)

                    If lTARTTransType IsNot Nothing Then

                        lArticleNumber = Regex.Replace(lArticleNumber.Trim.ToUpper, "[^a-zA-Z0-9]", "")

                        If lTARTTransType.ShortCode.ToUpper = "FI" Then

                            ' For short code FI, the number is left-padded to 13 characters. If it
                            ' ends in a non-digit, the character at index 2 becomes "K". For
                            ' example, "12345X" becomes "000000012345X" and then "00K000012345X".
                            lArticleNumber = lArticleNumber.PadLeft(13, "0")

                            If Not IsNumeric(lArticleNumber.Last) Then

                                lArticleNumber = lArticleNumber.Remove(2, 1).Insert(2, "K")

                            End If
                        ElseIf lTARTTransType.ShortCode.ToUpper = "ME" AndAlso IsNumeric(lArticleNumber(0)) Then

                            ' For short code ME with a leading digit, "A" is prefixed, so "12345"
                            ' becomes "A12345".
                            lArticleNumber = lArticleNumber.Insert(0, "A")

                        ElseIf lTARTTransType.ShortCode.ToUpper = "IV" AndAlso lArticleNumber.StartsWith("0") Then

                            ' For short code IV, all leading zeros are stripped, so "00789"
                            ' becomes "789" and "000" becomes an empty string.
                            lArticleNumber = lArticleNumber.TrimStart("0")

                        End If

                        ' Builds the pricing key, for example "ME-A12345".
                        lShortCodeArticleNameString = String.Format("{0}-{1}", lTARTTransType.ShortCode, lArticleNumber)

                        lShortCodeArticleNameList.Add(lShortCodeArticleNameString)

                    End If
                Next

                ' The priced items are collected into lTShoppingCartItemCollObs. A nonzero code
                ' skips writing the report and is returned as the method's result.
                lReturnCode = Me.CalculatePriceForArticleNameCollObs(lShortCodeArticleNameList, False, False, lTShoppingCartItemCollObs)
                If lReturnCode = 0 Then

                    lPosition = "1.4"

                    lStringBuilder = New System.Text.StringBuilder

                    lPosition = "1.5"

                    ' The report's header has seven tab-separated columns, matching the per-item
                    ' line written below.
                    lStringBuilder.Append("Article name")
                    lStringBuilder.Append(vbTab)
                    lStringBuilder.Append("Description")
                    lStringBuilder.Append(vbTab)
                    lStringBuilder.Append("Gross price")
                    lStringBuilder.Append(vbTab)
                    lStringBuilder.Append("Discount")
                    lStringBuilder.Append(vbTab)
                    lStringBuilder.Append("Purchase price")
                    lStringBuilder.Append(vbTab)
                    lStringBuilder.Append("Scrap value")
                    lStringBuilder.Append(vbTab)
                    lStringBuilder.Append("Quantity")
                    lStringBuilder.AppendLine()

                    lPosition = "1.6"

                    Dim lPos As Integer = 0
                    For Each U_ShoppingCartItem As TShoppingCartItemType In lTShoppingCartItemCollObs

                        lArticleNumber = String.Empty
                        ' Quantities are matched to priced items by position only when the counts
                        ' match. Otherwise the quantity set during pricing is used.
                        If lTShoppingCartItemCollObs.Count = lItems.Count Then
                            ' With three data rows and three priced items, item 2 takes the
                            ' quantity of the third data row. With five rows and four priced
                            ' items, every line uses the item's own quantity, not just the line
                            ' for the unpriced article.
                            lQuantity = lItems(lPos).Trim.Split(vbTab)(2)
                        Else
                            lQuantity = U_ShoppingCartItem.Quantity
                        End If

                        lStringBuilder.Append(U_ShoppingCartItem.TArticle.Name)
                        lStringBuilder.Append(vbTab)
                        lStringBuilder.Append(U_ShoppingCartItem.TArticle.Description2)
                        lStringBuilder.Append(vbTab)
                        lStringBuilder.Append(U_ShoppingCartItem.TArticle.SalesPriceText)
                        lStringBuilder.Append(vbTab)
                        lStringBuilder.Append(U_ShoppingCartItem.TArticle.DiscountText)
                        lStringBuilder.Append(vbTab)
                        lStringBuilder.Append(U_ShoppingCartItem.TArticle.PurchasePriceText)
                        lStringBuilder.Append(vbTab)
                        lStringBuilder.Append(U_ShoppingCartItem.TArticle.ScrapValueText)
                        lStringBuilder.Append(vbTab)
                        lStringBuilder.Append(lQuantity)
                        lStringBuilder.AppendLine()

                        lPos = lPos + 1
                    Next

                    lPosition = "1.7"

                    IO.File.WriteAllText(lSaveFileDialog.FileName, lStringBuilder.ToString)

                    lPosition = "1.8"

                    ' The success message is shown only after the report has been written.
                    UpdateStatusBarMessage(My.Resources.Price_request_successful, TStatusBarMessageTypeEnum.Info)

                End If
            End If

        Catch lEx As Exception

            TLog = New TLogType With {.Executable = Reflection.Assembly.GetExecutingAssembly.GetName().Name, .ClassName = Me.GetType.FullName, .MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name, .Exception = lEx, .UniqueLocation = New Guid("{36FF1C9F-3B38-4314-B6DC-361CC2D96ABE}"), .FriendlyCode = lReturnCode, .Message = "Exception occurred", .Position = lPosition}
            TLogCollObs.Add(TLog)
            lReturnCode = -1
        End Try

        Return lReturnCode

    End Function

    ''' <summary>
    ''' Ensures an active cart that uses article-name search, prices the keys built from the stored
    ''' file, and adds the resulting items to that cart. It returns the first nonzero code met along
    ''' the way.
    ''' </summary>
    Public Function AddPriceRequestToCart() As Short

        Dim lPosition As String = "?.?"
        Dim lReturnCode As Short
        Dim lItems As List(Of String)
        Dim lArticleNumber As String
        Dim lBrand As String
        Dim lColumn As String()
        ' The quantity is held as a Short, so a value above 32767 overflows during conversion and
        ' exits through the catch block with -1.
        Dim lQuantity As Short
        Dim lTShoppingCartItemCollObs As TShoppingCartItemCollObsType
        Dim lTARTTransType As TARTTransType = Nothing
        Dim lTARTTRANSCollObsType As TARTTRANSCollObsType = Nothing
        Dim lShortCodeArticleNameList As ObservableCollection(Of String)
        Dim lShortCodeArticleNameString As String


        Try

            lPosition = "1.0"

            lShortCodeArticleNameList = New ObservableCollection(Of String)
            lTShoppingCartItemCollObs = New TShoppingCartItemCollObsType

            lItems = IO.File.ReadAllLines(PriceRequestFileLocation).ToList

            lItems.RemoveAt(0)

            ' The limit excludes the header row, so exactly 1000 data rows are allowed. Exceeding
            ' it shows a message box and returns 0 without adding anything.
            If lItems.Count > 1000 Then

                System.Windows.MessageBox.Show(My.Resources.Shopping_carts_can_t_have_more)

                Exit Try

            End If

            ' Set before the cart check below, so that an active cart created with a different
            ' search method forces a cart selection.
            LastTSearchMethod = TSearchMethodEnum.ArticleName

            lTARTTRANSCollObsType = New TARTTRANSCollObsType
            lTARTTRANSCollObsType.FillType(Me.Thrift03Client.GetARTTransCollByType(TRELCompa.fldRELUid, "INFORMEXCONV"))

            lPosition = "1.1"
            For Each lItem As String In lItems

                lItem = lItem.Trim

                lColumn = lItem.Split(vbTab)

                lBrand = lColumn(0)
                lArticleNumber = lColumn(1)
                lQuantity = lColumn(2)

                lArticleNumber = Regex.Replace(lArticleNumber, "[^a-zA-Z0-9]", "").ToUpper

                lTARTTransType = lTARTTRANSCollObsType.First(Function(pTARTTRANS) pTARTTRANS.fldARTSearchName1.ToLower = lBrand.ToLower)

                If lTARTTransType IsNot Nothing Then

                    ' The same short-code rules as in SendPriceRequest are applied here, so both
                    ' paths generate identical keys for the same row.
                    lArticleNumber = Regex.Replace(lArticleNumber.Trim.ToUpper, "[^a-zA-Z0-9]", "")

                    If lTARTTransType.ShortCode.ToUpper = "FI" Then

                        lArticleNumber = lArticleNumber.PadLeft(13, "0")

                        If Not IsNumeric(lArticleNumber.Last) Then

                            lArticleNumber = lArticleNumber.Remove(2, 1).Insert(2, "K")

                        End If
                    ElseIf lTARTTransType.ShortCode.ToUpper = "ME" AndAlso IsNumeric(lArticleNumber(0)) Then

                        lArticleNumber = lArticleNumber.Insert(0, "A")

                    ElseIf lTARTTransType.ShortCode.ToUpper = "IV" AndAlso lArticleNumber.StartsWith("0") Then

                        lArticleNumber = lArticleNumber.TrimStart("0")

                    End If

                    lShortCodeArticleNameString = String.Format("{0}-{1}", lTARTTransType.ShortCode, lArticleNumber)

                    lShortCodeArticleNameList.Add(lShortCodeArticleNameString)

                End If
            Next

            ' SelectShoppingCartToActivate runs only when there is no active cart or when its
            ' search method differs. Otherwise lReturnCode is still 0 and pricing proceeds.
            If IsNothing(TShoppingCartActive) OrElse TShoppingCartActive.TSearchMethod <> LastTSearchMethod Then

                lPosition = "2.1"
                lReturnCode = SelectShoppingCartToActivate()

            End If

            If lReturnCode = 0 Then

                ' Unlike SendPriceRequest, this call passes the active cart's IsAlphaScaleOrder
                ' flag into pricing.
                lReturnCode = CalculatePriceForArticleNameCollObs(lShortCodeArticleNameList, False, TShoppingCartActive.IsAlphaScaleOrder, lTShoppingCartItemCollObs)
                If lReturnCode = 0 Then

                    ' Quantities from the file overwrite the priced quantities only when every row
                    ' produced exactly one item. For example, three rows and three items are
                    ' copied by position, while three rows and two items keep the quantities set
                    ' during pricing.
                    If lTShoppingCartItemCollObs.Count = lItems.Count Then

                        For lPos As Integer = 0 To lTShoppingCartItemCollObs.Count - 1

                            lQuantity = lItems(lPos).Trim.Split(vbTab)(2)

                            lTShoppingCartItemCollObs(lPos).Quantity = lQuantity

                        Next
                    End If

                    ' The code returned by AddToShoppingCart becomes the method's result.
                    lReturnCode = AddToShoppingCart(lTShoppingCartItemCollObs)

                End If
            End If

        Catch lEx As Exception
            TLog = New TLogType With {.Executable = Reflection.Assembly.GetExecutingAssembly.GetName().Name, .ClassName = Me.GetType.FullName, .MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name, .Exception = lEx, .UniqueLocation = New Guid("{459C1D42-25E4-4EC3-9CEF-962653AD7DF3}"), .FriendlyCode = lReturnCode, .Message = "Exception occurred", .Position = lPosition}
            TLogCollObs.Add(TLog)
            lReturnCode = -1
        End Try

        Return lReturnCode

    End Function

    ''' <summary>
    ''' Fetches the company's news text in the language given by the selected IETF tag and stores it
    ''' in NewsMessage. A failure leaves NewsMessage unchanged and returns -1.
    ''' </summary>
    Public Function GetNews() As Short

        Dim lPosition As String = "?.?"
        Dim lReturnCode As Short


        Try

            lPosition = "1.0"

            NewsMessage = Me.Thrift03Client.WIU00_GetNews(TRELCompa.fldRELUid, SelectedLanguage.IetfLanguageTag)

            lPosition = "1.1"

        Catch lEx As Exception

            TLog = New TLogType With {.Executable = Reflection.Assembly.GetExecutingAssembly.GetName().Name, .ClassName = Me.GetType.FullName, .MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name, .Exception = lEx, .UniqueLocation = New Guid("{17057f84-b145-42f0-bdf0-5699f6d12750}"), .FriendlyCode = lReturnCode, .Message = "Exception occurred", .Position = lPosition}
            TLogCollObs.Add(TLog)
            lReturnCode = -1
        Finally

        End Try

        Return lReturnCode

    End Function

    Private Sub CloseApplication()

        ' Ends the process immediately with exit code -1, so control never returns to the caller.
        Environment.Exit(-1)

    End Sub

    ''' <summary>
    ''' One handler is shared by several DispatcherTimers and dispatches on each timer's Tag string.
    ''' Senders that are not timers, and unknown tags, are ignored.
    ''' </summary>
    Private Sub DispatcherTimer_Tick(ByVal sender As Object, ByVal e As EventArgs)

        Dim lPosition As String = "?.?"

        If TypeOf (sender) Is DispatcherTimer Then

            Dim lDispatcherTimer = CType(sender, DispatcherTimer)

            Dim lDispatcherTimerTag = CStr(lDispatcherTimer.Tag)

            Select Case lDispatcherTimerTag

                Case "StatusBarProcess"

                    ' Stopping the timer first makes these tags one-shot: each Start produces
                    ' exactly one action.
                    lDispatcherTimer.Stop()
                    Me.UpdateStatusBarMessage(My.Resources.Ready, TStatusBarMessageTypeEnum.Info)

                Case "RequestSupplierStockProcess"

                    lDispatcherTimer.Stop()
                    BeginRequestSupplierStock()

                Case "GetStockResultsProcess"

                    lDispatcherTimer.Stop()
                    BeginGetStockResults()

                Case "UpdatePromoTimersProcess"
                    ' This tag does not stop its timer, so UpdatePromoTimers runs on every tick
                    ' for as long as the timer runs.
                    UpdatePromoTimers()

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Each call lowers every active item's PromoDurationLeft by 5 and clamps it at 0. For example,
    ''' 12 becomes 7, then 2, then 0. This runs only when there is an active cart and promo prices
    ''' are enabled.
    ''' </summary>
    Private Sub UpdatePromoTimers()

        If TShoppingCartActive IsNot Nothing AndAlso IsEnabledPromoPrices Then

            For Each lTShoppingCartItem In TShoppingCartActive.TShoppingCartItemCollObs

                ' Items whose promo has not expired are processed, and so are items with a
                ' negative remaining duration. A negative value falls into the "< 5" case and is
                ' clamped to 0.
                If lTShoppingCartItem.TArticle.PromoDurationExpired = False OrElse lTShoppingCartItem.TArticle.PromoDurationLeft < 0 Then

                    Select Case lTShoppingCartItem.TArticle.PromoDurationLeft
                        Case Is < 5
                            lTShoppingCartItem.TArticle.PromoDurationLeft = 0
                        Case Else
                            lTShoppingCartItem.TArticle.PromoDurationLeft = lTShoppingCartItem.TArticle.PromoDurationLeft - 5
                    End Select

                    ' At zero the promotion is removed: the whole quantity moves to the normal
                    ' quantity and the promo price is cleared. While PromoDurationExpired stays
                    ' False, this reset is repeated with the same values on each call.
                    If lTShoppingCartItem.TArticle.PromoDurationLeft = 0 Then

                        lTShoppingCartItem.NormalQuantity = lTShoppingCartItem.Quantity
                        lTShoppingCartItem.PromoQuantity = 0
                        lTShoppingCartItem.TArticle.PromoPrice = 0D

                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns True as soon as any character from the platform's invalid file-name set is found,
    ''' and False for an empty string.
    ''' </summary>
    Private Function ContainsInvalidFileNameChars(ByVal pString As String) As Boolean

        Dim lInvalid = IO.Path.GetInvalidFileNameChars

        For Each lChar In lInvalid

            If pString.Contains(lChar) Then

                Return True

            End If
        Next

        Return False

    End Function

    ''' <summary>
    ''' Callback queued by WaitForPriority. Clearing Continue makes the nested frame pushed there
    ''' return.
    ''' </summary>
    Private Function ExitFrameOperation(ByVal obj As Object) As Object

        CType(obj, DispatcherFrame).Continue = False
        Return Nothing

    End Function

    ''' <summary>
    ''' The steps must run in this order: create the HTTP transport from Thrift03HttpClientUri, wrap
    ''' it in a binary protocol, open the transport, then build the client that the other methods
    ''' call as Thrift03Client. If a step throws, the fields assigned before it stay set, and the
    ''' method returns -1.
    ''' </summary>
    Private Function InitializeThrift() As Short

        Dim lPosition As String = "?.?"
        Dim lReturnCode As Short

        Try

            lPosition = "1.0"
            Me.Thrift03HttpClient = New THttpClient(New Uri(Me.Thrift03HttpClientUri))

            lPosition = "1.1"
            Me.Thrift03Protocol = New TBinaryProtocol(Me.Thrift03HttpClient)
            lPosition = "1.2"
            Me.Thrift03HttpClient.Open()

            lPosition = "1.3"
            Me.Thrift03Client = New BTRF03ServiceSL.Client(Me.Thrift03Protocol)

            lPosition = "1.4"

        Catch lEx As Exception

            TLog = New TLogType With {.Executable = Reflection.Assembly.GetExecutingAssembly.GetName().Name, .ClassName = Me.GetType.FullName, .MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name, .Exception = lEx, .UniqueLocation = New Guid("{285AC6FE-010C-4F4C-886E-32DECB41C3F9}"), .FriendlyCode = lReturnCode, .Message = "Exception occurred", .Position = lPosition}
            TLogCollObs.Add(TLog)
            lReturnCode = -1
        End Try

        Return lReturnCode

    End Function

    Public Shared Sub DoEvents()
        ' Invoke is synchronous. It returns only after this no-op runs at Background priority,
        ' which happens after queued work of higher priority, such as rendering, so pending UI
        ' updates are drawn before the method returns.
        System.Windows.Application.Current.Dispatcher.Invoke(DispatcherPriority.Background, New Action(Function() As Short
                                                                                                         Return 0
                                                                                                     End Function))
    End Sub

    ''' <summary>
    ''' A duration of 0 sets the text and type, which stay until they are replaced. Any other
    ''' duration also starts StatusBarProcess so that a later tick can replace the text. For
    ''' example, 3 gives a 3-second interval.
    ''' </summary>
    Public Sub UpdateStatusBarMessage(ByVal pStatusBarText As String,
                                       ByVal pTStatusBarMessageType As TStatusBarMessageTypeEnum,
                                       Optional ByVal pDisplayDurationSeconds As Double = 0)

        Dim lReturnCode As Short
        Dim lPosition As String = "?.?"

        Try

            lPosition = "1.0"

            ' A negative duration takes the timed branch. There the Interval setter rejects a
            ' negative TimeSpan, and the exception is logged.
            If pDisplayDurationSeconds = 0 Then

                lPosition = "1.1"
                Me.TStatusBarMessageType = pTStatusBarMessageType
                Me.StatusBarMessage = pStatusBarText
                lPosition = "1.2"

            Else

                lPosition = "2.1"
                StatusBarProcess.Interval = TimeSpan.FromSeconds(pDisplayDurationSeconds)
                StatusBarProcess.Start()
                ' This recursive call uses the default duration of 0, so it takes the immediate
                ' branch to set the text.
                Me.UpdateStatusBarMessage(pStatusBarText, pTStatusBarMessageType)
                lPosition = "2.3"

            End If

            ' Pumping the dispatcher makes the new text appear even when the caller keeps the UI
            ' thread busy afterwards.
            DoEvents()
        Catch lEx As Exception
            TLog = New TLogType With {.Executable = Reflection.Assembly.GetExecutingAssembly.GetName().Name, .ClassName = Me.GetType.FullName, .MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name, .Exception = lEx, .UniqueLocation = New Guid("{3BEAB3F3-AA07-4E94-95AF-DF4AD50C0F20}"), .FriendlyCode = lReturnCode, .Message = "Exception occurred", .Position = lPosition}
            TLogCollObs.Add(TLog)
            lReturnCode = -1
        End Try


    End Sub

    ''' <summary>
    ''' Blocks the current thread's dispatcher in a nested frame until every queued operation above
    ''' the given priority has run. The frame ends when ExitFrameOperation executes at that
    ''' priority.
    ''' </summary>
    Public Sub WaitForPriority(ByVal priority As System.Windows.Threading.DispatcherPriority)

        Dim lDispatcherFrame = New DispatcherFrame()

        Dim lDispatcherOperation = System.Windows.Threading.Dispatcher.CurrentDispatcher.BeginInvoke(priority, New DispatcherOperationCallback(AddressOf ExitFrameOperation), lDispatcherFrame)

        ' The frame is pushed only when the calling thread has access to the dispatcher. Otherwise
        ' the queued operation is left in place and the method returns at once.
        If Dispatcher.CheckAccess Then

            System.Windows.Threading.Dispatcher.PushFrame(lDispatcherFrame)

            If lDispatcherOperation.Status <> DispatcherOperationStatus.Completed Then
                ' An operation that has not run yet is aborted, so it cannot clear the frame's
                ' Continue flag later.
                lDispatcherOperation.Abort()
            End If
        End If

    End Sub

End Class
