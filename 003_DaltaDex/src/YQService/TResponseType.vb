Imports System.Xml.Serialization

Namespace YQService

    ''' <summary>
    ''' The XML text that QueryDataLogin returns in Body.return, read with XmlSerializer. Each
    ''' command answers in its own section (for example &lt;response&gt;&lt;ListUnits&gt;&lt;row .../&gt;
    ''' &lt;/ListUnits&gt;&lt;/response&gt;); sections not asked for stay Nothing.
    ''' </summary>
    <XmlRoot("response")>
    Public Class TResponseType

        <XmlElement("FindVehicle")>
        Public Property TFindVehicle As TResponseSectionType

        <XmlElement("ListCategories")>
        Public Property TListCategories As TResponseSectionType

        <XmlElement("ListUnits")>
        Public Property TListUnits As TResponseSectionType

        <XmlElement("ListDetailsByUnit")>
        Public Property TListDetailsByUnit As TResponseSectionType

        <XmlElement("ListImageMapByUnit")>
        Public Property TListImageMapByUnit As TResponseSectionType

    End Class

    ''' <summary>
    ''' One section of a reply: its rows.
    ''' </summary>
    Public Class TResponseSectionType

        Private pvTRowCollObs As New TRowCollObsType

        <XmlElement("row")>
        Public Property TRowCollObs As TRowCollObsType
            Get
                Return pvTRowCollObs
            End Get
            Set(value As TRowCollObsType)
                pvTRowCollObs = value
            End Set
        End Property

        ''' <summary>
        ''' The first row, as FindVehicle answers with the vehicle found; Nothing when there is none.
        ''' </summary>
        <XmlIgnore>
        Public ReadOnly Property TRow As TRowType
            Get
                Return pvTRowCollObs.FirstOrDefault()
            End Get
        End Property

    End Class

End Namespace
