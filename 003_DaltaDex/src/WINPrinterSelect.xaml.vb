Imports System.Drawing.Printing

''' <summary>
''' Asks which installed printer to print on and whether it becomes the default printer. Ends with
''' DialogResult True when a printer was chosen.
''' </summary>
Public Class WINPrinterSelect

#Region "Fields"
    Private pvPrinterName As String = String.Empty
    Private pvSetAsDefaultPrinter As Boolean
#End Region

#Region "Properties"
    ''' <summary>
    ''' The printer chosen; set before ShowDialog to preselect it (when it is installed).
    ''' </summary>
    Public Property PrinterName As String
        Get
            Return pvPrinterName
        End Get
        Set(value As String)
            pvPrinterName = value
            If value IsNot Nothing AndAlso ComboBoxPrinters.Items.Contains(value) Then
                ComboBoxPrinters.SelectedItem = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' True when the user asked to keep the chosen printer as the default printer.
    ''' </summary>
    Public ReadOnly Property SetAsDefaultPrinter As Boolean
        Get
            Return pvSetAsDefaultPrinter
        End Get
    End Property
#End Region

#Region "Construction"
    Public Sub New()
        InitializeComponent()
        For Each lPrinterName As String In PrinterSettings.InstalledPrinters
            ComboBoxPrinters.Items.Add(lPrinterName)
        Next
        If ComboBoxPrinters.Items.Count > 0 Then
            ComboBoxPrinters.SelectedItem = New PrinterSettings().PrinterName
        End If
    End Sub
#End Region

#Region "Methods"
    Private Sub ButtonPrint_Click(sender As Object, e As RoutedEventArgs)
        If ComboBoxPrinters.SelectedItem IsNot Nothing Then
            pvPrinterName = CStr(ComboBoxPrinters.SelectedItem)
            pvSetAsDefaultPrinter = CheckBoxSetAsDefaultPrinter.IsChecked = True
            DialogResult = True
        End If
    End Sub
#End Region

End Class
