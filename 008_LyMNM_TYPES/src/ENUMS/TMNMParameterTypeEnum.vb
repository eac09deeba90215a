Namespace ENUMS
    ''' <summary>
    ''' How a parameter is edited: a yes/no switch, a directory, free text, a number or a password.
    ''' </summary>
    Public Enum TMNMParameterTypeEnum
        ParameterType_Bln
        ParameterType_Dir
        ParameterType_Txt
        ParameterType_Num
        ParameterType_Pwd
    End Enum
End Namespace
