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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("NorriNix.Resources", GetType(Resources).Assembly)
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
        '''   Looks up a localized string similar to Add order lines before the order can be activated.
        ''' </summary>
        Friend ReadOnly Property Add_order_lines_before_order_c() As String
            Get
                Return ResourceManager.GetString("Add_order_lines_before_order_c", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Add the parameter INV_PAR_INVOICETBL.
        ''' </summary>
        Friend ReadOnly Property Add_parameter_INV_PAR_INVOICET() As String
            Get
                Return ResourceManager.GetString("Add_parameter_INV_PAR_INVOICET", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Check the relation info.
        ''' </summary>
        Friend ReadOnly Property Check_Relation_Info() As String
            Get
                Return ResourceManager.GetString("Check_Relation_Info", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Check if the directory EmptyFiles exists and holds the table.
        ''' </summary>
        Friend ReadOnly Property Check_if_directory_EmmptyFiles() As String
            Get
                Return ResourceManager.GetString("Check_if_directory_EmmptyFiles", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Check the rights or check the database.
        ''' </summary>
        Friend ReadOnly Property Check_rights_or_check_database() As String
            Get
                Return ResourceManager.GetString("Check_rights_or_check_database", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Creation of a new invoice subdirectory failed.
        ''' </summary>
        Friend ReadOnly Property Creation_of_new_invoice_subdir() As String
            Get
                Return ResourceManager.GetString("Creation_of_new_invoice_subdir", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Issue with the region definition.
        ''' </summary>
        Friend ReadOnly Property Issue_with_region_definition() As String
            Get
                Return ResourceManager.GetString("Issue_with_region_definition", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to No order detail lines.
        ''' </summary>
        Friend ReadOnly Property No_order_detail_lines() As String
            Get
                Return ResourceManager.GetString("No_order_detail_lines", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Parameter INV_PAR_INVOICETBL is missing.
        ''' </summary>
        Friend ReadOnly Property Parameter_INV_PAR_INVOICETBL_i() As String
            Get
                Return ResourceManager.GetString("Parameter_INV_PAR_INVOICETBL_i", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Path does not exist.
        ''' </summary>
        Friend ReadOnly Property Path_does_not_exist() As String
            Get
                Return ResourceManager.GetString("Path_does_not_exist", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to The path to export the invoice to does not exist.
        ''' </summary>
        Friend ReadOnly Property Path_to_export_invoice_to_does() As String
            Get
                Return ResourceManager.GetString("Path_to_export_invoice_to_does", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Select an invoice.
        ''' </summary>
        Friend ReadOnly Property Select_an_inovice() As String
            Get
                Return ResourceManager.GetString("Select_an_inovice", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Table INVCNLNK not found in EmptyFiles.
        ''' </summary>
        Friend ReadOnly Property Table_INVCNLNK_not_found_in_em() As String
            Get
                Return ResourceManager.GetString("Table_INVCNLNK_not_found_in_em", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Table INVINVDT2 not found in EmptyFiles.
        ''' </summary>
        Friend ReadOnly Property Table_INVINVDT2_not_found_in_e() As String
            Get
                Return ResourceManager.GetString("Table_INVINVDT2_not_found_in_e", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Table INVINVHD2 not found in EmptyFiles.
        ''' </summary>
        Friend ReadOnly Property Table_INVINVHD2_not_found_in_e() As String
            Get
                Return ResourceManager.GetString("Table_INVINVHD2_not_found_in_e", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Table INVLOGAC not found in EmptyFiles.
        ''' </summary>
        Friend ReadOnly Property Table_INVLOGAC_not_found_in_em() As String
            Get
                Return ResourceManager.GetString("Table_INVLOGAC_not_found_in_em", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Table INVST00 not found in EmptyFiles.
        ''' </summary>
        Friend ReadOnly Property Table_INVST00_not_found_in_emp() As String
            Get
                Return ResourceManager.GetString("Table_INVST00_not_found_in_emp", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to Table INVTY00 not found in EmptyFiles.
        ''' </summary>
        Friend ReadOnly Property Table_INVTY00_not_found_in_emp() As String
            Get
                Return ResourceManager.GetString("Table_INVTY00_not_found_in_emp", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string similar to There was no invoice selected.
        ''' </summary>
        Friend ReadOnly Property There_was_no_invoice_selected_() As String
            Get
                Return ResourceManager.GetString("There_was_no_invoice_selected_", resourceCulture)
            End Get
        End Property

    End Module
End Namespace
