''' <summary>
''' Raised by WINLicense and WINSettings when the user chose a licence file to load.
''' </summary>
Public Class TLoadLicenseEventArgs
    Inherits EventArgs

    Private pvFilePath As String

    ''' <summary>
    ''' Path of the licence file chosen.
    ''' </summary>
    Public Property FilePath As String
        Get
            Return pvFilePath
        End Get
        Set(value As String)
            pvFilePath = value
        End Set
    End Property

    Public Sub New()
    End Sub

    Public Sub New(pFilePath As String)
        FilePath = pFilePath
    End Sub

End Class
