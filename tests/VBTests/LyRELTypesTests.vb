Imports System.ComponentModel
Imports LyGLB_TYPES.ENUMS
Imports LyMNM_TYPES.ENUMS
Imports LyREL_TYPES.TYPES
Imports Xunit

''' <summary>
''' 004_LyRELTYPES: error catalogue, relation parameters, licence templates.
''' </summary>
Public Class LyRELTypesTests

    ' Description and help by code, from the resources and from literals.
    <Fact>
    Public Sub ErrorCatalogueGivesDescriptionAndHelp()
        Dim lErrors As New LyREL_TYPES.TRELErrorHandling.ErrorDescription

        ' The indexer throws for an unregistered code, so each lookup also checks that the code is
        ' in the catalogue.
        Dim lInfo = lErrors.ErrorHandlerDict(LyREL_TYPES.TRELErrorHandling.BRELFinCheckSL.ValidateVATNumber.VATNumberInvalid)
        Assert.Equal("The provided VAT number is not valid.", lInfo.ErrorDescription)
        Assert.Equal("Verify that the provided VAT number is correct.", lInfo.Help)

        Dim lPeppol = lErrors.ErrorHandlerDict(LyREL_TYPES.TRELErrorHandling.BRELInfoSLA.Peppol.VATNumberMissing)
        Assert.Equal("No VAT number", lPeppol.ErrorDescription)
        ' 47 is the total number of registered codes, so adding or removing an error code means
        ' changing this number.
        Assert.Equal(47, lErrors.ErrorHandlerDict.Count)
    End Sub

    ' The 25 relation parameters, each under its key, with type, data type and default.
    <Fact>
    Public Sub RelationParametersAreRegisteredUnderTheirKeys()
        Dim lParameters As New TRELParameterDescriptionType

        ' Adding a parameter to the description type, or dropping one, changes this count of 25.
        Assert.Equal(25, lParameters.ParameterInfoDict.Count)
        Dim lVies = lParameters.ParameterInfoDict(TCDRELParameter.PL.MNMRelation.cREL_VIESENDPOINT)
        Assert.Equal("pREL_VIESENDPOINT", lVies.ParameterCd)
        Assert.Equal(GLBDataTypeEnum.eDataType_Url, lVies.DataType)
        Assert.Equal("VIES endpoint", lVies.Title)
        Dim lMaster = lParameters.ParameterInfoDict(TCDRELParameter.PL.MNMRelation.cREL_MASTERADDRL)
        Assert.Equal(TMNMParameterTypeEnum.ParameterType_Num, lMaster.ParameterType)
        Assert.Equal(1, lMaster.DefaultValue)
        ' The certificate password of the PBL relation group is registered as a password-type
        ' parameter.
        Assert.Equal(TMNMParameterTypeEnum.ParameterType_Pwd, lParameters.ParameterInfoDict(TCDRELParameter.PBL.PBLRelation.cIbanityCertificatePassword).ParameterType)
    End Sub

    ' Clearing a licence template line goes through its setter and notifies the binding.
    <Fact>
    Public Sub LicenceTemplateLineClearEmptiesTheLineAndNotifies()
        Dim lLine As New TRELLicenseTemplateContentLineType With {.Line = "Licence for [VAT]"}
        Dim lNames As New List(Of String)
        ' The handler records every property name raised, so the assertion below fails on an extra
        ' or a missing notification.
        AddHandler lLine.PropertyChanged, Sub(s As Object, e As PropertyChangedEventArgs) lNames.Add(e.PropertyName)
        lLine.Clear()
        Assert.Equal(String.Empty, lLine.Line)
        ' Exactly one notification, for Line, is expected. That holds only if Clear sets Line
        ' through its setter and raises nothing else.
        Assert.Equal({"Line"}, lNames.ToArray())
    End Sub

End Class
