Namespace TRELErrorHandling.BRELInfoSLA
    ''' <summary>
    ''' EmailInUse exists only here. The other keys repeat names from ValidateCompany with different
    ''' values, so always qualify them with this class.
    ''' </summary>
    Public Class ValidateEmployee
        '(6ADF383D-AE67-4874-B186-25F56DF59F29)
        Public Const EmailInUse As String = "{6ADF383D-AE67-4874-B186-25F56DF59F29}"

        '(13C89575-C6B3-49DB-BD38-977C0528FAAB)
        Public Const EmployeeMissing As String = "{13C89575-C6B3-49DB-BD38-977C0528FAAB}"

        '(21C2A8AE-9331-4C10-868A-EF129725FE0E)
        Public Const NameMissing As String = "{21C2A8AE-9331-4C10-868A-EF129725FE0E}"

        '(B5921F40-DC44-4AA2-A4BC-998E6BEA733F)
        Public Const CountryMissing As String = "{B5921F40-DC44-4AA2-A4BC-998E6BEA733F}"

        '(FB4332CD-C147-4083-B6E6-E36A78FFEE60)
        Public Const PostalCodeMissing As String = "{FB4332CD-C147-4083-B6E6-E36A78FFEE60}"

        '(33C5F6BA-CCD5-4236-8909-7C3295219376)
        Public Const CityNameMissing As String = "{33C5F6BA-CCD5-4236-8909-7C3295219376}"

        '(84F9B27D-DAA8-44FB-8020-DA88B961FA6D)
        Public Const AddressLine1Missing As String = "{84F9B27D-DAA8-44FB-8020-DA88B961FA6D}"
    End Class
End Namespace
