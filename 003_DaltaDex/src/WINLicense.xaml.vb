Imports System.ComponentModel
Imports System.Net.NetworkInformation

''' <summary>
''' Asks for a licence file. The request-code part computes, from the machine's MAC address and the
''' relation UID, the code the supplier needs to make a licence; the load part hands the chosen
''' file to the LoadLicense handler, which validates and installs it and then closes this window:
''' the dialog then ends with DialogResult True.
''' </summary>
Public Class WINLicense

#Region "Fields"
    Private pvIsOpen As Boolean
    Private pvIsLoadingLicense As Boolean
    Private pvIsLicenseLoaded As Boolean
#End Region

#Region "Events"
    ''' <summary>
    ''' Raised with the path of the licence file the user chose.
    ''' </summary>
    Public Event LoadLicense(sender As Object, e As TLoadLicenseEventArgs)
#End Region

#Region "Properties"
    ''' <summary>
    ''' True from the moment the window is shown until it is closed.
    ''' </summary>
    Public ReadOnly Property IsOpen As Boolean
        Get
            Return pvIsOpen
        End Get
    End Property

    ''' <summary>
    ''' True while the window is open and may be closed.
    ''' </summary>
    Public ReadOnly Property CanClose As Boolean
        Get
            Return pvIsOpen
        End Get
    End Property
#End Region

#Region "Methods"
    Private Sub WINLicense_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        pvIsOpen = True
        TextBoxMacAddress.Text = GetMacAddress()
    End Sub

    Private Sub WINLicense_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        pvIsOpen = False
    End Sub

    ''' <summary>
    ''' A close asked for by the LoadLicense handler means the licence was installed: it is held
    ''' back until the handler returns and then ends the dialog with DialogResult True.
    ''' </summary>
    Protected Overrides Sub OnClosing(e As CancelEventArgs)
        If pvIsLoadingLicense AndAlso Not pvIsLicenseLoaded Then
            pvIsLicenseLoaded = True
            e.Cancel = True
        End If
        MyBase.OnClosing(e)
    End Sub

    Private Sub ButtonLoadLicense_Click(sender As Object, e As RoutedEventArgs)
        Dim lOpenFileDialog As New Microsoft.Win32.OpenFileDialog With {
            .Filter = "License (*.LIC)|*.LIC|All files (*.*)|*.*",
            .CheckFileExists = True}

        If lOpenFileDialog.ShowDialog(Me) = True Then
            pvIsLoadingLicense = True
            pvIsLicenseLoaded = False
            Try
                RaiseEvent LoadLicense(Me, New TLoadLicenseEventArgs(lOpenFileDialog.FileName))
            Finally
                pvIsLoadingLicense = False
            End Try
            If pvIsLicenseLoaded AndAlso pvIsOpen Then
                DialogResult = True
            End If
        End If
    End Sub

    Private Sub ButtonGenerateRequestCode_Click(sender As Object, e As RoutedEventArgs)
        Dim lCode As String = String.Empty
        Dim lRelationUID As String = TextBoxRelationUID.Text.Trim

        TextBoxRequestCode.Text = String.Empty
        If String.IsNullOrEmpty(TextBoxMacAddress.Text) OrElse
           lRelationUID.Replace("{", "").Replace("}", "").Replace("-", "").Length < 32 Then
            MessageBox.Show(Me, "Enter the relation UID you received from your supplier.")
        Else
            Call New LicenseFunctions().GenerateRequestCode(TextBoxMacAddress.Text, lRelationUID, lCode)
            TextBoxRequestCode.Text = lCode
        End If
    End Sub

    ''' <summary>
    ''' MAC address of the first working network adapter that is no loopback, as AA-BB-CC-DD-EE-FF;
    ''' an empty string when there is none.
    ''' </summary>
    Private Shared Function GetMacAddress() As String
        For Each lNetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
            If lNetworkInterface.OperationalStatus = OperationalStatus.Up AndAlso
               lNetworkInterface.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then
                Dim lBytes = lNetworkInterface.GetPhysicalAddress().GetAddressBytes()
                If lBytes.Length = 6 Then
                    Return String.Join("-", lBytes.Select(Function(b) b.ToString("X2")))
                End If
            End If
        Next
        Return String.Empty
    End Function
#End Region

End Class
