Imports System.Globalization

Namespace EXT

    ''' <summary>
    ''' The customer's company (relation) as the back end returns it in a TRELCOMPAStruct.
    ''' </summary>
    <Serializable()>
    Public Class TRELCompaExt
        Inherits TBaseType

#Region "Fields"
        ''' <summary>
        ''' Each field is read and written only through its matching property below. The setter
        ''' stores the value and then calls NotifyPropertyChanged with the property name, and it
        ''' does so even when the new value equals the old one.
        ''' </summary>
        Private pvfldId As Long
        Private pvfldRELUid As String
        Private pvfldName As String
        Private pvfldDescription As String
        Private pvfldComment As String
        Private pvfldAddressLine1 As String
        Private pvfldAddressLine2 As String
        Private pvfldAddressLine3 As String
        Private pvfldPostalCode As String
        Private pvfldCityName As String
        Private pvfldPostBox As String
        Private pvfldState As String
        Private pvfldCountryIsoCd As String
        Private pvfldVatNr As String
#End Region

#Region "Properties"
        Public Property fldId As Long
            Get
                Return pvfldId
            End Get
            Set(value As Long)
                pvfldId = value
                ' The name is passed as a literal string, so renaming the property without
                ' changing this text passes a name that no longer matches any property.
                NotifyPropertyChanged("fldId")
            End Set
        End Property

        ''' <summary>
        ''' CalculatePriceForArticleNameCollObs sends TRELCompa.fldRELUid to the pricing service as
        ''' the company to price for. Whatever this holds when a pricing call runs is what the
        ''' service receives.
        ''' </summary>
        Public Property fldRELUid As String
            Get
                Return pvfldRELUid
            End Get
            Set(value As String)
                pvfldRELUid = value
                NotifyPropertyChanged("fldRELUid")
            End Set
        End Property

        Public Property fldName As String
            Get
                Return pvfldName
            End Get
            Set(value As String)
                pvfldName = value
                NotifyPropertyChanged("fldName")
            End Set
        End Property

        Public Property fldDescription As String
            Get
                Return pvfldDescription
            End Get
            Set(value As String)
                pvfldDescription = value
                NotifyPropertyChanged("fldDescription")
            End Set
        End Property

        Public Property fldComment As String
            Get
                Return pvfldComment
            End Get
            Set(value As String)
                pvfldComment = value
                NotifyPropertyChanged("fldComment")
            End Set
        End Property

        Public Property fldAddressLine1 As String
            Get
                Return pvfldAddressLine1
            End Get
            Set(value As String)
                pvfldAddressLine1 = value
                NotifyPropertyChanged("fldAddressLine1")
            End Set
        End Property

        Public Property fldAddressLine2 As String
            Get
                Return pvfldAddressLine2
            End Get
            Set(value As String)
                pvfldAddressLine2 = value
                NotifyPropertyChanged("fldAddressLine2")
            End Set
        End Property

        Public Property fldAddressLine3 As String
            Get
                Return pvfldAddressLine3
            End Get
            Set(value As String)
                pvfldAddressLine3 = value
                NotifyPropertyChanged("fldAddressLine3")
            End Set
        End Property

        Public Property fldPostalCode As String
            Get
                Return pvfldPostalCode
            End Get
            Set(value As String)
                pvfldPostalCode = value
                NotifyPropertyChanged("fldPostalCode")
            End Set
        End Property

        Public Property fldCityName As String
            Get
                Return pvfldCityName
            End Get
            Set(value As String)
                pvfldCityName = value
                NotifyPropertyChanged("fldCityName")
            End Set
        End Property

        Public Property fldPostBox As String
            Get
                Return pvfldPostBox
            End Get
            Set(value As String)
                pvfldPostBox = value
                NotifyPropertyChanged("fldPostBox")
            End Set
        End Property

        Public Property fldState As String
            Get
                Return pvfldState
            End Get
            Set(value As String)
                pvfldState = value
                NotifyPropertyChanged("fldState")
            End Set
        End Property

        Public Property fldCountryIsoCd As String
            Get
                Return pvfldCountryIsoCd
            End Get
            Set(value As String)
                ' CountryName is derived from this value, yet this setter announces only
                ' fldCountryIsoCd. FillTypeThrift is the one place that also announces
                ' CountryName.
                pvfldCountryIsoCd = value
                NotifyPropertyChanged("fldCountryIsoCd")
            End Set
        End Property

        Public Property fldVatNr As String
            Get
                Return pvfldVatNr
            End Get
            Set(value As String)
                pvfldVatNr = value
                NotifyPropertyChanged("fldVatNr")
            End Set
        End Property

        ''' <summary>
        ''' English name of the country of fldCountryIsoCd; the code itself when it names no
        ''' country, an empty string when there is none.
        ''' </summary>
        Public ReadOnly Property CountryName As String
            Get
                ' Nothing, an empty string and spaces-only values all return an empty string here,
                ' before any RegionInfo is built.
                If String.IsNullOrWhiteSpace(fldCountryIsoCd) Then
                    Return String.Empty
                End If
                Try
                    ' Trimming lets a padded code resolve: " BE " is looked up as "BE" and gives
                    ' "Belgium".
                    Return New RegionInfo(fldCountryIsoCd.Trim).EnglishName
                Catch ex As ArgumentException
                    ' Only ArgumentException, which RegionInfo throws for a name it does not
                    ' recognise, is caught. The untrimmed field value is returned, so an unknown
                    ' padded code comes back with its spaces. Any other exception leaves the
                    ' getter.
                    Return fldCountryIsoCd
                End Try
            End Get
        End Property
#End Region

#Region "Methods"
        ''' <summary>
        ''' Copies the company from the struct the back end returned.
        ''' </summary>
        Public Sub FillTypeThrift(pTRELCOMPAStruct As TRELCOMPAStruct)
            ' Each assignment goes through a property setter, so the copy raises fourteen separate
            ' notifications in field order. A Nothing argument throws at this first read, before
            ' any field has changed.
            fldId = pTRELCOMPAStruct.FldId
            fldRELUid = pTRELCOMPAStruct.FldRELUid
            fldName = pTRELCOMPAStruct.FldName
            fldDescription = pTRELCOMPAStruct.FldDescription
            fldComment = pTRELCOMPAStruct.FldComment
            fldAddressLine1 = pTRELCOMPAStruct.FldAddressLine1
            fldAddressLine2 = pTRELCOMPAStruct.FldAddressLine2
            fldAddressLine3 = pTRELCOMPAStruct.FldAddressLine3
            fldPostalCode = pTRELCOMPAStruct.FldPostalCode
            fldCityName = pTRELCOMPAStruct.FldCityName
            fldPostBox = pTRELCOMPAStruct.FldPostBox
            fldState = pTRELCOMPAStruct.FldState
            fldCountryIsoCd = pTRELCOMPAStruct.FldCountryIsoCd
            fldVatNr = pTRELCOMPAStruct.FldVatNr
            ' CountryName has no setter of its own, so it is announced here, after the country
            ' code above has been stored. Raising it before that assignment would announce the
            ' name of the previous code.
            NotifyPropertyChanged("CountryName")
        End Sub
#End Region

    End Class

End Namespace
