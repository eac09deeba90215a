Imports System.Globalization

''' <summary>
''' The main window. Its view-model is PBLMainExt (see WINMain.Jobs.vb: construction, Loaded and
''' one control per job); this part holds what the view-model itself calls on the window.
''' </summary>
Partial Public Class WINMain

#Region "Image map markers"
    ''' <summary>
    ''' A marker of the unit's image map was pointed at: its detail row is shown in the detail list.
    ''' </summary>
    Public Sub RadToggleButton_MouseEnter(sender As Object, e As MouseEventArgs)
        Dim lButton = TryCast(sender, FrameworkElement)
        If lButton IsNot Nothing Then
            lButton.Opacity = 1
            ShowDetailOfMarker(lButton, False)
        End If
    End Sub

    ''' <summary>
    ''' The pointer left a marker: it is dimmed again unless it is checked.
    ''' </summary>
    Public Sub RadToggleButton_MouseLeave(sender As Object, e As MouseEventArgs)
        Dim lButton = TryCast(sender, Primitives.ToggleButton)
        If lButton IsNot Nothing AndAlso lButton.IsChecked <> True Then
            lButton.Opacity = 0.6
        End If
    End Sub

    ''' <summary>
    ''' A marker was checked: its detail row is selected in the detail list.
    ''' </summary>
    Public Sub RadToggleButton_Checked(sender As Object, e As RoutedEventArgs)
        Dim lButton = TryCast(sender, FrameworkElement)
        If lButton IsNot Nothing Then
            lButton.Opacity = 1
            ShowDetailOfMarker(lButton, True)
        End If
    End Sub

    ''' <summary>
    ''' A marker was unchecked: its detail row is no longer selected.
    ''' </summary>
    Public Sub RadToggleButton_Unchecked(sender As Object, e As RoutedEventArgs)
        Dim lButton = TryCast(sender, FrameworkElement)
        If lButton IsNot Nothing Then
            lButton.Opacity = 0.6
            If DataGridUnitDetails.SelectedItem IsNot Nothing AndAlso
               SameOEM(DataGridUnitDetails.SelectedItem, lButton.DataContext) Then
                DataGridUnitDetails.SelectedItem = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scrolls the detail list to the row with the marker's OEM number and selects it when
    ''' pSelect is True.
    ''' </summary>
    Private Sub ShowDetailOfMarker(pButton As FrameworkElement, pSelect As Boolean)
        For Each lRow In DataGridUnitDetails.Items
            If SameOEM(lRow, pButton.DataContext) Then
                DataGridUnitDetails.ScrollIntoView(lRow)
                If pSelect Then
                    DataGridUnitDetails.SelectedItem = lRow
                End If
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' True when both rows (YQService.TRowType) carry the same OEM number.
    ''' </summary>
    Private Shared Function SameOEM(pRow1 As Object, pRow2 As Object) As Boolean
        Dim lRow1 = TryCast(pRow1, YQService.TRowType)
        Dim lRow2 = TryCast(pRow2, YQService.TRowType)
        Return lRow1 IsNot Nothing AndAlso lRow2 IsNot Nothing AndAlso String.Equals(lRow1.OEM, lRow2.OEM)
    End Function
#End Region

End Class

''' <summary>
''' Places a marker of a unit's image map: from the row's X1, Y1, X2, Y2 (pixels of the image)
''' gives its Margin, Width or Height, as the converter parameter asks.
''' </summary>
Public Class ImageMapConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim lRow = TryCast(value, YQService.TRowType)
        If lRow Is Nothing Then
            Return DependencyProperty.UnsetValue
        End If
        Select Case CStr(parameter)
            Case "Margin"
                Return New Thickness(lRow.X1, lRow.Y1, 0, 0)
            Case "Width"
                Return CDbl(Math.Max(0, lRow.X2 - lRow.X1))
            Case "Height"
                Return CDbl(Math.Max(0, lRow.Y2 - lRow.Y1))
        End Select
        Return DependencyProperty.UnsetValue
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotSupportedException()
    End Function

End Class
