''' <summary>
''' Creates a new shopping cart or chooses one of the given carts to activate (the texts are those
''' of ml_resources.WINCreateShoppingCart). Ends with DialogResult True when the user confirmed a
''' name or a cart.
''' </summary>
Public Class TrackShoppingCartWindow

#Region "Fields"
    Private pvTShoppingCartCollObs As TShoppingCartCollObsType
    Private pvTShoppingCart As TShoppingCartType
    Private pvShoppingCartReference As String = String.Empty
    Private pvIsActivateNewShoppingCart As Boolean
    Private pvIsActivateExistingShoppingCart As Boolean
#End Region

#Region "Properties"
    ''' <summary>
    ''' The carts the user can choose from.
    ''' </summary>
    Public Property TShoppingCartCollObs As TShoppingCartCollObsType
        Get
            Return pvTShoppingCartCollObs
        End Get
        Set(value As TShoppingCartCollObsType)
            pvTShoppingCartCollObs = value
            ListViewShoppingCarts.ItemsSource = value
        End Set
    End Property

    ''' <summary>
    ''' The existing cart chosen.
    ''' </summary>
    Public ReadOnly Property TShoppingCart As TShoppingCartType
        Get
            Return pvTShoppingCart
        End Get
    End Property

    ''' <summary>
    ''' The reference (name) of the new cart, trimmed.
    ''' </summary>
    Public ReadOnly Property ShoppingCartReference As String
        Get
            Return pvShoppingCartReference
        End Get
    End Property

    Public ReadOnly Property IsActivateNewShoppingCart As Boolean
        Get
            Return pvIsActivateNewShoppingCart
        End Get
    End Property

    Public ReadOnly Property IsActivateExistingShoppingCart As Boolean
        Get
            Return pvIsActivateExistingShoppingCart
        End Get
    End Property
#End Region

#Region "Methods"
    Private Sub TrackShoppingCartWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        TextBoxShoppingCartReference.Focus()
    End Sub

    Private Sub ButtonAdd_Click(sender As Object, e As RoutedEventArgs)
        If RadioButtonNewShoppingCart.IsChecked = True Then
            If TextBoxShoppingCartReference.Text.Trim.Length > 0 Then
                pvShoppingCartReference = TextBoxShoppingCartReference.Text.Trim
                pvIsActivateNewShoppingCart = True
                pvIsActivateExistingShoppingCart = False
                DialogResult = True
            Else
                TextBoxShoppingCartReference.Focus()
            End If
        ElseIf ListViewShoppingCarts.SelectedItem IsNot Nothing Then
            pvTShoppingCart = CType(ListViewShoppingCarts.SelectedItem, TShoppingCartType)
            pvIsActivateNewShoppingCart = False
            pvIsActivateExistingShoppingCart = True
            DialogResult = True
        End If
    End Sub

    Private Sub ListViewShoppingCarts_MouseDoubleClick(sender As Object, e As MouseButtonEventArgs)
        If ListViewShoppingCarts.SelectedItem IsNot Nothing Then
            RadioButtonExistingShoppingCart.IsChecked = True
            ButtonAdd_Click(sender, e)
        End If
    End Sub
#End Region

End Class
