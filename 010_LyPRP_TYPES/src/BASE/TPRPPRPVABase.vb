Imports LyGLB_TYPES

Namespace BASE
    ''' <summary>
    ''' Property value record (table PRPPRPVA): the property it is a value of, and the value as
    ''' text or as a whole number.
    ''' </summary>
    <Serializable()>
    Public Class TPRPPRPVABase
        Inherits GLBTypeBase

        Private pvfldPRPPR_ID As Int64
        Private pvfldValue As String
        Private pvfldLongValue As Int64

        Public Property fldPRPPR_ID() As Int64
            Get
                Return pvfldPRPPR_ID
            End Get
            Set(ByVal value As Int64)
                pvfldPRPPR_ID = value
                NotifyPropertyChanged("fldPRPPR_ID")
            End Set
        End Property

        Public Property fldValue() As String
            Get
                Return pvfldValue
            End Get
            Set(ByVal value As String)
                pvfldValue = value
                NotifyPropertyChanged("fldValue")
            End Set
        End Property

        Public Property fldLongValue() As Int64
            Get
                Return pvfldLongValue
            End Get
            Set(ByVal value As Int64)
                pvfldLongValue = value
                NotifyPropertyChanged("fldLongValue")
            End Set
        End Property

    End Class
End Namespace
