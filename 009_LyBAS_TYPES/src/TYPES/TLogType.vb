Imports System.Collections.ObjectModel
Imports LyGLB_TYPES

Namespace TYPES
    ''' <summary>
    ''' One log entry: where it was written (program, class, method, position and a unique location
    ''' id), the exception caught, the code returned to the caller, a message and extra information.
    ''' </summary>
    Public Class TLogType
        Inherits GLBTypeBase

        ''' <summary>
        ''' Adds nothing to the base constructor, and every field starts at its default until set.
        ''' Clear is not overridden, so the base Clear leaves an entry unchanged.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Executable, ClassName and MethodName are plain strings filled in by whoever writes the
        ''' entry, and nothing here checks them against the running code.
        ''' </summary>
        Private pvExecutable As String
        Private pvClassName As String
        Private pvMethodName As String
        ''' <summary>
        ''' Holds a reference to the caught exception object, so its type, stack trace and inner
        ''' exceptions stay reachable from the entry.
        ''' </summary>
        Private pvException As Exception
        Private pvUniqueLocation As Guid
        ''' <summary>
        ''' An Int16, the same width as TGLBReturnStruct.ReturnCode, so a return code such as
        ''' PriceListsSLA's -100 fits here unchanged.
        ''' </summary>
        Private pvFriendlyCode As Int16
        Private pvMessage As String
        ''' <summary>
        ''' Free text rather than a number, so a position is kept exactly as the caller wrote it.
        ''' </summary>
        Private pvPosition As String
        ''' <summary>
        ''' Separate from Message, so extra detail can be logged without changing the message text.
        ''' </summary>
        Private pvInfo As String

        Public Property Executable() As String
            Get
                Return pvExecutable
            End Get
            Set(ByVal value As String)
                pvExecutable = value
                NotifyPropertyChanged("Executable")
            End Set
        End Property

        Public Property ClassName() As String
            Get
                Return pvClassName
            End Get
            Set(ByVal value As String)
                pvClassName = value
                NotifyPropertyChanged("ClassName")
            End Set
        End Property

        Public Property MethodName() As String
            Get
                Return pvMethodName
            End Get
            Set(ByVal value As String)
                pvMethodName = value
                NotifyPropertyChanged("MethodName")
            End Set
        End Property

        Public Property Exception() As Exception
            Get
                Return pvException
            End Get
            Set(ByVal value As Exception)
                pvException = value
                ' Each setter here raises PropertyChanged with the property's exact name, also
                ' when the value is unchanged. A mismatched string leaves the log window showing
                ' the old value.
                NotifyPropertyChanged("Exception")
            End Set
        End Property

        Public Property UniqueLocation() As Guid
            Get
                Return pvUniqueLocation
            End Get
            Set(ByVal value As Guid)
                ' Guid is a structure, so the getter hands out a copy and a caller cannot change
                ' the stored value through it.
                pvUniqueLocation = value
                NotifyPropertyChanged("UniqueLocation")
            End Set
        End Property

        Public Property FriendlyCode() As Int16
            Get
                Return pvFriendlyCode
            End Get
            Set(ByVal value As Int16)
                pvFriendlyCode = value
                NotifyPropertyChanged("FriendlyCode")
            End Set
        End Property

        Public Property Message() As String
            Get
                Return pvMessage
            End Get
            Set(ByVal value As String)
                pvMessage = value
                NotifyPropertyChanged("Message")
            End Set
        End Property

        Public Property Position() As String
            Get
                Return pvPosition
            End Get
            Set(ByVal value As String)
                pvPosition = value
                NotifyPropertyChanged("Position")
            End Set
        End Property

        Public Property Info() As String
            Get
                Return pvInfo
            End Get
            Set(ByVal value As String)
                pvInfo = value
                NotifyPropertyChanged("Info")
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Observable list of log entries, for the log window.
    ''' </summary>
    Public Class TLogCollObsType
        Inherits ObservableCollection(Of TLogType)
    End Class
End Namespace
