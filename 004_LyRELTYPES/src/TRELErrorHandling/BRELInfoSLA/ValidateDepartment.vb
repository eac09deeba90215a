' Holds the six keys for checking department data, the same set as ValidateCompany without the VAT
' number. The values differ from the same-named company and employee constants, and
' ErrorDescription pairs them with the DELIVERY_ resource descriptions.
Namespace TRELErrorHandling.BRELInfoSLA
    Public Class ValidateDepartment
        '{9EDCEE31-CD2F-4598-9D8A-C89E8C60EC07}
        Public Const DepartmentMissing As String = "{9EDCEE31-CD2F-4598-9D8A-C89E8C60EC07}"

        '{1BBE20F9-7A19-479E-B18D-BF18C860B1CC}
        Public Const NameMissing As String = "{1BBE20F9-7A19-479E-B18D-BF18C860B1CC}"

        '{7EB0DC58-5CFF-481B-AC70-7310905C1125}
        Public Const CountryMissing As String = "{7EB0DC58-5CFF-481B-AC70-7310905C1125}"

        '{370C714F-4B94-490F-8E6A-660E36CB78C2}
        Public Const PostalCodeMissing As String = "{370C714F-4B94-490F-8E6A-660E36CB78C2}"

        '{76A11A94-0008-456B-9535-F51065ADEB86}
        Public Const CityNameMissing As String = "{76A11A94-0008-456B-9535-F51065ADEB86}"

        '{138BD5B3-67E3-464B-AB3E-E207F39257ED}
        Public Const AddressLine1Missing As String = "{138BD5B3-67E3-464B-AB3E-E207F39257ED}"
    End Class
End Namespace
