''' <summary>
''' Codes the back end returns for the supplier stock calls (PBLMainExt.SupplierStock).
''' </summary>
Public Class GlobalConstants

    ''' <summary>
    ''' Result of a request sent to an outside party (TGLBReturnStruct.ReturnCode).
    ''' </summary>
    Public Enum PBL00_DialogState
        DialogStateGenericSuccess = 0
        DialogStateGenericError = 1
        DialogStateAborted = 2
        DialogStateFired = 3
    End Enum

    ''' <summary>
    ''' State of one supplier stock request (TEIFStockIdentifierStruct.TEIFStockCallState).
    ''' </summary>
    Public Enum PBL00_EIFStockCallState
        EIFStockCallStateRequesting = 0
        EIFStockCallStateFinished = 2
        EIFStockCallStateRequestError = 9
    End Enum

End Class
