' Declares two collections of shopping carts: a plain Collection subclass and an observable one
' that serializes to XML under the root element ShoppingCarts and can be seeded from a list.
Imports System.Collections.ObjectModel
Imports System.Xml.Serialization

Public Class TShoppingCartCollType
    Inherits Collection(Of TShoppingCartType)
End Class

<Serializable()>
<XmlRoot(ElementName:="ShoppingCarts")>
Public Class TShoppingCartCollObsType
    Inherits ObservableCollection(Of TShoppingCartType)

#Region "Constructor"

    Public Sub New()
    End Sub

    Public Sub New(ByVal pTShoppingCartList As List(Of TShoppingCartType))
        MyBase.New(pTShoppingCartList)
    End Sub

#End Region


End Class
