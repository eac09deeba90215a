Imports System.Drawing.Printing
Imports System.Globalization
Imports LyBAS_TYPES.TYPES

''' <summary>
''' The settings dialog: default printer, language, admin mode on start-up, the order message, a
''' new logo; it loads a new licence (through WINLicense), empties all shopping carts and shows the
''' log. Ends with DialogResult True when the user confirmed the settings.
''' </summary>
Public Class WINSettings

#Region "Fields"
    ''' <summary>
    ''' The languages the program offers (see PBLMainExt.InformexLanguage / YQServiceLanguage).
    ''' </summary>
    Private Shared ReadOnly pvLanguages As String() = {"en", "fr", "nl", "de"}

    Private pvWINMain As WINMain
    Private WithEvents pvWINLicense As WINLicense
    Private pvIsOpen As Boolean
    Private pvDefaultPrinter As String
    Private pvIsAdminModusOnStartUp As Boolean
    Private pvSelectedLanguage As CultureInfo
    Private pvShowPopupOnSuccesfullOrder As Boolean
    Private pvNewLogoFilePath As String = String.Empty
#End Region

#Region "Events"
    ''' <summary>
    ''' Raised when a licence file was chosen in the WINLicense this window opened; the sender is
    ''' that WINLicense.
    ''' </summary>
    Public Event LoadLicense(sender As Object, e As TLoadLicenseEventArgs)

    ''' <summary>
    ''' Raised when the user asks to delete all shopping carts.
    ''' </summary>
    Public Event ClearShoppingCarts(sender As Object, e As EventArgs)
#End Region

#Region "Properties"
    Public ReadOnly Property DefaultPrinter As String
        Get
            Return pvDefaultPrinter
        End Get
    End Property

    Public ReadOnly Property IsAdminModusOnStartUp As Boolean
        Get
            Return pvIsAdminModusOnStartUp
        End Get
    End Property

    Public ReadOnly Property IsNotAdminModusOnStartUp As Boolean
        Get
            Return Not pvIsAdminModusOnStartUp
        End Get
    End Property

    Public ReadOnly Property SelectedLanguage As CultureInfo
        Get
            Return pvSelectedLanguage
        End Get
    End Property

    Public ReadOnly Property ShowPopupOnSuccesfullOrder As Boolean
        Get
            Return pvShowPopupOnSuccesfullOrder
        End Get
    End Property

    ''' <summary>
    ''' The logo file the user chose; empty when the logo stays as it is.
    ''' </summary>
    Public ReadOnly Property NewLogoFilePath As String
        Get
            Return pvNewLogoFilePath
        End Get
    End Property

    ''' <summary>
    ''' True from the moment the window is shown until it is closed.
    ''' </summary>
    Public ReadOnly Property IsOpen As Boolean
        Get
            Return pvIsOpen
        End Get
    End Property
#End Region

#Region "Construction"
    Public Sub New(pTLogCollObs As TLogCollObsType, pDefaultPrinter As String, pIsAdminModusOnStartUp As Boolean,
                   pSelectedLanguage As CultureInfo, pShowPopupOnSuccesfullOrder As Boolean, pWINMain As WINMain)
        InitializeComponent()

        pvWINMain = pWINMain
        pvDefaultPrinter = pDefaultPrinter
        pvIsAdminModusOnStartUp = pIsAdminModusOnStartUp
        pvSelectedLanguage = pSelectedLanguage
        pvShowPopupOnSuccesfullOrder = pShowPopupOnSuccesfullOrder

        For Each lPrinterName As String In PrinterSettings.InstalledPrinters
            ComboBoxPrinters.Items.Add(lPrinterName)
        Next
        ComboBoxPrinters.SelectedItem = pDefaultPrinter

        For Each lLanguage In pvLanguages
            ComboBoxLanguages.Items.Add(CultureInfo.GetCultureInfo(lLanguage))
        Next
        If pSelectedLanguage IsNot Nothing Then
            ComboBoxLanguages.SelectedItem = CultureInfo.GetCultureInfo(pSelectedLanguage.IetfLanguageTag)
        End If

        CheckBoxIsAdminModusOnStartUp.IsChecked = pIsAdminModusOnStartUp
        CheckBoxShowPopupOnSuccesfullOrder.IsChecked = pShowPopupOnSuccesfullOrder
        ListViewLog.ItemsSource = pTLogCollObs
        ButtonClearShoppingCarts.Content = My.Resources.Delete_all_shopping_carts
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Closes the WINLicense this window opened, if it is open.
    ''' </summary>
    Public Sub CloseWINLicense()
        If pvWINLicense IsNot Nothing AndAlso pvWINLicense.IsOpen AndAlso pvWINLicense.CanClose Then
            pvWINLicense.Close()
        End If
    End Sub

    Private Sub WINSettings_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        pvIsOpen = True
    End Sub

    Private Sub WINSettings_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        pvIsOpen = False
    End Sub

    Private Sub pvWINLicense_LoadLicense(sender As Object, e As TLoadLicenseEventArgs) Handles pvWINLicense.LoadLicense
        RaiseEvent LoadLicense(sender, e)
    End Sub

    Private Sub ButtonLoadLicense_Click(sender As Object, e As RoutedEventArgs)
        pvWINLicense = New WINLicense With {.Owner = Me}
        pvWINLicense.ShowDialog()
    End Sub

    Private Sub ButtonClearShoppingCarts_Click(sender As Object, e As RoutedEventArgs)
        RaiseEvent ClearShoppingCarts(Me, EventArgs.Empty)
    End Sub

    Private Sub ButtonSelectLogo_Click(sender As Object, e As RoutedEventArgs)
        Dim lOpenFileDialog As New Microsoft.Win32.OpenFileDialog With {
            .Filter = "Icon (*.ico)|*.ico",
            .CheckFileExists = True}
        If lOpenFileDialog.ShowDialog(Me) = True Then
            TextBoxNewLogoFilePath.Text = lOpenFileDialog.FileName
        End If
    End Sub

    Private Sub ButtonOK_Click(sender As Object, e As RoutedEventArgs)
        If ComboBoxPrinters.SelectedItem IsNot Nothing Then
            pvDefaultPrinter = CStr(ComboBoxPrinters.SelectedItem)
        End If
        If ComboBoxLanguages.SelectedItem IsNot Nothing Then
            pvSelectedLanguage = CType(ComboBoxLanguages.SelectedItem, CultureInfo)
        End If
        pvIsAdminModusOnStartUp = CheckBoxIsAdminModusOnStartUp.IsChecked = True
        pvShowPopupOnSuccesfullOrder = CheckBoxShowPopupOnSuccesfullOrder.IsChecked = True
        pvNewLogoFilePath = TextBoxNewLogoFilePath.Text
        DialogResult = True
    End Sub
#End Region

End Class
