Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    '''   A strongly-typed resource class, for looking up localized strings, etc.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        ''' <summary>
        '''   Returns the cached ResourceManager instance used by this class.
        ''' </summary>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("LyREL_TYPES.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>
        '''   Overrides the current thread's CurrentUICulture property for all
        '''   resource lookups using this strongly typed resource class.
        ''' </summary>
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Account blocked.
        ''' </summary>
        Friend ReadOnly Property Account_blocked() As String
            Get
                Return ResourceManager.GetString("Account_blocked", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Account not activated.
        ''' </summary>
        Friend ReadOnly Property Account_not_activated() As String
            Get
                Return ResourceManager.GetString("Account_not_activated", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Add the endpoint URI to the relation parameters.
        ''' </summary>
        Friend ReadOnly Property Add_the_endpoint_URI_to_the_re() As String
            Get
                Return ResourceManager.GetString("Add_the_endpoint_URI_to_the_re", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Address line to be used for locating the relation.
        ''' </summary>
        Friend ReadOnly Property Address_line_to_be_used_for_lo() As String
            Get
                Return ResourceManager.GetString("Address_line_to_be_used_for_lo", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to An account was already created with this email address.
        ''' </summary>
        Friend ReadOnly Property An_account_was_already_created() As String
            Get
                Return ResourceManager.GetString("An_account_was_already_created", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to An error returned when calling the VIES service.
        ''' </summary>
        Friend ReadOnly Property An_error_returned_when_calling() As String
            Get
                Return ResourceManager.GetString("An_error_returned_when_calling", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Batch image
        ''' </summary>
        Friend ReadOnly Property Batch_image() As String
            Get
                Return ResourceManager.GetString("Batch_image", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Batch template
        ''' </summary>
        Friend ReadOnly Property Batch_template() As String
            Get
                Return ResourceManager.GetString("Batch_template", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to COMPANY: Address line 1 is empty.
        ''' </summary>
        Friend ReadOnly Property COMPANY_Addressline_1_is_empty() As String
            Get
                Return ResourceManager.GetString("COMPANY_Addressline_1_is_empty", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to COMPANY: No VAT number entered.
        ''' </summary>
        Friend ReadOnly Property COMPANY_No_VAT_nr_entered() As String
            Get
                Return ResourceManager.GetString("COMPANY_No_VAT_nr_entered", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to COMPANY: No city name entered.
        ''' </summary>
        Friend ReadOnly Property COMPANY_No_city_name_entered() As String
            Get
                Return ResourceManager.GetString("COMPANY_No_city_name_entered", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to COMPANY: No company information.
        ''' </summary>
        Friend ReadOnly Property COMPANY_No_company_information() As String
            Get
                Return ResourceManager.GetString("COMPANY_No_company_information", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to COMPANY: No country name entered.
        ''' </summary>
        Friend ReadOnly Property COMPANY_No_country_name_entere() As String
            Get
                Return ResourceManager.GetString("COMPANY_No_country_name_entere", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to COMPANY: No name entered.
        ''' </summary>
        Friend ReadOnly Property COMPANY_No_name_entered() As String
            Get
                Return ResourceManager.GetString("COMPANY_No_name_entered", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to COMPANY: No postal code entered.
        ''' </summary>
        Friend ReadOnly Property COMPANY_No_postalcode_entered() As String
            Get
                Return ResourceManager.GetString("COMPANY_No_postalcode_entered", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Check the scanner right file.
        ''' </summary>
        Friend ReadOnly Property Check_scanner_right_file() As String
            Get
                Return ResourceManager.GetString("Check_scanner_right_file", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Check the user.
        ''' </summary>
        Friend ReadOnly Property Check_user() As String
            Get
                Return ResourceManager.GetString("Check_user", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Check the user id of the employee.
        ''' </summary>
        Friend ReadOnly Property Check_user_id_of_the_employee() As String
            Get
                Return ResourceManager.GetString("Check_user_id_of_the_employee", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to DELIVERY: Address line 1 is empty.
        ''' </summary>
        Friend ReadOnly Property DELIVERY_Addressline_1_is_empt() As String
            Get
                Return ResourceManager.GetString("DELIVERY_Addressline_1_is_empt", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to DELIVERY: No city name entered.
        ''' </summary>
        Friend ReadOnly Property DELIVERY_No_city_name_entered() As String
            Get
                Return ResourceManager.GetString("DELIVERY_No_city_name_entered", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to DELIVERY: No country name entered.
        ''' </summary>
        Friend ReadOnly Property DELIVERY_No_country_name_enter() As String
            Get
                Return ResourceManager.GetString("DELIVERY_No_country_name_enter", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to DELIVERY: No delivery information.
        ''' </summary>
        Friend ReadOnly Property DELIVERY_No_delivery_informati() As String
            Get
                Return ResourceManager.GetString("DELIVERY_No_delivery_informati", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to DELIVERY: No name entered.
        ''' </summary>
        Friend ReadOnly Property DELIVERY_No_name_entered() As String
            Get
                Return ResourceManager.GetString("DELIVERY_No_name_entered", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to DELIVERY: No postal code entered.
        ''' </summary>
        Friend ReadOnly Property DELIVERY_No_postalcode_entered() As String
            Get
                Return ResourceManager.GetString("DELIVERY_No_postalcode_entered", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Directory path location for documents of communication.
        ''' </summary>
        Friend ReadOnly Property Directory_path_location_for_do() As String
            Get
                Return ResourceManager.GetString("Directory_path_location_for_do", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Directory path location for license templates.
        ''' </summary>
        Friend ReadOnly Property Directory_path_location_for_li() As String
            Get
                Return ResourceManager.GetString("Directory_path_location_for_li", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Directory path location for relation documents.
        ''' </summary>
        Friend ReadOnly Property Directory_path_location_for_re() As String
            Get
                Return ResourceManager.GetString("Directory_path_location_for_re", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Disable the map
        ''' </summary>
        Friend ReadOnly Property Disable_the_map() As String
            Get
                Return ResourceManager.GetString("Disable_the_map", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Document path
        ''' </summary>
        Friend ReadOnly Property DocumentPath() As String
            Get
                Return ResourceManager.GetString("DocumentPath", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Document path for communication
        ''' </summary>
        Friend ReadOnly Property Document_path_for_communicatio() As String
            Get
                Return ResourceManager.GetString("Document_path_for_communicatio", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Document path license templates
        ''' </summary>
        Friend ReadOnly Property Document_path_license_template() As String
            Get
                Return ResourceManager.GetString("Document_path_license_template", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Either the email address is incorrect or the password is wrong.
        ''' </summary>
        Friend ReadOnly Property Eigher_the_email_address_is_in() As String
            Get
                Return ResourceManager.GetString("Eigher_the_email_address_is_in", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Email body for mailing licenses.
        ''' </summary>
        Friend ReadOnly Property Email_body_for_mailing_license() As String
            Get
                Return ResourceManager.GetString("Email_body_for_mailing_license", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Email body licenses
        ''' </summary>
        Friend ReadOnly Property Email_body_licenses() As String
            Get
                Return ResourceManager.GetString("Email_body_licenses", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Email subject for mailing the licenses.
        ''' </summary>
        Friend ReadOnly Property Email_subject_for_mailing_the_() As String
            Get
                Return ResourceManager.GetString("Email_subject_for_mailing_the_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Email subject licenses
        ''' </summary>
        Friend ReadOnly Property Email_subject_licenses() As String
            Get
                Return ResourceManager.GetString("Email_subject_licenses", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Endpoint for the European VIES service.
        ''' </summary>
        Friend ReadOnly Property Endpoint_for_the_european_VIES() As String
            Get
                Return ResourceManager.GetString("Endpoint_for_the_european_VIES", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Fill in the right path to the batch template file.
        ''' </summary>
        Friend ReadOnly Property Fill_in_the_right_path_to_the_() As String
            Get
                Return ResourceManager.GetString("Fill_in_the_right_path_to_the_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Hide search window
        ''' </summary>
        Friend ReadOnly Property Hide_search_window() As String
            Get
                Return ResourceManager.GetString("Hide_search_window", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Hide the search window when opening a relation.
        ''' </summary>
        Friend ReadOnly Property Hide_the_search_window_when_op() As String
            Get
                Return ResourceManager.GetString("Hide_the_search_window_when_op", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Key for accessing the open street map service.
        ''' </summary>
        Friend ReadOnly Property Key_for_accessing_the_open_str() As String
            Get
                Return ResourceManager.GetString("Key_for_accessing_the_open_str", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Log out from the other machine or contact the administrator.
        ''' </summary>
        Friend ReadOnly Property Logout_from_other_machine_or_c() As String
            Get
                Return ResourceManager.GetString("Logout_from_other_machine_or_c", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Make sure the password contains at least one special character.
        ''' </summary>
        Friend ReadOnly Property Make_sure_the_password_contain() As String
            Get
                Return ResourceManager.GetString("Make_sure_the_password_contain", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Make sure the password contains at least one number.
        ''' </summary>
        Friend ReadOnly Property Make_sure_the_pasword_contains() As String
            Get
                Return ResourceManager.GetString("Make_sure_the_pasword_contains", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Make sure the printer is connected.
        ''' </summary>
        Friend ReadOnly Property Make_sure_the_printer_is_conne() As String
            Get
                Return ResourceManager.GetString("Make_sure_the_printer_is_conne", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Make sure the values for password and password confirmation are the same.
        ''' </summary>
        Friend ReadOnly Property Make_sure_the_values_for_passw() As String
            Get
                Return ResourceManager.GetString("Make_sure_the_values_for_passw", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to MapQuest key
        ''' </summary>
        Friend ReadOnly Property MapQuest_key() As String
            Get
                Return ResourceManager.GetString("MapQuest_key", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Master address line
        ''' </summary>
        Friend ReadOnly Property Master_address_line() As String
            Get
                Return ResourceManager.GetString("Master_address_line", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Multiple customers found with this identification UID.
        ''' </summary>
        Friend ReadOnly Property Multiple_customers_found_with_() As String
            Get
                Return ResourceManager.GetString("Multiple_customers_found_with_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to No company information was provided.
        ''' </summary>
        Friend ReadOnly Property No_company_information_was_pro() As String
            Get
                Return ResourceManager.GetString("No_company_information_was_pro", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to No customer found for UID.
        ''' </summary>
        Friend ReadOnly Property No_customer_found_for_UID() As String
            Get
                Return ResourceManager.GetString("No_customer_found_for_UID", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to No delivery information was provided.
        ''' </summary>
        Friend ReadOnly Property No_delivery_information_was_pr() As String
            Get
                Return ResourceManager.GetString("No_delivery_information_was_pr", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to No password was provided.
        ''' </summary>
        Friend ReadOnly Property No_password_was_provided() As String
            Get
                Return ResourceManager.GetString("No_password_was_provided", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to No personal information was provided.
        ''' </summary>
        Friend ReadOnly Property No_personal_information_was_pr() As String
            Get
                Return ResourceManager.GetString("No_personal_information_was_pr", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to One of the VAT codes could not be saved.
        ''' </summary>
        Friend ReadOnly Property One_of_the_vat_codes_could_not() As String
            Get
                Return ResourceManager.GetString("One_of_the_vat_codes_could_not", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to One of the VAT codes could not be saved; check the VAT codes and try again.
        ''' </summary>
        Friend ReadOnly Property One_of_the_vat_codes_could_not0() As String
            Get
                Return ResourceManager.GetString("One_of_the_vat_codes_could_not0", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to PERSONAL: Address line 1 is empty.
        ''' </summary>
        Friend ReadOnly Property PERSONAL_Addressline_1_is_empt() As String
            Get
                Return ResourceManager.GetString("PERSONAL_Addressline_1_is_empt", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to PERSONAL: Email already in use.
        ''' </summary>
        Friend ReadOnly Property PERSONAL_Email_already_in_use() As String
            Get
                Return ResourceManager.GetString("PERSONAL_Email_already_in_use", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to PERSONAL: No city name entered.
        ''' </summary>
        Friend ReadOnly Property PERSONAL_No_city_name_entered() As String
            Get
                Return ResourceManager.GetString("PERSONAL_No_city_name_entered", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to PERSONAL: No country name entered.
        ''' </summary>
        Friend ReadOnly Property PERSONAL_No_country_name_enter() As String
            Get
                Return ResourceManager.GetString("PERSONAL_No_country_name_enter", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to PERSONAL: No name entered.
        ''' </summary>
        Friend ReadOnly Property PERSONAL_No_name_entered() As String
            Get
                Return ResourceManager.GetString("PERSONAL_No_name_entered", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to PERSONAL: No personal information.
        ''' </summary>
        Friend ReadOnly Property PERSONAL_No_personal_informati() As String
            Get
                Return ResourceManager.GetString("PERSONAL_No_personal_informati", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to PERSONAL: No postal code entered.
        ''' </summary>
        Friend ReadOnly Property PERSONAL_No_postalcode_entered() As String
            Get
                Return ResourceManager.GetString("PERSONAL_No_postalcode_entered", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Path of the reports templates.
        ''' </summary>
        Friend ReadOnly Property Path_of_the_reports_templates_() As String
            Get
                Return ResourceManager.GetString("Path_of_the_reports_templates_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Please check the badge number.
        ''' </summary>
        Friend ReadOnly Property Please_check_badgenumber() As String
            Get
                Return ResourceManager.GetString("Please_check_badgenumber", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Please provide a password.
        ''' </summary>
        Friend ReadOnly Property Please_provide_a_password() As String
            Get
                Return ResourceManager.GetString("Please_provide_a_password", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Please provide a password of sufficient length.
        ''' </summary>
        Friend ReadOnly Property Please_provide_a_password_of_s() As String
            Get
                Return ResourceManager.GetString("Please_provide_a_password_of_s", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Printer IP address
        ''' </summary>
        Friend ReadOnly Property Printer_IP_adress() As String
            Get
                Return ResourceManager.GetString("Printer_IP_adress", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Printer mode
        ''' </summary>
        Friend ReadOnly Property Printer_mode() As String
            Get
                Return ResourceManager.GetString("Printer_mode", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Printer name
        ''' </summary>
        Friend ReadOnly Property Printer_name() As String
            Get
                Return ResourceManager.GetString("Printer_name", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Printer port
        ''' </summary>
        Friend ReadOnly Property Printer_port() As String
            Get
                Return ResourceManager.GetString("Printer_port", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Reports path
        ''' </summary>
        Friend ReadOnly Property Reports_Path() As String
            Get
                Return ResourceManager.GetString("Reports_Path", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Restart the Thrift endpoint.
        ''' </summary>
        Friend ReadOnly Property Restart_the_thrift_endpoint() As String
            Get
                Return ResourceManager.GetString("Restart_the_thrift_endpoint", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to SECURITY: The password does not contain a number.
        ''' </summary>
        Friend ReadOnly Property SECURITY_The_pasword_does_not_() As String
            Get
                Return ResourceManager.GetString("SECURITY_The_pasword_does_not_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to SECURITY: The password does not contain a special character.
        ''' </summary>
        Friend ReadOnly Property SECURITY_The_pasword_does_not_0() As String
            Get
                Return ResourceManager.GetString("SECURITY_The_pasword_does_not_0", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The IP address of the printer.
        ''' </summary>
        Friend ReadOnly Property The_IP_adress_of_the_printer() As String
            Get
                Return ResourceManager.GetString("The_IP_adress_of_the_printer", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The IP port of the printer.
        ''' </summary>
        Friend ReadOnly Property The_IP_port_of_the_printer() As String
            Get
                Return ResourceManager.GetString("The_IP_port_of_the_printer", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The password and the password confirmation do not match.
        ''' </summary>
        Friend ReadOnly Property The_Password_and_the_password_() As String
            Get
                Return ResourceManager.GetString("The_Password_and_the_password_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The VAT number is a required field.
        ''' </summary>
        Friend ReadOnly Property The_VAT_nr_is_a_required_field() As String
            Get
                Return ResourceManager.GetString("The_VAT_nr_is_a_required_field", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The VIES endpoint address is missing or invalid.
        ''' </summary>
        Friend ReadOnly Property The_VIES_endpoint_address_is_m() As String
            Get
                Return ResourceManager.GetString("The_VIES_endpoint_address_is_m", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The VIES service might be down; try again later.
        ''' </summary>
        Friend ReadOnly Property The_VIES_service_might_be_down() As String
            Get
                Return ResourceManager.GetString("The_VIES_service_might_be_down", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The account has been blocked; please contact the administrator.
        ''' </summary>
        Friend ReadOnly Property The_account_has_been_blocked_p() As String
            Get
                Return ResourceManager.GetString("The_account_has_been_blocked_p", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The account has not been activated yet.
        ''' </summary>
        Friend ReadOnly Property The_account_has_not_been_activ() As String
            Get
                Return ResourceManager.GetString("The_account_has_not_been_activ", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The address line 1 entry is a required field.
        ''' </summary>
        Friend ReadOnly Property The_addressline_1_entry_is_a_r() As String
            Get
                Return ResourceManager.GetString("The_addressline_1_entry_is_a_r", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The batch template file does not exist.
        ''' </summary>
        Friend ReadOnly Property The_batch_template_file_does_n() As String
            Get
                Return ResourceManager.GetString("The_batch_template_file_does_n", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The city name is a required field.
        ''' </summary>
        Friend ReadOnly Property The_city_name_is_a_required_fi() As String
            Get
                Return ResourceManager.GetString("The_city_name_is_a_required_fi", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The combination of email address and password is not valid.
        ''' </summary>
        Friend ReadOnly Property The_combination_email_address_() As String
            Get
                Return ResourceManager.GetString("The_combination_email_address_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The country name is a required field.
        ''' </summary>
        Friend ReadOnly Property The_country_name_is_a_required() As String
            Get
                Return ResourceManager.GetString("The_country_name_is_a_required", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The given identification UID is used by more than one customer.
        ''' </summary>
        Friend ReadOnly Property The_given_Indentification_UID_() As String
            Get
                Return ResourceManager.GetString("The_given_Indentification_UID_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The given UID is not found as a customer.
        ''' </summary>
        Friend ReadOnly Property The_given_UID_is_not_found_as_() As String
            Get
                Return ResourceManager.GetString("The_given_UID_is_not_found_as_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The location of the logo for the batch.
        ''' </summary>
        Friend ReadOnly Property The_location_of_the_logo_for_t() As String
            Get
                Return ResourceManager.GetString("The_location_of_the_logo_for_t", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The location of the template file for the batch.
        ''' </summary>
        Friend ReadOnly Property The_location_of_the_template_f() As String
            Get
                Return ResourceManager.GetString("The_location_of_the_template_f", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The map will be disabled when this is set.
        ''' </summary>
        Friend ReadOnly Property The_map_will_be_disabled_when_() As String
            Get
                Return ResourceManager.GetString("The_map_will_be_disabled_when_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The mode of the printer (USB, TCP).
        ''' </summary>
        Friend ReadOnly Property The_mode_of_the_printer_USB_TC() As String
            Get
                Return ResourceManager.GetString("The_mode_of_the_printer_USB_TC", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The name is a required field.
        ''' </summary>
        Friend ReadOnly Property The_name_is_a_required_field() As String
            Get
                Return ResourceManager.GetString("The_name_is_a_required_field", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The name of the printer if you use a USB printer.
        ''' </summary>
        Friend ReadOnly Property The_name_of_the_printer_if_you() As String
            Get
                Return ResourceManager.GetString("The_name_of_the_printer_if_you", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The postal code is a required field.
        ''' </summary>
        Friend ReadOnly Property The_postalcode_is_a_required_f() As String
            Get
                Return ResourceManager.GetString("The_postalcode_is_a_required_f", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The provided token was missing or invalid.
        ''' </summary>
        Friend ReadOnly Property The_provide_token_was_missing_() As String
            Get
                Return ResourceManager.GetString("The_provide_token_was_missing_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The provided VAT number is not valid.
        ''' </summary>
        Friend ReadOnly Property The_provided_VATNumber_is_not_() As String
            Get
                Return ResourceManager.GetString("The_provided_VATNumber_is_not_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The provided password was too short.
        ''' </summary>
        Friend ReadOnly Property The_provided_password_was_to_s() As String
            Get
                Return ResourceManager.GetString("The_provided_password_was_to_s", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The used token might have expired; request a new one.
        ''' </summary>
        Friend ReadOnly Property The_used_token_might_have_expi() As String
            Get
                Return ResourceManager.GetString("The_used_token_might_have_expi", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to There is no printer found.
        ''' </summary>
        Friend ReadOnly Property There_is_no_printer_found() As String
            Get
                Return ResourceManager.GetString("There_is_no_printer_found", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Thrift endpoint is down, unable to connect.
        ''' </summary>
        Friend ReadOnly Property Thrift_endpoint_is_down_unable() As String
            Get
                Return ResourceManager.GetString("Thrift_endpoint_is_down_unable", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Unknown scanner right file.
        ''' </summary>
        Friend ReadOnly Property Unknown_scanner_right_file() As String
            Get
                Return ResourceManager.GetString("Unknown_scanner_right_file", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Unknown user.
        ''' </summary>
        Friend ReadOnly Property Unknown_user() As String
            Get
                Return ResourceManager.GetString("Unknown_user", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Unknown user id.
        ''' </summary>
        Friend ReadOnly Property Unknown_user_Id() As String
            Get
                Return ResourceManager.GetString("Unknown_user_Id", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to User logged on at another machine.
        ''' </summary>
        Friend ReadOnly Property User_logged_on_other_machine() As String
            Get
                Return ResourceManager.GetString("User_logged_on_other_machine", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to VIES endpoint
        ''' </summary>
        Friend ReadOnly Property VIES_Endpoint() As String
            Get
                Return ResourceManager.GetString("VIES_Endpoint", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Verify that the provided VAT number is correct.
        ''' </summary>
        Friend ReadOnly Property Verify_that_the_provided_VATNu() As String
            Get
                Return ResourceManager.GetString("Verify_that_the_provided_VATNu", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Wrong badge number.
        ''' </summary>
        Friend ReadOnly Property Wrong_badgenumber() As String
            Get
                Return ResourceManager.GetString("Wrong_badgenumber", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to 1, 2, 3 (address line 1 is the default)
        ''' </summary>
        Friend ReadOnly Property _1_2_3_Address_line_1_is_defau() As String
            Get
                Return ResourceManager.GetString("_1_2_3_Address_line_1_is_defau", resourceCulture)
            End Get
        End Property

    End Module
End Namespace
