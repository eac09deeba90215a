Imports System.Collections.ObjectModel
Imports LyREL_TYPES.BASE

Namespace EXT
    ''' <summary>
    ''' One archived document of a relation, with its content once fetched; the source of
    ''' TRELDocumentArchiveEventArgs.
    ''' </summary>
    <Serializable()>
    Public Class TRELDOCARExt
        Inherits TRELDOCARBase

        Private pvDocument As Byte()

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The document's bytes; Nothing until fetched.
        ''' </summary>
        Public Property Document() As Byte()
            Get
                Return pvDocument
            End Get
            Set(ByVal value As Byte())
                pvDocument = value
                NotifyPropertyChanged("Document")
            End Set
        End Property

        ''' <summary>
        ''' Reads the fields of the structure; the content is not part of it.
        ''' </summary>
        Public Sub FillType(ByVal pTRELDOCARStruct As TRELDOCARStruct)
            fldId = pTRELDOCARStruct.FldId
            fldDocGUID = pTRELDOCARStruct.FldDocGUID
            fldPointerTable = pTRELDOCARStruct.FldPointerTable
            fldPointerCd = pTRELDOCARStruct.FldPointerCd
            fldPointerId = pTRELDOCARStruct.FldPointerId
            fldDocType = pTRELDOCARStruct.FldDocType
            fldDocumentKey = pTRELDOCARStruct.FldDocumentKey
            fldDateTimeDocument = pTRELDOCARStruct.FldDateTimeDocument
            fldFileType = pTRELDOCARStruct.FldFileType
            fldStateCd = pTRELDOCARStruct.FldStateCd
            fldDescription = pTRELDOCARStruct.FldDescription
            fldLanguageCd = pTRELDOCARStruct.FldLanguageCd
            fldVersion = pTRELDOCARStruct.FldVersion
            fldFlagSet1 = pTRELDOCARStruct.FldFlagSet1
        End Sub

    End Class

    ''' <summary>
    ''' Observable list of archived documents.
    ''' </summary>
    <Serializable()>
    Public Class TRELDOCARCollObsExt
        Inherits ObservableCollection(Of TRELDOCARExt)
    End Class
End Namespace
