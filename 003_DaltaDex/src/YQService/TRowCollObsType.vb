Imports System.Collections.ObjectModel

Namespace YQService

    ''' <summary>
    ''' Observable collection of reply rows.
    ''' </summary>
    Public Class TRowCollObsType
        Inherits ObservableCollection(Of TRowType)

        ''' <summary>
        ''' Needed by XmlSerializer, which creates the collection through a parameterless
        ''' constructor.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Copies the given rows in order. Later changes to the source are not seen. Nothing raises
        ''' ArgumentNullException.
        ''' </summary>
        Public Sub New(pTRowCollection As IEnumerable(Of TRowType))
            MyBase.New(pTRowCollection)
        End Sub

    End Class

End Namespace
