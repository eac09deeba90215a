Imports System.IO
Imports Microsoft.Web.WebView2.Wpf

Namespace Commands

    ''' <summary>
    ''' Shows one PDF document in the main window's viewer, a WebView2 whose browser renders PDFs
    ''' (with its own print and save buttons): the bytes are written to a temporary file and the
    ''' viewer is pointed at it.
    ''' </summary>
    Public Class CustomCommands

        Private pvFilePath As String

        ''' <summary>
        ''' Reads pStream from its current position to the end; the caller keeps ownership of it.
        ''' </summary>
        Public Sub New(pViewer As WebView2, pStream As Stream)
            pvFilePath = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".pdf")
            Using lFileStream As FileStream = File.Create(pvFilePath)
                pStream.CopyTo(lFileStream)
            End Using
            pViewer.Source = New Uri(pvFilePath)
        End Sub

    End Class

End Namespace
