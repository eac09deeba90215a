' Builds the error catalogue for the relation module. The constructor of ErrorDescription, which
' extends GLBErrorDescriptionType, creates one GLBErrorInfoType per error, fills its
' ErrorDescription and Help, and registers it under a braced-GUID string constant taken from the
' small key classes in the TRELErrorHandling namespaces. Every constant those key classes declare
' is registered here exactly once, so each key has an entry as soon as an instance exists. Nearly
' all texts come from My.Resources.Resources, and the four Peppol entries use literal strings.
Imports LyGLB_TYPES
Imports LyGLB_TYPES.TYPES

Namespace TRELErrorHandling
    ''' <summary>
    ''' Adds no members of its own. What it contributes is the set of entries its constructor loads
    ''' into the inherited store, so these entries exist only on instances that have been
    ''' constructed.
    ''' </summary>
    Public Class ErrorDescription
        Inherits GLBErrorDescriptionType

        ''' <summary>
        ''' Runs the registrations in groups, one per key class. It reuses the variable objError but
        ''' assigns a new GLBErrorInfoType before every entry, so each registered entry carries only
        ''' its own description and help. All keys are distinct strings, so a new error needs its
        ''' own new GUID constant rather than one borrowed from another group.
        ''' </summary>
        Public Sub New()
            '----- BRELMNMRelationSLE
            Dim objError As New GLBErrorInfoType
            ' Description and help are resource properties, so the text shown follows the resource
            ' file and the culture it resolves for, not this code.
            objError.ErrorDescription = My.Resources.Resources.Thrift_endpoint_is_down_unable
            objError.Help = My.Resources.Resources.Restart_the_thrift_endpoint
            ' These three Common entries go through the base class's AddErrorInfo, while every
            ' later entry calls ErrorHandlerDict.Add directly. A change to how AddErrorInfo
            ' registers entries therefore affects only these three.
            MyBase.AddErrorInfo(TRELErrorHandling.BRELMNMRelationSLE.Common.ThriftEndpointDown, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.The_batch_template_file_does_n
            objError.Help = My.Resources.Resources.Fill_in_the_right_path_to_the_
            MyBase.AddErrorInfo(TRELErrorHandling.BRELMNMRelationSLE.Common.NoExistingBatchTemplate, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.There_is_no_printer_found
            objError.Help = My.Resources.Resources.Make_sure_the_printer_is_conne
            MyBase.AddErrorInfo(TRELErrorHandling.BRELMNMRelationSLE.Common.NoPrinterFound, objError)

            '----- BRELFinCheckSL.ValidateVATNumber
            objError = New GLBErrorInfoType
            ' VAT-number checking: an endpoint address that is missing or invalid, a number the
            ' check rejects, and an error returned while calling the service. The help for each
            ' points at the fix: add the endpoint, verify the number, or retry if the service is
            ' down.
            objError.ErrorDescription = My.Resources.Resources.The_VIES_endpoint_address_is_m
            objError.Help = My.Resources.Resources.Add_the_endpoint_URI_to_the_re
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELFinCheckSL.ValidateVATNumber.MissingOrInvalidEndpoint, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.The_provided_VATNumber_is_not_
            objError.Help = My.Resources.Resources.Verify_that_the_provided_VATNu
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELFinCheckSL.ValidateVATNumber.VATNumberInvalid, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.An_error_returned_when_calling
            objError.Help = My.Resources.Resources.The_VIES_service_might_be_down
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELFinCheckSL.ValidateVATNumber.CommunicationFault, objError)

            '----- BRELInfoSLA.ValidatePassword
            objError = New GLBErrorInfoType
            ' Password rules, registered in the order missing, too short, no number, no special
            ' character. This order differs from the constant order in ValidatePassword but has no
            ' effect on the keys.
            objError.ErrorDescription = My.Resources.Resources.No_password_was_provided
            objError.Help = My.Resources.Resources.Please_provide_a_password
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidatePassword.PasswordMissing, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.The_provided_password_was_to_s
            objError.Help = My.Resources.Resources.Please_provide_a_password_of_s
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidatePassword.PasswordToShort, objError)

            objError = New GLBErrorInfoType
            ' The resource names differ only by a trailing 0. The unsuffixed
            ' SECURITY_The_pasword_does_not_ belongs to PasswordNoNumberCharacter and the 0
            ' variant to PasswordNoSpecialCharacter, so swapping them would attach each message to
            ' the wrong rule.
            objError.ErrorDescription = My.Resources.Resources.SECURITY_The_pasword_does_not_
            objError.Help = My.Resources.Resources.Make_sure_the_pasword_contains
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidatePassword.PasswordNoNumberCharacter, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.SECURITY_The_pasword_does_not_0
            objError.Help = My.Resources.Resources.Make_sure_the_password_contain
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidatePassword.PasswordNoSpecialCharacter, objError)

            '----- BRELInfoSLA.LogInEmployeeWithBadgeNumber
            objError = New GLBErrorInfoType
            ' Badge login errors. All five LogInEmployeeWithBadgeNumber keys are registered here,
            ' from the user already being logged in on another machine to an unknown user id.
            objError.ErrorDescription = My.Resources.Resources.User_logged_on_other_machine
            objError.Help = My.Resources.Resources.Logout_from_other_machine_or_c
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.LogInEmployeeWithBadgeNumber.LoggedInOnOtherMachine, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.Wrong_badgenumber
            objError.Help = My.Resources.Resources.Please_check_badgenumber
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.LogInEmployeeWithBadgeNumber.UnknownBadge, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.Unknown_user
            objError.Help = My.Resources.Resources.Check_user
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.LogInEmployeeWithBadgeNumber.UnknownUser, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.Unknown_scanner_right_file
            objError.Help = My.Resources.Resources.Check_scanner_right_file
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.LogInEmployeeWithBadgeNumber.UnknownScannerRightFile, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.Unknown_user_Id
            objError.Help = My.Resources.Resources.Check_user_id_of_the_employee
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.LogInEmployeeWithBadgeNumber.UnknownUserId, objError)

            '----- BRELInfoSLA.ValidateCompany
            objError = New GLBErrorInfoType
            ' Company checks: the whole company record missing, then one entry per required field.
            ' Each description uses a COMPANY_ prefixed resource, which keeps these apart from the
            ' department and employee entries that share the same help texts.
            objError.ErrorDescription = My.Resources.Resources.COMPANY_No_company_information
            objError.Help = My.Resources.Resources.No_company_information_was_pro
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidateCompany.CompanyMissing, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.COMPANY_No_name_entered
            objError.Help = My.Resources.Resources.The_name_is_a_required_field
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidateCompany.NameMissing, objError)

            objError = New GLBErrorInfoType
            ' This entry is the only required-field check with no matching department or employee
            ' counterpart.
            objError.ErrorDescription = My.Resources.Resources.COMPANY_No_VAT_nr_entered
            objError.Help = My.Resources.Resources.The_VAT_nr_is_a_required_field
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidateCompany.VATNrMissing, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.COMPANY_No_country_name_entere
            objError.Help = My.Resources.Resources.The_country_name_is_a_required
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidateCompany.CountryMissing, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.COMPANY_No_postalcode_entered
            objError.Help = My.Resources.Resources.The_postalcode_is_a_required_f
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidateCompany.PostalCodeMissing, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.COMPANY_No_city_name_entered
            objError.Help = My.Resources.Resources.The_city_name_is_a_required_fi
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidateCompany.CityNameMissing, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.COMPANY_Addressline_1_is_empty
            objError.Help = My.Resources.Resources.The_addressline_1_entry_is_a_r
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidateCompany.AddressLine1Missing, objError)

            '----- BRELInfoSLA.ValidateDepartment
            objError = New GLBErrorInfoType
            ' Department checks use the DELIVERY_ resource descriptions and mirror the company
            ' group minus the VAT number, giving six entries.
            objError.ErrorDescription = My.Resources.Resources.DELIVERY_No_delivery_informati
            objError.Help = My.Resources.Resources.No_delivery_information_was_pr
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidateDepartment.DepartmentMissing, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.DELIVERY_No_name_entered
            objError.Help = My.Resources.Resources.The_name_is_a_required_field
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidateDepartment.NameMissing, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.DELIVERY_No_country_name_enter
            objError.Help = My.Resources.Resources.The_country_name_is_a_required
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidateDepartment.CountryMissing, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.DELIVERY_No_postalcode_entered
            objError.Help = My.Resources.Resources.The_postalcode_is_a_required_f
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidateDepartment.PostalCodeMissing, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.DELIVERY_No_city_name_entered
            objError.Help = My.Resources.Resources.The_city_name_is_a_required_fi
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidateDepartment.CityNameMissing, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.DELIVERY_Addressline_1_is_empt
            objError.Help = My.Resources.Resources.The_addressline_1_entry_is_a_r
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidateDepartment.AddressLine1Missing, objError)

            '----- BRELInfoSLA.ValidateEmployee
            objError = New GLBErrorInfoType
            ' Employee checks open with an email that is already in use, then follow the same
            ' missing-record and required-field pattern with PERSONAL_ descriptions, for seven
            ' entries in all.
            objError.ErrorDescription = My.Resources.Resources.PERSONAL_Email_already_in_use
            objError.Help = My.Resources.Resources.An_account_was_already_created
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidateEmployee.EmailInUse, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.PERSONAL_No_personal_informati
            objError.Help = My.Resources.Resources.No_personal_information_was_pr
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidateEmployee.EmployeeMissing, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.PERSONAL_No_name_entered
            objError.Help = My.Resources.Resources.The_name_is_a_required_field
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidateEmployee.NameMissing, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.PERSONAL_No_country_name_enter
            objError.Help = My.Resources.Resources.The_country_name_is_a_required
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidateEmployee.CountryMissing, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.PERSONAL_No_postalcode_entered
            objError.Help = My.Resources.Resources.The_postalcode_is_a_required_f
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidateEmployee.PostalCodeMissing, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.PERSONAL_No_city_name_entered
            objError.Help = My.Resources.Resources.The_city_name_is_a_required_fi
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidateEmployee.CityNameMissing, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.PERSONAL_Addressline_1_is_empt
            objError.Help = My.Resources.Resources.The_addressline_1_entry_is_a_r
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.ValidateEmployee.AddressLine1Missing, objError)


            '----- BRELInfoSLA.LogInWithAccount
            objError = New GLBErrorInfoType
            ' Account login failures: not activated, blocked, and a wrong email and password
            ' combination. The last help text covers both a wrong email address and a wrong
            ' password, so the message does not reveal which of the two was at fault.
            objError.ErrorDescription = My.Resources.Resources.Account_not_activated
            objError.Help = My.Resources.Resources.The_account_has_not_been_activ
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.LogInWithAccount.AccountNotActivated, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.Account_blocked
            objError.Help = My.Resources.Resources.The_account_has_been_blocked_p
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.LogInWithAccount.AccountBlocked, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.The_combination_email_address_
            objError.Help = My.Resources.Resources.Eigher_the_email_address_is_in
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.LogInWithAccount.AccountPasswordIncorrect, objError)

            '----- BRELInfoSLA.SetVATCOCollObs
            objError = New GLBErrorInfoType
            ' Description and help are two separate resources whose names differ only by the
            ' trailing 0, so each must be edited on its own.
            objError.ErrorDescription = My.Resources.Resources.One_of_the_vat_codes_could_not
            objError.Help = My.Resources.Resources.One_of_the_vat_codes_could_not0
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.SetVATCOCollObs.VATCodeFailed, objError)

            '----- BRELInfoSLA.UpdatePasswordByToken
            objError = New GLBErrorInfoType
            ' Password change by token: the password and its confirmation differ, or the token is
            ' missing or invalid; the help notes that the token may have expired.
            objError.ErrorDescription = My.Resources.Resources.The_Password_and_the_password_
            objError.Help = My.Resources.Resources.Make_sure_the_values_for_passw
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.UpdatePasswordByToken.PasswordMismatch, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = My.Resources.Resources.The_provide_token_was_missing_
            objError.Help = My.Resources.Resources.The_used_token_might_have_expi
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.UpdatePasswordByToken.TokenMissingInvalid, objError)

            '----- BRELInfoSLA.GetCompanyOfPRPRelationUId
            objError = New GLBErrorInfoType
            ' A UID lookup that finds no customer.
            objError.ErrorDescription = My.Resources.Resources.No_customer_found_for_UID
            objError.Help = My.Resources.Resources.The_given_UID_is_not_found_as_
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.GetCompanyOfPRPRelationUId.NoCustomerFound, objError)

            '----- BRELInfoSLA.GetRELCompaByPurchaseIdentificationUid
            objError = New GLBErrorInfoType
            ' The opposite case to the previous group: an identification UID that matches several
            ' customers.
            objError.ErrorDescription = My.Resources.Resources.Multiple_customers_found_with_
            objError.Help = My.Resources.Resources.The_given_Indentification_UID_
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.GetRELCompaByPurchaseIdentificationUid.MultipleCustomersFound, objError)

            '----- BRELInfoSLA.Peppol
            objError = New GLBErrorInfoType
            ' Unlike every earlier entry, the four Peppol texts are string literals. They are not
            ' read from the resource file and do not change with the culture the resources resolve
            ' for.
            objError.ErrorDescription = "No Peppol id"
            objError.Help = "The selected relation has no Peppol id value"
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.Peppol.PeppolIdMissing, objError)

            objError = New GLBErrorInfoType
            ' Both this key and ValidateCompany.VATNrMissing describe an absent VAT number, but
            ' they are separate keys with separate texts, so raising one never shows the other's
            ' text.
            objError.ErrorDescription = "No VAT number"
            objError.Help = "Enter a valid VAT number for the selected relation"
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.Peppol.VATNumberMissing, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = "Already has a Peppol id assigned"
            objError.Help = "The relation already has a Peppol id assigned"
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.Peppol.PeppolIdAssigned, objError)

            objError = New GLBErrorInfoType
            objError.ErrorDescription = "Customer does not support Peppol"
            ' The help names the PeppolInvoice property in the INVOICING property group, so this
            ' literal must be updated by hand if that property or group is renamed.
            objError.Help = "If the customer supports Peppol, check the PeppolInvoice property in the INVOICING property group"
            Me.ErrorHandlerDict.Add(TRELErrorHandling.BRELInfoSLA.Peppol.PeppolNotSupported, objError)
        End Sub
    End Class
End Namespace
