' Fills the order overview and the selected order's detail lines from the order service reached
' through Thrift03Client. Three refresh methods each check one filter (a date range, a WACS
' reference, or a brand plus article name). Each then queries the service for the current company,
' maps every returned order struct to a TOrderType and leaves TOrderCollObs sorted by creation
' date. GetCompleteOrderAndDetailInformation works on TOrder, which must be set beforehand,
' replacing its lines and asking the service per line for handling and shipped quantities. Every
' method returns a Short code, writes any exception to TLogCollObs with a position marker and
' returns -1 after one; Option Compare Text makes the = string comparisons below case-insensitive.
Option Compare Text

Imports System.ServiceModel
Imports System.Windows.Input
Imports LyART00T
Imports BriteVex
Imports BriteVex.EXT
Imports LyBAS_TYPES
Imports LyPRP_TYPES
Imports LyPRP_TYPES.EXT
Imports LyREL_TYPES
Imports LyTRF00_ThriftDataTypeConverter
Imports LyTRF_TYPES
Imports TRF03_PriceComputerWrap
Imports LyTRF03C
Imports LyTRF03C_WMSExternal
Imports LyTRF_TYPES.EXT
Imports DaltaDex.ENUMS

Partial Public Class PBLMainExt
    Inherits PBLMainBase

    ''' <summary>
    ''' Loads the orders created between the selected start and end dates. Returns -100 when the
    ''' range is too long, -1 after an exception and otherwise 0; a nonzero service code only leaves
    ''' the list empty and is not passed on.
    ''' </summary>
    Public Function RefreshOrderCollObsByDate() As Short
        Dim lReturn As Short
        ' lPosition is moved forward as the method advances so a logged exception shows how far it
        ' got; "?.?" means it failed before the first marker.
        Dim lPosition As String = "?.?"
        Dim lReturnCode As Short
        Dim lTemporaryTOrder As TOrderType
        Dim lOrderCollStruct As TORDORDERCollStruct

        Try
            lPosition = "1.0"
            ' The list is cleared before validation, so it is left empty when the range check
            ' fails.
            TOrderCollObs = New TOrderCollObsType()

            Mouse.OverrideCursor = Cursors.Wait

            ' The range may span at most six months. Start 1 Jan gives 1 Jul here, so end 1 Jul is
            ' not later and passes, while end 2 Jul is rejected. Time of day is dropped for this
            ' check only, while the query below sends the full date and time values.
            Dim lStartDate = OrderOverviewFilterSelectedStartDate.Date.AddMonths(6)
            Dim lEndDate = OrderOverviewFilterSelectedEndDate.Date

            'RULE: Startdate and enddate have to be in the defined timespan
            If (lStartDate < lEndDate) Then
                UpdateStatusBarMessage(My.Resources.Resources.Difference_between_start_and_e0, TStatusBarMessageTypeEnum.Validation, 0.0)
                lReturnCode = -100
            Else
                lPosition = "1.1"
            End If

            If lReturnCode = 0 Then
                lPosition = "2.0"

                ' Dates travel as OLE Automation doubles, and CreationDate is turned back into a
                ' Date with Date.FromOADate.
                Dim lOpstartdate As Double = OrderOverviewFilterSelectedStartDate.ToOADate()
                Dim lOpEnddate As Double = OrderOverviewFilterSelectedEndDate.ToOADate()
                ' The first argument joins the company's RELUid and OverruleHidePrices converted
                ' to an integer with a pipe. The same key shape is sent by every call in this file
                ' except the per-line status call.
                lOrderCollStruct = Thrift03Client.ORD00_GetOrdersByCustomerAndDateTimeRange_V2($"{TRELCompa.fldRELUid}|{Convert.ToInt32(OverruleHidePrices)}", lOpstartdate, lOpEnddate)

                If lOrderCollStruct.TGLBReturn.ReturnCode = 0 Then
                    ' An empty result leaves TOrderCollObs empty and shows no message.
                    If lOrderCollStruct.TORDORDERStructColl.Count > 0 Then
                        lPosition = "2.1"
                        For Each lOrderStruct As TORDORDERStruct In lOrderCollStruct.TORDORDERStructColl
                            lPosition = "2.2"
                            lTemporaryTOrder = New TOrderType()

                            lTemporaryTOrder.Reference = lOrderStruct.FldTag
                            lTemporaryTOrder.OrderId = lOrderStruct.FldOrderId
                            ' The state number is cast straight to TORDOrderStateEnum, so a value
                            ' without a matching member still comes through as a number.
                            lTemporaryTOrder.OrderStatus = CType(lOrderStruct.FldTBL_ORDSTATE, TORDOrderStateEnum)
                            lTemporaryTOrder.CreationDate = Date.FromOADate(lOrderStruct.FldCreatedDt)
                            lTemporaryTOrder.SalesCategoryId = lOrderStruct.FldCategoryId
                            lTemporaryTOrder.Currency = lOrderStruct.FldCurrencyCd

                            lPosition = "2.3"
                            TOrderCollObs.Add(lTemporaryTOrder)
                            lPosition = "2.4"
                            lTemporaryTOrder = Nothing
                        Next
                        lPosition = "2.5"
                        'RULE: TOrderCollObs has to be sorted, otherwise when a new article is added, it will arrive just behind the 'Add article' button.
                        TOrderCollObs = New TOrderCollObsType(TOrderCollObs.OrderBy(Function(order) order.CreationDate))
                        lPosition = "2.6"
                    End If
                End If
            End If

        Catch ex As Exception
            ' TLog is overwritten on each failure while TLogCollObs keeps every entry. The GUID
            ' identifies this catch block, and FriendlyCode records the code reached before the
            ' exception.
            TLog = New TLogType()
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{3D69B90C-7015-4CE5-9304-2917CEE79A06}")
            TLog.FriendlyCode = lReturnCode
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition
            TLogCollObs.Add(TLog)
            lReturnCode = -1
        Finally
            ' Restores the default cursor on every path, including a failed validation and an
            ' exception.
            Mouse.OverrideCursor = Nothing
        End Try

        lReturn = lReturnCode
        Return lReturn
    End Function

    ''' <summary>
    ''' Loads the company's orders that carry a given WACS reference. A blank reference only shows a
    ''' status message and returns 0 with the previous list untouched; a nonzero service code leaves
    ''' the list empty and still returns 0.
    ''' </summary>
    Public Function RefreshOrderCollObsByWACSReference() As Short
        Dim lReturn As Short
        Dim lPosition As String = "?.?"
        Dim lReturnCode As Short
        Dim lTemporaryTOrder As TOrderType
        Dim lOrderCollStruct As TORDORDERCollStruct
        Dim lPrpvaStruct As TPRPPRPVAStruct
        Dim lPrpvaObject As TPRPPrpvaExt

        Try
            Mouse.OverrideCursor = Cursors.Wait
            If Not String.IsNullOrWhiteSpace(OrderOverViewFilterByWACSReference) Then
                lPosition = "1.0"
                TOrderCollObs = New TOrderCollObsType()

                ' The reference is wrapped in TPRPPrpvaExt with DataType "String". Its fldValue
                ' and fldLongValue are then read back through the base type and copied into the
                ' struct sent as the search value.
                lPrpvaObject = New TPRPPrpvaExt()
                lPrpvaObject.DataType = "String"
                lPrpvaObject.ValueObject = OrderOverViewFilterByWACSReference

                lPrpvaStruct = New TPRPPRPVAStruct()
                lPrpvaStruct.TGLBReturn = New TGLBReturnStruct()
                lPrpvaStruct.FldValue = DirectCast(lPrpvaObject, LyPRP_TYPES.BASE.TPRPPRPVABase).fldValue
                lPrpvaStruct.FldLongValue = DirectCast(lPrpvaObject, LyPRP_TYPES.BASE.TPRPPRPVABase).fldLongValue
                lPrpvaStruct.FldPRPPR_ID = 300007

                lPosition = "1.1"
                ' The search is scoped to the current company by the "RELCOMPA" and "CompaId" pair
                ' together with TRELCompa.fldId.
                lOrderCollStruct = Thrift03Client.ORD00_GetOrdersByTPRPPRPVAStruct($"{TRELCompa.fldRELUid}|{Convert.ToInt32(OverruleHidePrices)}", "RELCOMPA", "CompaId", TRELCompa.fldId, lPrpvaStruct)

                If lOrderCollStruct.TGLBReturn.ReturnCode = 0 Then
                    If lOrderCollStruct.TORDORDERStructColl.Count > 0 Then
                        lPosition = "2.0"
                        For Each lOrderStruct As TORDORDERStruct In lOrderCollStruct.TORDORDERStructColl
                            lPosition = "2.1"
                            lTemporaryTOrder = New TOrderType()

                            lTemporaryTOrder.Reference = lOrderStruct.FldTag
                            lTemporaryTOrder.OrderId = lOrderStruct.FldOrderId
                            lTemporaryTOrder.OrderStatus = CType(lOrderStruct.FldTBL_ORDSTATE, TORDOrderStateEnum)
                            lTemporaryTOrder.CreationDate = Date.FromOADate(lOrderStruct.FldCreatedDt)
                            lTemporaryTOrder.SalesCategoryId = lOrderStruct.FldCategoryId
                            lTemporaryTOrder.Currency = lOrderStruct.FldCurrencyCd
                            ' Each order is stamped with the searched reference; the date and
                            ' article-name refreshes leave this field unset.
                            lTemporaryTOrder.WACSReference = OrderOverViewFilterByWACSReference

                            lPosition = "2.2"
                            TOrderCollObs.Add(lTemporaryTOrder)
                            lPosition = "2.3"
                            lTemporaryTOrder = Nothing
                        Next
                        lPosition = "2.4"
                        'RULE: TOrderCollObs has to be sorted, otherwise when a new article is added, it will arrive just behind the 'Add article' button.
                        TOrderCollObs = New TOrderCollObsType(TOrderCollObs.OrderBy(Function(order) order.CreationDate))
                        lPosition = "2.5"
                    End If
                End If
            Else
                ' Shown for three seconds, unlike the date validation message, which passes 0.0.
                UpdateStatusBarMessage(My.Resources.Resources.WACSReference_can_not_be_empty, TStatusBarMessageTypeEnum.Validation, 3.0)
            End If

        Catch ex As Exception
            TLog = New TLogType()
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{8BA604E1-AD7B-4157-9AE9-95B391986507}")
            TLog.FriendlyCode = lReturnCode
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition
            TLogCollObs.Add(TLog)
            lReturnCode = -1
        Finally
            Mouse.OverrideCursor = Nothing
        End Try

        lReturn = lReturnCode
        Return lReturn
    End Function

    ''' <summary>
    ''' Loads the company's orders that contain an article, built from the typed name and the
    ''' selected brand. Unlike the other two refresh methods, the service's return code becomes the
    ''' method's result.
    ''' </summary>
    Public Function RefreshOrderCollObsByArticleName() As Short
        Dim lReturn As Short
        Dim lPosition As String = "?.?"
        Dim lReturnCode As Short
        Dim lTemporaryTOrder As TOrderType
        Dim lOrderCollStruct As TORDORDERCollStruct
        Dim lArticleName As String

        Try
            Mouse.OverrideCursor = Cursors.Wait
            If Not String.IsNullOrWhiteSpace(OrderOverViewFilterByArticleName) AndAlso OrderFilterTBrand IsNot Nothing Then
                lPosition = "1.0"
                TOrderCollObs = New TOrderCollObsType()
                ' Only ASCII letters and digits survive, upper-cased, so " fx-12/3a " becomes
                ' "FX123A". Input with neither leaves an empty string.
                lArticleName = Text.RegularExpressions.Regex.Replace(OrderOverViewFilterByArticleName.Trim(), "[^a-zA-Z0-9]", "").ToUpper()

                If OrderFilterTBrand.fldShortCode.ToUpper = "FI" Then
                    ' PadLeft leaves names of 13 or more characters unchanged. For example,
                    ' "1234A" pads to "000000001234A"; its last char is a letter, so the third
                    ' char is swapped for K, giving "00K000001234A".
                    lArticleName = lArticleName.PadLeft(13, "0"c) 'RULE: FIOREX articlenames shorter than 13 chars are padded with leading 0s.
                    If Not IsNumeric(lArticleName.Last()) Then 'RULE: If the last char is not a number, the third char is replaced with 'K'.
                        lArticleName = lArticleName.Remove(2, 1).Insert(2, "K")
                    End If

                ElseIf OrderFilterTBrand.fldShortCode.ToUpper = "ME" AndAlso IsNumeric(lArticleName.Chars(0)) Then 'Metropolis: rule is that if the first char is numeric it is prefixed with A
                    ' For brand ME a leading digit gets an "A" prefix, so "123" becomes "A123". An
                    ' empty name makes the Chars(0) read above throw, and the catch returns -1.
                    lArticleName = lArticleName.Insert(0, "A")

                ElseIf OrderFilterTBrand.fldShortCode.ToUpper = "IV" AndAlso lArticleName.StartsWith("0") Then
                    ' For brand IV every leading zero is removed: "00123" becomes "123", and "000"
                    ' becomes an empty string.
                    lArticleName = lArticleName.TrimStart("0"c)
                End If

                lPosition = "1.1"
                ' The brand code is prefixed as stored rather than upper-cased, giving for example
                ' "FI-00K000001234A".
                lArticleName = $"{OrderFilterTBrand.fldShortCode}-{lArticleName}"
                lPosition = "1.2"
                lOrderCollStruct = Thrift03Client.ORD00_GetOrdersByCustomerAndArticleName($"{TRELCompa.fldRELUid}|{Convert.ToInt32(OverruleHidePrices)}", "RELCOMPA", "CompaId", TRELCompa.fldId, lArticleName)
                ' A nonzero code skips the mapping and is returned unchanged.
                lReturnCode = lOrderCollStruct.TGLBReturn.ReturnCode

                If lReturnCode = 0 Then
                    lPosition = "2.0"
                    If lOrderCollStruct.TORDORDERStructColl.Count > 0 Then
                        lPosition = "2.1"
                        For Each lOrderStruct As TORDORDERStruct In lOrderCollStruct.TORDORDERStructColl
                            lPosition = "2.2"
                            lTemporaryTOrder = New TOrderType()

                            lTemporaryTOrder.Reference = lOrderStruct.FldTag
                            lTemporaryTOrder.OrderId = lOrderStruct.FldOrderId
                            lTemporaryTOrder.OrderStatus = CType(lOrderStruct.FldTBL_ORDSTATE, TORDOrderStateEnum)
                            lTemporaryTOrder.CreationDate = Date.FromOADate(lOrderStruct.FldCreatedDt)
                            lTemporaryTOrder.SalesCategoryId = lOrderStruct.FldCategoryId
                            lTemporaryTOrder.Currency = lOrderStruct.FldCurrencyCd

                            lPosition = "2.3"
                            TOrderCollObs.Add(lTemporaryTOrder)
                            lPosition = "2.4"
                            lTemporaryTOrder = Nothing
                        Next
                        lPosition = "2.5"
                        'RULE: TOrderCollObs has to be sorted, otherwise when a new article is added, it will arrive just behind the 'Add article' button.
                        TOrderCollObs = New TOrderCollObsType(TOrderCollObs.OrderBy(Function(order) order.CreationDate))
                        lPosition = "2.6"
                    End If
                End If
            Else
                ' Reached when the name is blank or no brand is chosen; the method returns 0 and
                ' keeps the previous list.
                UpdateStatusBarMessage(My.Resources.Resources.Please_fill_in_brand_and_artic, TStatusBarMessageTypeEnum.Validation, 3.0)
            End If

        Catch ex As Exception
            TLog = New TLogType()
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{5E2C7A91-3B4D-4F86-A1C0-7D9E2B64F318}")
            TLog.FriendlyCode = lReturnCode
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition
            TLogCollObs.Add(TLog)
            lReturnCode = -1
        Finally
            Mouse.OverrideCursor = Nothing
        End Try

        lReturn = lReturnCode
        Return lReturn
    End Function

    ''' <summary>
    ''' Loads the lines of the order in TOrder and their handling and shipped quantities. Returns 0
    ''' without any call when TOrder is Nothing, -1 after an exception, and otherwise the last
    ''' service code seen.
    ''' </summary>
    Public Function GetCompleteOrderAndDetailInformation() As Short
        Dim lPosition As String = "?.?"
        Dim lReturnCode As Short
        Dim lOrderCompleteInfoStructExt As New TORDORDERInfoStructExt()
        Dim lTemporaryTOrderLine As TOrderLineType
        Dim lOrderLineStatusStruct As New TORDORDEDCustomerStatusStruct()

        Try
            lPosition = "1.0"
            If TOrder IsNot Nothing Then
                lPosition = "1.1"
                lOrderCompleteInfoStructExt = Thrift03Client.ORD00_GetCompleteOrderAndDetailInformation($"{TRELCompa.fldRELUid}|{Convert.ToInt32(OverruleHidePrices)}", TOrder.SalesCategoryId, TOrder.OrderId)
                lReturnCode = lOrderCompleteInfoStructExt.TGLBReturn.ReturnCode

                ' When the call fails or the order has no lines, TOrder.OrderLines keeps its
                ' earlier contents.
                If lReturnCode = 0 AndAlso lOrderCompleteInfoStructExt.TORDORDEDCollStruct IsNot Nothing AndAlso lOrderCompleteInfoStructExt.TORDORDEDCollStruct.Count > 0 Then
                    lPosition = "1.2"
                    ' A fresh collection replaces the old lines, so repeating the load does not
                    ' duplicate them.
                    TOrder.OrderLines = New TOrderLineCollObsType()

                    For Each lTemporaryTORDORDEDStructExt As TORDORDEDStructExt In lOrderCompleteInfoStructExt.TORDORDEDCollStruct
                        lPosition = "1.3"
                        lTemporaryTOrderLine = New TOrderLineType()

                        lTemporaryTOrderLine.ArticleName = lTemporaryTORDORDEDStructExt.TORDORDEDStruct.FldArticleName
                        ' CShort throws OverflowException above 32767. The catch then returns -1,
                        ' and only the lines before that one have been added.
                        lTemporaryTOrderLine.QuantityOrdered = CShort(lTemporaryTORDORDEDStructExt.TORDORDEDStruct.FldQuantityOrdered)
                        lTemporaryTOrderLine.CalculatedPrice = CDec(lTemporaryTORDORDEDStructExt.TORDORDEDStruct.FldCalcPrice)
                        lTemporaryTOrderLine.GrossPrice = CDec(lTemporaryTORDORDEDStructExt.TORDORDEDStruct.FldGrossPrice)
                        lTemporaryTOrderLine.Discount = CDbl(CDec(lTemporaryTORDORDEDStructExt.TORDORDEDStruct.FldDiscount))
                        lTemporaryTOrderLine.OrderLineId = lTemporaryTORDORDEDStructExt.TORDORDEDStruct.FldOrderLine
                        ' Lines take the order's currency.
                        lTemporaryTOrderLine.Currency = TOrder.Currency

                        ' lReturnCode carries over between lines. After one status call fails,
                        ' later lines skip the lookup and leave QuantityInHandling and
                        ' QuantityShipped unset, yet they are still added, and the failed code is
                        ' returned.
                        If lReturnCode = 0 Then
                            lPosition = "1.4"

                            ' This call sends RELUid alone, without the pipe and price flag used
                            ' by the other calls.
                            lOrderLineStatusStruct = Thrift03Client.ORD00_GetOrderLineStatusForCustomer(TRELCompa.fldRELUid, TOrder.SalesCategoryId, TOrder.OrderId, lTemporaryTOrderLine.OrderLineId)

                            lReturnCode = lOrderLineStatusStruct.TGLBReturn.ReturnCode
                            ' A successful status without a TORDORDEDStruct also leaves both
                            ' quantities unset.
                            If lReturnCode = 0 AndAlso lOrderLineStatusStruct.TORDORDEDStruct IsNot Nothing Then
                                lPosition = "1.5"
                                lTemporaryTOrderLine.QuantityInHandling = CDec(lOrderLineStatusStruct.QuantityInHandling)
                                lTemporaryTOrderLine.QuantityShipped = CDec(lOrderLineStatusStruct.QuantityShipped)
                            End If
                        End If

                        lPosition = "1.6"
                        ' Each line is added whether or not its status lookup succeeded.
                        TOrder.OrderLines.Add(lTemporaryTOrderLine)
                        lPosition = "1.7"
                    Next
                End If
            End If

        Catch ex As Exception
            TLog = New TLogType()
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{F1D399AA-5C30-48FB-B468-E0E5234E2DE2}")
            TLog.FriendlyCode = lReturnCode
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition
            TLogCollObs.Add(TLog)
            lReturnCode = -1
        End Try

        Return lReturnCode
    End Function

End Class
