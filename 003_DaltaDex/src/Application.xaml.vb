''' <summary>
''' The program's start: Application.xaml opens WINMain (StartupUri).
''' </summary>
Class Application

    ''' <summary>
    ''' The name of the program; its files are kept under %APPDATA%\ApplicationName.
    ''' </summary>
    Public Shared ReadOnly Property ApplicationName As String
        Get
            Return "DaltaDex"
        End Get
    End Property

End Class
