Imports System.Xml.Serialization

Namespace YQService

    ''' <summary>
    ''' One key/value attribute of a reply row (&lt;attribute key="..." value="..."/&gt;).
    ''' </summary>
    Public Class TAttributeType

        <XmlAttribute("key")>
        Public Property Key As String

        <XmlAttribute("value")>
        Public Property Value As String

    End Class

End Namespace
