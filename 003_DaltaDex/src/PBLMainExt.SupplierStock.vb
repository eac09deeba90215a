' Runs a two-stage supplier stock lookup. The first stage sends queued article codes to the Thrift
' client in batches of 25 and records each returned transaction id with its send time. The second
' stage polls those transactions and writes the supplier quantities into the shopping cart items
' and their alternatives. RequestSupplierStockArticleCollObs is the queue the first stage empties,
' and ActiveStockRequestDict links the stages: the first stage adds entries and the second reads
' and removes them. Each blocking client call is wrapped in Task.Run and awaited. Both loops log
' exceptions to TLogCollObs, return -1, and in Finally start their process object again if it is
' not enabled.
Imports System.Collections.ObjectModel
Imports System.Net
Imports System.Reflection
Imports System.Runtime.Serialization.Json
Imports LyREL_TYPES.TYPES
Imports LyRES_WS.RES
Imports Telerik.Windows.Controls.Export
Imports Telerik.Windows.Data
Imports Telerik.Windows.Documents.Model
Imports TRF03_PriceComputerWrap


Imports Microsoft.Web.WebView2.Core

Partial Public Class PBLMainExt
    Inherits PBLMainBase

    ''' <summary>
    ''' Sends the queue in passes of up to 25 codes until the queue is empty or a reply stops the
    ''' loop. For example, 60 queued codes with successful replies go out as 25, 25 and 10 across
    ''' three passes.
    ''' </summary>
    Private Async Function BeginRequestSupplierStock() As Task(Of Short)

        Dim lLogPrefix As String = "?.?"
        ' Only the Catch block changes lResult, so the FriendlyCode logged there is 0 and the
        ' method returns either 0 or -1.
        Dim lResult As Short = 0

        Try
            ' 1.0
            lLogPrefix = "1.0"

            ' 1.1
            lLogPrefix = "1.1"

            ' 1.2
            lLogPrefix = "1.2"

            Dim lContinue As Boolean = True
            Do
                ' 2.0
                lLogPrefix = "2.0"

                ' Take(25) is copied into a new collection, so the Remove calls below change the
                ' queue while the loop enumerates the copy, not the queue itself.
                Dim lItemsToRequest = New ObservableCollection(Of String)(RequestSupplierStockArticleCollObs.Take(25))

                ' With an empty queue no request is sent, and the check after the Select ends the
                ' loop.
                If lItemsToRequest.Count > 0 Then

                    Dim lTGLBReturnStruct = New TGLBReturnStruct()

                    lTGLBReturnStruct = Await EIF00_RequestStockByArticleName_V0(lItemsToRequest)

                    ' Any other return code ends the loop as well, and that batch stays at
                    ' the head of the queue for the next run.
                    Select Case CType(lTGLBReturnStruct.ReturnCode, GlobalConstants.PBL00_DialogState)

                        Case GlobalConstants.PBL00_DialogState.DialogStateGenericSuccess
                            ' Message must hold a Guid string. Guid.Parse throws otherwise, and so
                            ' does Add below if the key already exists. Either exception goes to
                            ' the Catch before the codes are removed, so the batch stays queued.
                            Dim lTransactionGuid As Guid = Guid.Parse(lTGLBReturnStruct.Message)

                            ' The key is the Guid's ToString form, which is the form
                            ' BeginGetStockResults later passes back to the client.
                            ActiveStockRequestDict.Add(lTransactionGuid.ToString(), Now)

                            ' remove from list
                            For Each lArticle As String In lItemsToRequest
                                ' Remove deletes one occurrence per call, so a code that appears
                                ' twice in the batch is removed twice.
                                RequestSupplierStockArticleCollObs.Remove(lArticle)
                            Next

                        ' Nothing is removed and the loop stops, so the next run takes the
                        ' same first 25 codes again.
                        Case GlobalConstants.PBL00_DialogState.DialogStateGenericError
                            lContinue = False

                        Case GlobalConstants.PBL00_DialogState.DialogStateAborted
                            lContinue = False

                        ' The batch leaves the queue but no transaction is recorded, so these
                        ' codes are never polled, and the loop moves on to the next batch.
                        Case GlobalConstants.PBL00_DialogState.DialogStateFired
                            For Each lArticle As String In lItemsToRequest
                                RequestSupplierStockArticleCollObs.Remove(lArticle)
                            Next

                        Case Else
                            lContinue = False

                    End Select
                End If

                ' This check is what normally ends the loop once every batch has been taken.
                If RequestSupplierStockArticleCollObs.Count = 0 Then
                    lContinue = False
                End If
            Loop Until lContinue = False

        Catch ex As Exception

            TLog = New TLogType
            TLog.Executable = Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = MethodInfo.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{97FF0ACF-EA74-4E64-ABF4-B48F8543AE6F}")
            TLog.FriendlyCode = lResult
            TLog.Message = "Exception occurred"
            TLog.Position = lLogPrefix
            TLogCollObs.Add(TLog)

            lResult = -1

        Finally
            ' Start is called only when the process is not enabled, so it runs again after every
            ' pass, whether the loop ended normally or through an exception.
            If Not RequestSupplierStockProcess.IsEnabled Then
                RequestSupplierStockProcess.Start()
            End If

        End Try

        Return lResult

    End Function


    ''' <summary>
    ''' Runs the blocking client call on the thread pool with the company uid and a List copy of the
    ''' codes. An exception from the client surfaces at the caller's Await and lands in its Catch
    ''' block.
    ''' </summary>
    Private Async Function EIF00_RequestStockByArticleName_V0(pArticleCollObs As ObservableCollection(Of String)) As Task(Of TGLBReturnStruct)

        Dim lTGLBReturnStruct As New TGLBReturnStruct

        Await Task.Run(
            Sub()
                lTGLBReturnStruct = Thrift03Client.EIF00_RequestStockByArticleName_V0(Me.TRELCompa.fldRELUid, pArticleCollObs.ToList())
            End Sub)

        Return lTGLBReturnStruct

    End Function

    ''' <summary>
    ''' Polls active transactions one at a time until ActiveStockRequestDict is empty. A successful
    ''' reply updates matching cart articles and alternatives, and the transaction is then removed
    ''' or kept depending on its states and age. The method returns the last ReturnCode, or -1 after
    ''' an exception.
    ''' </summary>
    Private Async Function BeginGetStockResults() As Task(Of Short)

        Dim lLogPrefix As String = "?.?"
        Dim lResult As Short = 0
        ' If an exception occurs before the first request, lStartTime keeps its default value and
        ' is logged as 00:00:00.000.
        Dim lStartTime As DateTime

        Try
            ' 1.0
            lLogPrefix = "1.0"

            Dim lArticleCodeCollObs As New ObservableCollection(Of String)

            ' 1.1
            lLogPrefix = "1.1"

            ' 1.2
            lLogPrefix = "1.2"

            Dim lContinue As Boolean = True
            Do
                ' 2.0
                lLogPrefix = "2.0"

                ' 2.1
                lLogPrefix = "2.1"

                ' The predicate accepts every entry, so this takes whichever pair enumerates
                ' first. On an empty dictionary the default pair has a Key of Nothing, and the
                ' Else branch ends the loop.
                Dim lTransactionKvp = ActiveStockRequestDict.FirstOrDefault(Function(item) True)

                If lTransactionKvp.Key IsNot Nothing Then

                    Dim lRqstUid As String = lTransactionKvp.Key
                    Dim lRqstTime As DateTime = lTransactionKvp.Value

                    Dim lEIFStockResult As New TEIFStockResultStruct

                    ' get all the requested stockchecks
                    lStartTime = DateTime.Now

                    lEIFStockResult = Await EIF00_GetStockResultByRequestUid_V0(lRqstUid)

                    ' The Short ReturnCode is kept in lResult, so both the return value and the
                    ' FriendlyCode logged on an exception reflect the last reply.
                    lResult = lEIFStockResult.TGLBReturnStruct.ReturnCode

                    Select Case lResult
                        Case GlobalConstants.PBL00_DialogState.DialogStateGenericSuccess

                            ' remove the key from the list
                            lArticleCodeCollObs.Add(lRqstUid)

                            ' 2.2
                            lLogPrefix = "2.2"

                            ' The transaction is kept only if some identifier is in a state other
                            ' than 2 or 9, or if the reply holds no identifiers at all.
                            Dim lRemoveKey As Boolean = True

                            If lEIFStockResult.TEIFStockIdentifierStructColl.Count > 0 Then

                                For Each lEIFStockIdentifier In lEIFStockResult.TEIFStockIdentifierStructColl

                                    ' 2.1
                                    lLogPrefix = "2.1"

                                    ' check the state for 2 and 9
                                    If lEIFStockIdentifier.TEIFStockCallState <> 2 _
                                    AndAlso lEIFStockIdentifier.TEIFStockCallState <> 9 Then

                                        ' 2.2
                                        lLogPrefix = "2.2"

                                        lRemoveKey = False
                                    End If

                                Next
                            Else
                                lRemoveKey = False
                            End If

                            ' Each item of every cart is matched by TArticle.Name against
                            ' TStockRequestIdentifier. Items that this transaction did not ask for
                            ' are left unchanged.
                            For Each lShoppingCartItem In TShoppingCartCollObs

                                ' 3.0
                                lLogPrefix = "3.0"

                                For Each lCartItemItem As TShoppingCartItemType In lShoppingCartItem.TShoppingCartItemCollObs

                                    ' 3.1
                                    lLogPrefix = "3.1"

                                    Dim lEIFStockIdentifier = lEIFStockResult.TEIFStockIdentifierStructColl.FirstOrDefault(Function(item) item.TStockRequestIdentifier = lCartItemItem.TArticle.Name)

                                    If lEIFStockIdentifier IsNot Nothing Then

                                        ' Resetting the quantity before summing keeps repeated
                                        ' polls of the same transaction from adding the quantities
                                        ' twice.
                                        lCartItemItem.TArticle.QuantitySupplierStock = 0

                                        ' 3.2
                                        lLogPrefix = "3.2"

                                        Select Case lEIFStockIdentifier.TEIFStockCallState

                                            Case GlobalConstants.PBL00_EIFStockCallState.EIFStockCallStateRequesting, GlobalConstants.PBL00_EIFStockCallState.EIFStockCallStateFinished

                                                ' 3.3
                                                lLogPrefix = "3.3"

                                                ' An item is flagged as checked only when at least
                                                ' one stock entry came back. In Requesting or
                                                ' Finished with no entries, the flag keeps its
                                                ' earlier value.
                                                If lEIFStockIdentifier.TEIFStockInfoStructColl IsNot Nothing AndAlso lEIFStockIdentifier.TEIFStockInfoStructColl.Count > 0 Then

                                                    ' 3.4
                                                    lLogPrefix = "3.4"

                                                    For Each lStockinfo In lEIFStockIdentifier.TEIFStockInfoStructColl

                                                        ' 3.5
                                                        lLogPrefix = "3.5"

                                                        lCartItemItem.TArticle.QuantitySupplierStock += lStockinfo.QuantityInStock
                                                    Next
                                                    lCartItemItem.TArticle.StockCheckedWithSupplier = True
                                                End If

                                            Case GlobalConstants.PBL00_EIFStockCallState.EIFStockCallStateRequestError
                                                ' 3.10
                                                lLogPrefix = "3.10"

                                                ' A request error clears the flag while the quantity
                                                ' stays at the 0 set above.
                                                lCartItemItem.TArticle.StockCheckedWithSupplier = False

                                        End Select

                                        ' The delivery time is cleared only when the supplier
                                        ' answered and all three stocks are zero, for example
                                        ' local 0, central 0 and supplier entries summing to 0.
                                        If lCartItemItem.TArticle.StockCheckedWithSupplier AndAlso
                                            lCartItemItem.TArticle.QuantityLocalStock = 0 AndAlso
                                            lCartItemItem.TArticle.QuantityCentralStock = 0 AndAlso
                                            lCartItemItem.TArticle.QuantitySupplierStock = 0 Then

                                            ' 3.15
                                            lLogPrefix = "3.15"

                                            lCartItemItem.TArticle.EstimatedDeliveryTime = String.Empty
                                        End If
                                    End If

                                    ' Alter
                                    If lCartItemItem.TArticle.Alters IsNot Nothing Then

                                        ' 4.0
                                        lLogPrefix = "4.0"

                                        ' Alternatives are matched by Name against the same reply
                                        ' and go through the same reset, sum and flag steps as the
                                        ' cart item.
                                        For Each lAlternativeArticle As TArticleType In lCartItemItem.TArticle.Alters

                                            ' 4.1
                                            lLogPrefix = "4.1"

                                            lEIFStockIdentifier = lEIFStockResult.TEIFStockIdentifierStructColl.FirstOrDefault(Function(item) item.TStockRequestIdentifier = lAlternativeArticle.Name)

                                            If lEIFStockIdentifier IsNot Nothing Then

                                                ' 4.2
                                                lLogPrefix = "4.2"

                                                lAlternativeArticle.QuantitySupplierStock = 0

                                                Select Case lEIFStockIdentifier.TEIFStockCallState
                                                    Case GlobalConstants.PBL00_EIFStockCallState.EIFStockCallStateRequesting, GlobalConstants.PBL00_EIFStockCallState.EIFStockCallStateFinished

                                                        ' 4.3
                                                        lLogPrefix = "4.3"

                                                        If lEIFStockIdentifier.TEIFStockInfoStructColl IsNot Nothing AndAlso lEIFStockIdentifier.TEIFStockInfoStructColl.Count > 0 Then

                                                            ' 4.4
                                                            lLogPrefix = "4.4"

                                                            For Each lStockinfo In lEIFStockIdentifier.TEIFStockInfoStructColl

                                                                ' 4.5
                                                                lLogPrefix = "4.5"

                                                                ' Quantities from all stock entries are added
                                                                ' together, as for the cart item. Entries of 3 and 4
                                                                ' give 7.
                                                                lAlternativeArticle.QuantitySupplierStock += lStockinfo.QuantityInStock

                                                            Next
                                                        End If
                                                        ' Unlike the cart item, an alternative is flagged as
                                                        ' checked in Requesting or Finished even when no
                                                        ' stock entries came back.
                                                        lAlternativeArticle.StockCheckedWithSupplier = True

                                                    Case GlobalConstants.PBL00_EIFStockCallState.EIFStockCallStateRequestError
                                                        ' 4.10
                                                        lLogPrefix = "4.10"

                                                        lAlternativeArticle.StockCheckedWithSupplier = False

                                                End Select

                                                If lAlternativeArticle.StockCheckedWithSupplier AndAlso
                                                    lAlternativeArticle.QuantityLocalStock = 0 AndAlso lAlternativeArticle.QuantityCentralStock = 0 AndAlso lAlternativeArticle.QuantitySupplierStock = 0 Then

                                                    ' 4.15
                                                    lLogPrefix = "4.15"

                                                    lAlternativeArticle.EstimatedDeliveryTime = String.Empty
                                                End If
                                            End If
                                        Next

                                        ' Builds a new collection ordered by local, then central,
                                        ' then supplier stock, each descending. Alternatives with
                                        ' local and central stock of (0,5), (2,1) and (2,3) end up
                                        ' ordered (2,3), (2,1), (0,5).
                                        lCartItemItem.TArticle.Alters = New TArticleCollObsType(lCartItemItem.TArticle.Alters.OrderByDescending(Function(lItem) lItem.QuantityLocalStock).ThenByDescending(Function(lItem) lItem.QuantityCentralStock).ThenByDescending(Function(lItem) lItem.QuantitySupplierStock))

                                    End If
                                Next
                            Next

                            ' time exceeded
                            If lTransactionKvp.Value.AddMinutes(5) < Now Then
                                ' 5.0
                                lLogPrefix = "5.0"

                                ' A transaction sent five minutes or more ago is dropped whatever
                                ' its states are. One sent at 10:00:00 and polled at 10:05:01 is
                                ' removed.
                                lRemoveKey = True
                            End If

                            If lRemoveKey Then

                                ' 5.1
                                lLogPrefix = "5.1"

                                ' A kept entry stays in the dictionary, so the next pass may pick
                                ' it again at once. The loop only ends when the dictionary is
                                ' empty or an exception occurs.
                                ActiveStockRequestDict.Remove(lTransactionKvp.Key)
                            End If

                        ' This branch covers every ReturnCode other than the success value.
                        Case Else
                            ' The result of this transaction cannot be fetched, so it is
                            ' dropped instead of being polled again.
                            ActiveStockRequestDict.Remove(lTransactionKvp.Key)

                    End Select
                Else
                    ' 6.0
                    lLogPrefix = "6.0"

                    lContinue = False
                End If

            Loop Until lContinue = False

        Catch lEx As WebException

            ' WebException gets its own log entry with the same fields. The start and end times in
            ' Info bracket the last request sent.
            Dim lEndTime As DateTime = Now

            TLog = New TLogType
            TLog.Executable = Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = MethodInfo.GetCurrentMethod().Name
            TLog.Exception = lEx
            TLog.UniqueLocation = New Guid("{97FF0ACF-EA74-4E64-ABF4-B48F8543AE6F}")
            TLog.FriendlyCode = lResult
            TLog.Message = "Exception occurred"
            TLog.Position = lLogPrefix
            TLog.Info = $"lStartTime:{lStartTime.ToString("HH:mm:ss.fff")}|lEndTime:{lEndTime.ToString("HH:mm:ss.fff")}"
            TLogCollObs.Add(TLog)

            lResult = -1

        Catch ex As Exception

            Dim lEndTime As DateTime = Now

            TLog = New TLogType
            TLog.Executable = Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = MethodInfo.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{97FF0ACF-EA74-4E64-ABF4-B48F8543AE6F}")
            TLog.FriendlyCode = lResult
            TLog.Message = "Exception occurred"
            TLog.Position = lLogPrefix
            TLog.Info = $"lStartTime:{lStartTime.ToString("HH:mm:ss.fff")}|lEndTime:{lEndTime.ToString("HH:mm:ss.fff")}"
            TLogCollObs.Add(TLog)

            lResult = -1

        Finally
            ' The poll process is started again after every run, including runs that ended in an
            ' exception.
            If Not GetStockResultsProcess.IsEnabled Then
                GetStockResultsProcess.Start()
            End If

        End Try

        Return lResult

    End Function

    ''' <summary>
    ''' Fetches one transaction's result on the thread pool. The default struct with empty
    ''' collections is overwritten by whatever the client returns.
    ''' </summary>
    Private Async Function EIF00_GetStockResultByRequestUid_V0(pStockRequestUid As String) As Task(Of TEIFStockResultStruct)

        Dim lEIFStockResult As New TEIFStockResultStruct
        lEIFStockResult.TEIFStockIdentifierStructColl = New List(Of TEIFStockIdentifierStruct)
        lEIFStockResult.TGLBReturnStruct = New TGLBReturnStruct

        Await Task.Run(
            Sub()
                ' Passes the company uid, the transaction key as stored in ActiveStockRequestDict,
                ' and False as the third argument.
                lEIFStockResult = Thrift03Client.EIF00_GetStockResultByRequestUid_V0(Me.TRELCompa.fldRELUid, pStockRequestUid, False)
            End Sub)

        Return lEIFStockResult

    End Function

End Class
