Imports LyPRP_TYPES.BASE

Namespace EXT
    ''' <summary>
    ''' A property value set from any value: DataType says how it is kept, as text ("String") or
    ''' as a whole number (the number types, Boolean and enumerations).
    ''' </summary>
    <Serializable()>
    Public Class TPRPPrpvaExt
        Inherits TPRPPRPVABase

        Private pvDataType As String

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Name of the value's type, for example "String" or "Short". Set it before ValueObject.
        ''' </summary>
        Public Property DataType() As String
            Get
                Return pvDataType
            End Get
            Set(ByVal value As String)
                pvDataType = value
                NotifyPropertyChanged("DataType")
            End Set
        End Property

        ''' <summary>
        ''' The value: a "String" value goes to fldValue (fldLongValue 0), any other to fldLongValue
        ''' (fldValue empty).
        ''' </summary>
        Public Property ValueObject() As Object
            Get
                If String.Equals(DataType, "String", StringComparison.OrdinalIgnoreCase) Then Return fldValue
                Return fldLongValue
            End Get
            Set(ByVal value As Object)
                If String.Equals(DataType, "String", StringComparison.OrdinalIgnoreCase) Then
                    fldValue = Convert.ToString(value)
                    fldLongValue = 0
                Else
                    fldValue = String.Empty
                    fldLongValue = Convert.ToInt64(value)
                End If
                NotifyPropertyChanged("ValueObject")
            End Set
        End Property

    End Class
End Namespace
