Namespace ENUMS
    ''' <summary>
    ''' The kind of value a parameter holds.
    ''' </summary>
    Public Enum GLBDataTypeEnum
        eDataType_Boolean
        eDataType_String
        eDataType_Number
        eDataType_Url
    End Enum
End Namespace
