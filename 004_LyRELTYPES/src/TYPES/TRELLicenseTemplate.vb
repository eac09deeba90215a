' Data types for license templates: observable collections of templates, content lines and
' variables, plus the line, variable and header items built on GLBTypeBase. Content line and
' header setters store the value first and then call NotifyPropertyChanged with the property name,
' so bound views refresh; the variable type's setters raise nothing. Clear resets a content line
' to an empty string and resets the header's version, description and interactive flag, while the
' variable type's Clear changes nothing.
Imports System.Collections.ObjectModel
Imports LyGLB_TYPES

Namespace TYPES

    Public Class TRELLicenseTemplateCollObsType
        Inherits ObservableCollection(Of TRELLicenseTemplateType)

    End Class

    Public Class TRELLicenseTemplateContentCollObsType
        Inherits ObservableCollection(Of TRELLicenseTemplateContentLineType)
    End Class

    Public Class TRELLicenseTemplateVariableCollObsType
        Inherits ObservableCollection(Of TRELLicenseTemplateVariableType)

    End Class

    Public Class TRELLicenseTemplateVariableType
        Inherits GLBTypeBase

        Private _Name As String
        Public Property Name() As String
            Get
                Return _Name
            End Get
            Set(ByVal Value As String)
                _Name = Value
            End Set
        End Property
        Private _Description As String
        ''' <summary>
        ''' Overrides the base Description and stores the value in _Description without raising a
        ''' change notification.
        ''' </summary>
        Public Overrides Property Description() As String
            Get
                Return _Description
            End Get
            Set(ByVal Value As String)
                _Description = Value
            End Set
        End Property
        Private _Value As String
        Public Property Value() As String
            Get
                Return _Value
            End Get
            Set(ByVal Value As String)
                _Value = Value
            End Set
        End Property
        Private _DataType As String
        Public Property DataType() As String
            Get
                Return _DataType
            End Get
            Set(ByVal Value As String)
                _DataType = Value
            End Set
        End Property

        ''' <summary>
        ''' Empty, so calling Clear leaves Name, Description, Value and DataType as they were.
        ''' </summary>
        Public Overrides Sub Clear()
        End Sub
    End Class
    Public Class TRELLicenseTemplateContentLineType
        Inherits GLBTypeBase

        Private pvLine As String
        Public Property Line As String
            Get
                Return pvLine
            End Get
            Set(value As String)
                pvLine = value
                ' The string passed must match the property name exactly, or bound listeners will
                ' not map the notification to Line.
                NotifyPropertyChanged("Line")
            End Set
        End Property
        Public Overrides Sub Clear()
            Line = String.Empty
        End Sub

    End Class

    Public Class TRELLicenseTemplateHeaderType
        Inherits GLBTypeBase

        Private pvVersion As String
        Private pvFileName As String
        Private pvInteractive As Boolean

        Property FileName As String
            Get
                Return pvFileName
            End Get
            Set(value As String)
                pvFileName = value
                NotifyPropertyChanged("FileName")
            End Set
        End Property

        Property Version As String
            Get
                Return pvVersion
            End Get
            Set(value As String)
                pvVersion = value
                NotifyPropertyChanged("Version")
            End Set
        End Property
        Property Interactive As Boolean
            Get
                Return pvInteractive
            End Get
            Set(value As Boolean)
                pvInteractive = value
                NotifyPropertyChanged("Interactive")
            End Set
        End Property

        ''' <summary>
        ''' Clear runs through the setters, so notifications fire during construction before anyone
        ''' can subscribe; a new header has Version "", Description "" and Interactive False, while
        ''' FileName stays Nothing because Clear does not set it.
        ''' </summary>
        Sub New()
            Clear()
        End Sub

        Public Overrides Sub Clear()
            Version = String.Empty
            ' Description is inherited from GLBTypeBase, since this class does not declare it.
            Description = String.Empty
            Interactive = False
        End Sub


    End Class

End Namespace
