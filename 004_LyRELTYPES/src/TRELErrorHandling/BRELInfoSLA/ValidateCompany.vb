Namespace TRELErrorHandling.BRELInfoSLA
    ''' <summary>
    ''' The field keys share names with ValidateDepartment and ValidateEmployee but hold different
    ''' GUIDs, so the class qualifier decides which text is shown.
    ''' </summary>
    Public Class ValidateCompany
        '(EE2D4D1B-C27D-401A-8598-847B055B2D5A)
        Public Const CompanyMissing As String = "{EE2D4D1B-C27D-401A-8598-847B055B2D5A}"

        '(ADB876F8-68D8-4D8C-AA88-4C63A1E9D673)
        Public Const NameMissing As String = "{ADB876F8-68D8-4D8C-AA88-4C63A1E9D673}"

        '(F7E985D1-2961-4060-A2ED-5655152B55A3)
        Public Const VATNrMissing As String = "{F7E985D1-2961-4060-A2ED-5655152B55A3}"

        '(1880DF9C-AD51-49D6-9305-0FDF3DACF202)
        Public Const CountryMissing As String = "{1880DF9C-AD51-49D6-9305-0FDF3DACF202}"

        '(B93C3FD7-3379-430B-BE0D-F33104F67F4B)
        Public Const PostalCodeMissing As String = "{B93C3FD7-3379-430B-BE0D-F33104F67F4B}"

        '(2B14C9E7-09F2-4465-9329-464BCA8A3418)
        Public Const CityNameMissing As String = "{2B14C9E7-09F2-4465-9329-464BCA8A3418}"

        '(63182DB7-D822-45B8-ABE3-3D35A5626469)
        Public Const AddressLine1Missing As String = "{63182DB7-D822-45B8-ABE3-3D35A5626469}"
    End Class
End Namespace
