Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace YQService

    ''' <summary>
    ''' One row of a reply: a vehicle (FindVehicle), a category, a unit, a part of a unit or a marker
    ''' on the unit's picture (ListImageMapByUnit: OEM and the corners X1/Y1, X2/Y2 in picture pixels).
    ''' Values come from the row's XML attributes; the part attributes come as &lt;attribute&gt;
    ''' children. TRowCollObs and TRowCollObsSubCategories are filled by the program.
    ''' </summary>
    Public Class TRowType
        Implements INotifyPropertyChanged

        ''' <summary>
        ''' Every setter below raises this event through NotifyPropertyChanged, passing its own
        ''' property name, so views bound to a row refresh when a value is set.
        ''' </summary>
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        Private pvCatalog As String
        Private pvVehicleId As String
        ''' <summary>
        ''' Kept exactly as the reply gave it. Nothing here reads or alters it.
        ''' </summary>
        Private pvSsd As String
        Private pvCategoryId As String
        ''' <summary>
        ''' The parent is held as text, so a check for a top-level category compares strings: "0"
        ''' and "00" are not equal.
        ''' </summary>
        Private pvParentCategoryId As String
        Private pvUnitId As String
        Private pvName As String
        Private pvOEM As String
        Private pvNote As String
        Private pvBrand As String
        Private pvImageUrl As String
        ''' <summary>
        ''' The four corners default to 0 when a row has no x1/y1/x2/y2 attributes, as category,
        ''' unit and part rows do. XmlSerializer reads them as integers, so a non-integer value in
        ''' the XML makes reading the reply fail.
        ''' </summary>
        Private pvX1 As Integer
        Private pvY1 As Integer
        Private pvX2 As Integer
        Private pvY2 As Integer
        ''' <summary>
        ''' Starts as an empty collection, so a row without &lt;attribute&gt; children, or one built
        ''' in code, still gives an empty list rather than Nothing.
        ''' </summary>
        Private pvTAttributeCollObs As New ObservableCollection(Of TAttributeType)
        ''' <summary>
        ''' Neither list is created here or by XmlSerializer, because both properties are XmlIgnore.
        ''' They stay Nothing until the program assigns them, so readers must check for Nothing.
        ''' </summary>
        Private pvTRowCollObs As TRowCollObsType
        Private pvTRowCollObsSubCategories As TRowCollObsType

        ''' <summary>
        ''' The catalogue code the vehicle belongs to.
        ''' </summary>
        <XmlAttribute("catalog")>
        Public Property Catalog As String
            Get
                Return pvCatalog
            End Get
            Set(value As String)
                pvCatalog = value
                ' The event is raised on every set, even when the new value equals the old one.
                NotifyPropertyChanged("Catalog")
            End Set
        End Property

        <XmlAttribute("vehicleid")>
        Public Property VehicleId As String
            Get
                Return pvVehicleId
            End Get
            Set(value As String)
                pvVehicleId = value
                NotifyPropertyChanged("VehicleId")
            End Set
        End Property

        ''' <summary>
        ''' The session data that the next query about this row sends back.
        ''' </summary>
        <XmlAttribute("ssd")>
        Public Property Ssd As String
            Get
                Return pvSsd
            End Get
            Set(value As String)
                ' Replacing Ssd changes what a later query sent from this row carries. Nothing
                ' here checks its form or whether it is empty.
                pvSsd = value
                NotifyPropertyChanged("Ssd")
            End Set
        End Property

        <XmlAttribute("categoryid")>
        Public Property CategoryId As String
            Get
                Return pvCategoryId
            End Get
            Set(value As String)
                pvCategoryId = value
                NotifyPropertyChanged("CategoryId")
            End Set
        End Property

        ''' <summary>
        ''' Empty or "0" for a top-level category.
        ''' </summary>
        <XmlAttribute("parentcategoryid")>
        Public Property ParentCategoryId As String
            Get
                Return pvParentCategoryId
            End Get
            Set(value As String)
                ' No check is made here: Nothing, empty text and "0" are all stored as given.
                pvParentCategoryId = value
                NotifyPropertyChanged("ParentCategoryId")
            End Set
        End Property

        <XmlAttribute("unitid")>
        Public Property UnitId As String
            Get
                Return pvUnitId
            End Get
            Set(value As String)
                pvUnitId = value
                NotifyPropertyChanged("UnitId")
            End Set
        End Property

        <XmlAttribute("name")>
        Public Property Name As String
            Get
                Return pvName
            End Get
            Set(value As String)
                pvName = value
                NotifyPropertyChanged("Name")
            End Set
        End Property

        ''' <summary>
        ''' The part number; ListDetailCollObsByUnit also sets it from the GM_PART_NUMBER attribute.
        ''' </summary>
        <XmlAttribute("oem")>
        Public Property OEM As String
            Get
                Return pvOEM
            End Get
            Set(value As String)
                ' A later assignment by the program replaces the XML value and raises the event
                ' again, so bound views show the newer number.
                pvOEM = value
                NotifyPropertyChanged("OEM")
            End Set
        End Property

        <XmlAttribute("note")>
        Public Property Note As String
            Get
                Return pvNote
            End Get
            Set(value As String)
                pvNote = value
                NotifyPropertyChanged("Note")
            End Set
        End Property

        <XmlAttribute("brand")>
        Public Property Brand As String
            Get
                Return pvBrand
            End Get
            Set(value As String)
                pvBrand = value
                NotifyPropertyChanged("Brand")
            End Set
        End Property

        ''' <summary>
        ''' The picture of a unit, which the image-map rows mark.
        ''' </summary>
        <XmlAttribute("imageurl")>
        Public Property ImageUrl As String
            Get
                Return pvImageUrl
            End Get
            Set(value As String)
                pvImageUrl = value
                NotifyPropertyChanged("ImageUrl")
            End Set
        End Property

        ''' <summary>
        ''' For example, x1="10" y1="20" x2="60" y2="45" marks a box 50 pixels wide (60 − 10) and 25
        ''' pixels high (45 − 20) on the unit's picture. No check keeps X1 below X2 or Y1 below Y2.
        ''' </summary>
        <XmlAttribute("x1")>
        Public Property X1 As Integer
            Get
                Return pvX1
            End Get
            Set(value As Integer)
                pvX1 = value
                NotifyPropertyChanged("X1")
            End Set
        End Property

        <XmlAttribute("y1")>
        Public Property Y1 As Integer
            Get
                Return pvY1
            End Get
            Set(value As Integer)
                pvY1 = value
                NotifyPropertyChanged("Y1")
            End Set
        End Property

        <XmlAttribute("x2")>
        Public Property X2 As Integer
            Get
                Return pvX2
            End Get
            Set(value As Integer)
                pvX2 = value
                NotifyPropertyChanged("X2")
            End Set
        End Property

        <XmlAttribute("y2")>
        Public Property Y2 As Integer
            Get
                Return pvY2
            End Get
            Set(value As Integer)
                pvY2 = value
                NotifyPropertyChanged("Y2")
            End Set
        End Property

        ''' <summary>
        ''' XmlElement on a collection maps each &lt;attribute&gt; child straight into the list,
        ''' with no wrapping element.
        ''' </summary>
        <XmlElement("attribute")>
        Public Property TAttributeCollObs As ObservableCollection(Of TAttributeType)
            Get
                Return pvTAttributeCollObs
            End Get
            Set(value As ObservableCollection(Of TAttributeType))
                ' The event fires only when the whole collection is replaced. Adding or removing
                ' attributes raises only the collection's own CollectionChanged.
                pvTAttributeCollObs = value
                NotifyPropertyChanged("TAttributeCollObs")
            End Set
        End Property

        ''' <summary>
        ''' The units of a category, or the parts of a unit.
        ''' </summary>
        <XmlIgnore>
        Public Property TRowCollObs As TRowCollObsType
            Get
                Return pvTRowCollObs
            End Get
            Set(value As TRowCollObsType)
                ' Assigning replaces the whole list. Views bound to the old list stop seeing its
                ' changes once the event has moved them to the new one.
                pvTRowCollObs = value
                NotifyPropertyChanged("TRowCollObs")
            End Set
        End Property

        <XmlIgnore>
        Public Property TRowCollObsSubCategories As TRowCollObsType
            Get
                Return pvTRowCollObsSubCategories
            End Get
            Set(value As TRowCollObsType)
                ' Separate from TRowCollObs, so a category row can hold both its sub-categories
                ' and its units at once.
                pvTRowCollObsSubCategories = value
                NotifyPropertyChanged("TRowCollObsSubCategories")
            End Set
        End Property

        ''' <summary>
        ''' Public, so other code can raise a change for any name. The name is not checked, so a
        ''' misspelt name announces a property that does not exist.
        ''' </summary>
        Public Sub NotifyPropertyChanged(pPropertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(pPropertyName))
        End Sub

    End Class

End Namespace
