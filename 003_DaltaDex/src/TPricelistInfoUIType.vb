' Holds the state of one price-list download for binding to a UI: the endpoint, the file name, a
' return code, a transaction object, and two price-list records, one for the downloaded copy and
' one for the server's copy. Each setter stores its value and raises a property-change notice
' under its own name. flxNewVersionAvailable is computed on read from the two records, so both
' record setters also raise a notice for it.
Option Compare Text

Public Class TPricelistInfoUIType
    Inherits TBaseType

#Region "Public Properties"

    Private pvflxEndpoint As String
    Public Property flxEndpoint() As String
        Get
            flxEndpoint = pvflxEndpoint
        End Get
        Set(ByVal value As String)
            pvflxEndpoint = value
            NotifyPropertyChanged("flxEndpoint")
        End Set
    End Property

    Private pvflxEndpointId As Long
    Public Property flxEndpointId() As Long
        Get
            flxEndpointId = pvflxEndpointId
        End Get
        Set(ByVal value As Long)
            pvflxEndpointId = value
            NotifyPropertyChanged("flxEndpointId")
        End Set
    End Property

    Private pvflxFileName As String
    Public Property flxFileName() As String
        Get
            flxFileName = pvflxFileName
        End Get
        Set(ByVal value As String)
            pvflxFileName = value
            NotifyPropertyChanged("flxFileName")
        End Set
    End Property

    ''' <summary>
    ''' Starts at True and becomes False only when both records exist and their endpoint ids and
    ''' versions match. A missing record on either side therefore reports a new version. Example:
    ''' downloaded (endpoint 3, version 7) against server (3, 7) gives False; a server version of 8
    ''' gives True.
    ''' </summary>
    Public ReadOnly Property flxNewVersionAvailable() As Boolean
        Get
            flxNewVersionAvailable = True
            If flxTINVPricelistDownloaded IsNot Nothing AndAlso flxTINVPricelistServer IsNot Nothing Then
                If flxTINVPricelistDownloaded.flxEndpointId = flxTINVPricelistServer.flxEndpointId AndAlso
                    flxTINVPricelistDownloaded.flxVersion = flxTINVPricelistServer.flxVersion Then
                    flxNewVersionAvailable = False
                End If

            End If
        End Get
    End Property

    Private pvflxReturncode As Int16
    Public Property flxReturncode() As Int16
        Get
            flxReturncode = pvflxReturncode
        End Get
        Set(ByVal value As Int16)
            pvflxReturncode = value
            NotifyPropertyChanged("flxReturncode")
        End Set
    End Property


    Private pvflxTARTTrans As BriteVex.EXT.TARTTransExt
    Public Property flxTARTTrans() As BriteVex.EXT.TARTTransExt
        Get
            flxTARTTrans = pvflxTARTTrans
        End Get
        Set(ByVal value As BriteVex.EXT.TARTTransExt)
            pvflxTARTTrans = value
            NotifyPropertyChanged("flxTARTTrans")
        End Set
    End Property

    Private pvflxTINVPricelistDownloaded As NorriNix.TYPES.TINVPricelistType
    Public Property flxTINVPricelistDownloaded() As NorriNix.TYPES.TINVPricelistType
        Get
            flxTINVPricelistDownloaded = pvflxTINVPricelistDownloaded
        End Get
        Set(ByVal value As NorriNix.TYPES.TINVPricelistType)
            pvflxTINVPricelistDownloaded = value
            NotifyPropertyChanged("flxTINVPricelistDownloaded")
            ' flxNewVersionAvailable has no setter to raise its own notice, so without this a
            ' binding on it would keep showing the old result after a new record is assigned.
            NotifyPropertyChanged("flxNewVersionAvailable")
        End Set
    End Property


    Private pvflxTINVPricelistServer As NorriNix.TYPES.TINVPricelistType
    Public Property flxTINVPricelistServer() As NorriNix.TYPES.TINVPricelistType
        Get
            flxTINVPricelistServer = pvflxTINVPricelistServer
        End Get
        Set(ByVal value As NorriNix.TYPES.TINVPricelistType)
            pvflxTINVPricelistServer = value
            NotifyPropertyChanged("flxTINVPricelistServer")
            NotifyPropertyChanged("flxNewVersionAvailable")
        End Set
    End Property


#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Object properties are replaced with new instances rather than Nothing, so after Clear both
    ''' records exist and flxNewVersionAvailable compares their default ids and versions. Each
    ''' assignment goes through a setter, so every property raises its notice once, and
    ''' flxNewVersionAvailable is raised twice.
    ''' </summary>
    Public Overrides Sub Clear()
        flxEndpoint = String.Empty
        flxEndpointId = 0
        flxFileName = String.Empty
        flxReturncode = 0
        flxTARTTrans = New BriteVex.EXT.TARTTransExt
        flxTINVPricelistDownloaded = New NorriNix.TYPES.TINVPricelistType
        flxTINVPricelistServer = New NorriNix.TYPES.TINVPricelistType
    End Sub

#End Region

End Class
