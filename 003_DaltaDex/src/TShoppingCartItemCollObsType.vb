' Provides a plain collection and an observable collection of shopping-cart items. The observable
' one keeps running counts of items whose article has a zero purchase price or a zero sales price,
' and exposes boolean flags derived from those counts for binding. Its own CollectionChanged
' handler adjusts the counts on each add, remove, replace and reset. Each count setter sets its
' Contains flag, and each Contains setter sets the matching Not flag, with every step raising a
' property change. Change events can be held back with SupressNotification, and ending suppression
' raises one Reset in their place.
Imports System.Xml.Serialization
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized

Public Class TShoppingCartItemCollType
    Inherits Collection(Of TShoppingCartItemType)
End Class

<Serializable()>
Public Class TShoppingCartItemCollObsType
    Inherits ObservableCollection(Of TShoppingCartItemType)

    Public Sub New()
    End Sub

    Public Sub New(ByVal lList As List(Of TShoppingCartItemType))
        MyBase.New(lList)
    End Sub

    Public Sub New(ByVal lCollection As IEnumerable(Of TShoppingCartItemType))
        MyBase.New(lCollection)
    End Sub

    ''' <summary>
    ''' The result is built by adding a clone of each item, so its counts are rebuilt by its own
    ''' CollectionChanged handler rather than copied. The declared return type is the base
    ''' ObservableCollection, so callers need a cast to reach the counts and flags.
    ''' </summary>
    Public Overridable Function DeepClone() As ObservableCollection(Of TShoppingCartItemType)

        Dim RetVal As New TShoppingCartItemCollObsType

        Dim lTShoppingCartItem As TShoppingCartItemType

        For Each lTShoppingCartItem1 As TShoppingCartItemType In Me
            lTShoppingCartItem = New TShoppingCartItemType
            lTShoppingCartItem = lTShoppingCartItem1.DeepClone
            RetVal.Add(lTShoppingCartItem)
        Next
        Return RetVal

    End Function

    ''' <summary>
    ''' Assigning the count also sets ContainsSalesOnDemand to count &gt; 0. For example, going from
    ''' 1 to 0 sets it to False, which in turn sets NotContainsSalesOnDemand to True.
    ''' </summary>
    <XmlIgnoreAttribute>
    Public Property SalesOnDemandCount As Integer
        Get
            SalesOnDemandCount = pvSalesOnDemandCount
        End Get
        Set(value As Integer)
            pvSalesOnDemandCount = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SalesOnDemandCount"))
            If SalesOnDemandCount > 0 Then
                ContainsSalesOnDemand = True
            Else
                ContainsSalesOnDemand = False
            End If
        End Set
    End Property
    <XmlIgnoreAttribute>
    Public Property PurchaseOnDemandCount As Integer
        Get
            PurchaseOnDemandCount = pvPurchaseOnDemandCount
        End Get
        Set(value As Integer)
            pvPurchaseOnDemandCount = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PurchaseOnDemandCount"))
            If PurchaseOnDemandCount > 0 Then
                ContainsPurchaseOnDemand = True
            Else
                ContainsPurchaseOnDemand = False
            End If
        End Set
    End Property

    Private pvSalesOnDemandCount As Integer
    Private pvPurchaseOnDemandCount As Integer

    ''' <summary>
    ''' The setter keeps NotContainsSalesOnDemand as the negation. The Not property has its own
    ''' public setter, so the pair stays consistent only if it is set through this one.
    ''' </summary>
    <XmlIgnoreAttribute>
    Public Property ContainsSalesOnDemand As Boolean
        Get
            ContainsSalesOnDemand = pvContainsSalesOnDemand
        End Get
        Set(value As Boolean)
            pvContainsSalesOnDemand = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ContainsSalesOnDemand"))
            NotContainsSalesOnDemand = Not (ContainsSalesOnDemand)
        End Set
    End Property

    <XmlIgnoreAttribute>
    Public Property NotContainsSalesOnDemand As Boolean
        Get
            NotContainsSalesOnDemand = pvNotContainsSalesOnDemand
        End Get
        Set(value As Boolean)
            pvNotContainsSalesOnDemand = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("NotContainsSalesOnDemand"))
        End Set
    End Property

    ''' <summary>
    ''' Same pairing as the sales flag: setting this also sets NotContainsPurchaseOnDemand to its
    ''' negation.
    ''' </summary>
    <XmlIgnoreAttribute>
    Public Property ContainsPurchaseOnDemand As Boolean
        Get
            ContainsPurchaseOnDemand = pvContainsPurchaseOnDemand
        End Get
        Set(value As Boolean)
            pvContainsPurchaseOnDemand = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ContainsPurchaseOnDemand"))
            NotContainsPurchaseOnDemand = Not (ContainsPurchaseOnDemand)
        End Set
    End Property

    <XmlIgnoreAttribute>
    Public Property NotContainsPurchaseOnDemand As Boolean
        Get
            NotContainsPurchaseOnDemand = pvNotContainsPurchaseOnDemand
        End Get
        Set(value As Boolean)
            pvNotContainsPurchaseOnDemand = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("NotContainsPurchaseOnDemand"))
        End Set
    End Property

    Private pvNotContainsSalesOnDemand As Boolean

    Private pvContainsSalesOnDemand As Boolean

    Private pvContainsPurchaseOnDemand As Boolean

    Private pvNotContainsPurchaseOnDemand As Boolean
    ''' <summary>
    ''' Records that at least one change event was swallowed while suppression was on. Ending
    ''' suppression then raises Reset only if something actually changed.
    ''' </summary>
    Private pvNotificationSupressed As Boolean = False
    Private pvSupressNotification As Boolean = False
    Public Property SupressNotification As Boolean
        Get
            SupressNotification = pvSupressNotification
        End Get
        Set(value As Boolean)
            pvSupressNotification = value
            ' The single Reset stands in for every event swallowed during suppression, and the
            ' handler below reacts to it as well.
            If Not pvSupressNotification AndAlso pvNotificationSupressed Then
                OnCollectionChanged(New NotifyCollectionChangedEventArgs(NotifyCollectionChangedAction.Reset))
                pvNotificationSupressed = False
            End If
        End Set

    End Property

    ''' <summary>
    ''' Prices are read at the moment of the event, so an article whose price changes later is not
    ''' recounted. Example: adding items with sales prices 0, 5 and 0 raises SalesOnDemandCount to 2
    ''' and ContainsSalesOnDemand to True. Removing both zero-priced items brings the count back to
    ''' 0 and the flag to False.
    ''' </summary>
    Private Sub TShoppingCartItemCollObsType_CollectionChanged(sender As Object, e As NotifyCollectionChangedEventArgs) Handles MyBase.CollectionChanged

        Select Case e.Action
            ' A Reset, raised by Clear or when suppression ends, zeroes both counts.
            Case NotifyCollectionChangedAction.Reset

                SalesOnDemandCount = 0
                PurchaseOnDemandCount = 0
            Case NotifyCollectionChangedAction.Add
                For Each lShoppingCartItem As TShoppingCartItemType In e.NewItems
                    ' An article with both prices at zero counts toward both counts.
                    If lShoppingCartItem.TArticle.PurchasePrice = 0 Then
                        PurchaseOnDemandCount += 1
                    End If
                    If lShoppingCartItem.TArticle.SalesPrice = 0 Then
                        SalesOnDemandCount += 1
                    End If
                Next
            ' Reordering items does not change what the collection holds, so the counts stay as
            ' they are.
            Case NotifyCollectionChangedAction.Move

            Case NotifyCollectionChangedAction.Remove
                For Each lShoppingCartItem As TShoppingCartItemType In e.OldItems
                    If lShoppingCartItem.TArticle.PurchasePrice = 0 Then
                        PurchaseOnDemandCount -= 1
                    End If
                    If lShoppingCartItem.TArticle.SalesPrice = 0 Then
                        SalesOnDemandCount -= 1
                    End If
                Next
            ' The outgoing items are subtracted before the incoming ones are added, so replacing a
            ' zero-priced item with another zero-priced item leaves the count unchanged.
            Case NotifyCollectionChangedAction.Replace
                For Each lShoppingCartItem As TShoppingCartItemType In e.OldItems
                    If lShoppingCartItem.TArticle.PurchasePrice = 0 Then
                        PurchaseOnDemandCount -= 1
                    End If
                    If lShoppingCartItem.TArticle.SalesPrice = 0 Then
                        SalesOnDemandCount -= 1
                    End If
                Next
                For Each lShoppingCartItem As TShoppingCartItemType In e.NewItems
                    If lShoppingCartItem.TArticle.PurchasePrice = 0 Then
                        PurchaseOnDemandCount += 1
                    End If
                    If lShoppingCartItem.TArticle.SalesPrice = 0 Then
                        SalesOnDemandCount += 1
                    End If
                Next
        End Select
    End Sub

    ''' <summary>
    ''' While suppressed, the base method is skipped, so the CollectionChanged event is not raised
    ''' and the counting handler above does not run for those changes.
    ''' </summary>
    Protected Overrides Sub OnCollectionChanged(e As NotifyCollectionChangedEventArgs)
        If SupressNotification Then
            pvNotificationSupressed = True
        Else
            MyBase.OnCollectionChanged(e)
        End If
    End Sub
End Class
