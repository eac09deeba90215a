Namespace ENUMS

    ''' <summary>
    ''' The content the main window shows.
    ''' </summary>
    Public Enum TContentModusEnum
        Search
        ShoppingCart
        Informex
        YQService
        Batteries
        Documents
        OrderOverview
        PrepareOrder
        PriceLists
    End Enum

    ''' <summary>
    ''' How a cart's articles were searched. The member names go to the server as text.
    ''' </summary>
    Public Enum TSearchMethodEnum
        ArticleName
        VIN
        LicensePlate
        Mmt
        Vehicle
    End Enum

    ''' <summary>
    ''' The kind of message shown in the status bar.
    ''' </summary>
    Public Enum TStatusBarMessageTypeEnum
        Info
        Validation
        Errorr
    End Enum

End Namespace
