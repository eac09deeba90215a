' Bindable model of a pricelist entry with brand, registration time, endpoint, endpoint Id,
' password, file copy settings and version, and each setter raises a change notice named after its
' property. XmlIgnore marks keep the registration time, endpoint text, password and file copy
' settings out of XML produced by XmlSerializer. Among these properties, only brand, endpoint Id
' and version travel in that form.
Imports LyGLB_TYPES
Imports LyBAS_TYPES.TYPES

Imports System.Xml.Serialization

Namespace TYPES
''' <summary>
''' 'TINVPricelistType' type
''' </summary>
Public Class TINVPricelistType
    Inherits GLBTypeBase

    Private pvflxBrand As String
    Private pvFlxDateTimeReg As DateTime
    Private pvflxEndpoint As String
    Private pvflxEndpointId As Int64
    Private pvflxPassWord As String
    Private pvflxTBASFileCopyType As TBASFileCopyType
    Private pvflxVersion As String

    ''' <summary>
    ''' Setters raise the notice on every assignment, even of an equal value. The string passed
    ''' matches the property name, so renaming a property means changing that string too.
    ''' </summary>
    Public Property flxBrand() As String
        Get
            Return pvflxBrand
        End Get
        Set(value As String)
            pvflxBrand = value
            NotifyPropertyChanged("flxBrand")
        End Set
    End Property

    <XmlIgnore()>
    Public Property FlxDateTimeReg() As DateTime
        Get
            Return pvFlxDateTimeReg
        End Get
        Set(value As DateTime)
            pvFlxDateTimeReg = value
            NotifyPropertyChanged("FlxDateTimeReg")
        End Set
    End Property

    <XmlIgnore()>
    Public Property flxEndpoint() As String
        Get
            Return pvflxEndpoint
        End Get
        Set(value As String)
            pvflxEndpoint = value
            NotifyPropertyChanged("flxEndpoint")
        End Set
    End Property

    Public Property flxEndpointId() As Int64
        Get
            Return pvflxEndpointId
        End Get
        Set(value As Int64)
            pvflxEndpointId = value
            NotifyPropertyChanged("flxEndpointId")
        End Set
    End Property
    ''' <summary>
    ''' Excluded from XML serialization, so a password set here never appears in XmlSerializer
    ''' output and is not restored by deserialization.
    ''' </summary>
    <XmlIgnore()>
    Public Property flxPassWord() As String
        Get
            Return pvflxPassWord
        End Get
        Set(value As String)
            pvflxPassWord = value
            NotifyPropertyChanged("flxPassWord")
        End Set
    End Property
    <XmlIgnore()>
    Public Property flxTBASFileCopyType() As TBASFileCopyType
        Get
            Return pvflxTBASFileCopyType
        End Get
        Set(value As TBASFileCopyType)
            pvflxTBASFileCopyType = value
            NotifyPropertyChanged("flxTBASFileCopyType")
        End Set
    End Property

    Public Property flxVersion() As String
        Get
            Return pvflxVersion
        End Get
        Set(value As String)
            pvflxVersion = value
            NotifyPropertyChanged("flxVersion")
        End Set
    End Property

    ''' <summary>
    ''' Blanks the strings, sets the date to DateTime.MinValue and the Id to 0 through Nothing, and
    ''' gives a new file copy object.
    ''' </summary>
    Public Overrides Sub Clear()
        flxBrand = String.Empty
        FlxDateTimeReg = DateTime.MinValue
        flxEndpoint = String.Empty
        flxEndpointId = Nothing
        flxPassWord = String.Empty
        flxTBASFileCopyType = New TBASFileCopyType
        flxVersion = string.Empty
    End Sub

End Class
End Namespace
