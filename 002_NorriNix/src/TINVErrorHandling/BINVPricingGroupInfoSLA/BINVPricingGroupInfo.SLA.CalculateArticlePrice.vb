' Error codes for article price calculation, one for each pricing step that can fail (region,
' purchase price, price groups, regional sales price, static price) plus a catch-all.
' ErrorDescription registers each of them.
Namespace TINVErrorHandling.BINVPricingGroupInfoSLA
Public Class CalculateArticlePrice
    Public Const ErrorDefiningRegion As String = "{01D9E357-80FE-4FA2-8E92-25C6F2BE579D}"
    Public Const ErrorDefiningPurchasePrice As String = "{1C3D9671-28DE-4F13-B5FF-7B44A5DE4189}"

    Public Const ErrorDefiningArticlePriceGroup As String = "{B58CEBD7-83FA-46D3-80C7-32AD996AB016}"
    Public Const ErrorDefiningRelationPriceGroup As String = "{E2A40716-4824-475E-A393-010CE1B0C04D}"
    Public Const ErrorDefiningSalesPriceInRegion As String = "{3BA72ED6-F459-4FF7-A25D-294A535B626B}"
    Public Const ErrorDefiningStaticPrice As String = "{6A76F584-5E62-461F-B5A9-D472623A3225}"
    Public Const UnknownError As String = "{A6CE1993-B427-478A-B57C-798109818149}"
End Class
End Namespace
