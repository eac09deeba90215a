Namespace ENUMS
    ''' <summary>
    ''' Outcome of a search for a record, kept with the record found.
    ''' </summary>
    Public Enum TBASSeachStatusEnum As Short
        Found = 0
    End Enum
End Namespace
