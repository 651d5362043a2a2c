Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class Messages
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZenviTro.Messages", GetType(Messages).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property Actual_pass_needed() As String
            Get
                Return ResourceManager.GetString("Actual_pass_needed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Add_contact() As String
            Get
                Return ResourceManager.GetString("Add_contact", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Application_must_update() As String
            Get
                Return ResourceManager.GetString("Application_must_update", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Application_should_update() As String
            Get
                Return ResourceManager.GetString("Application_should_update", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Archivo() As String
            Get
                Return ResourceManager.GetString("Archivo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Ask_disconnect() As String
            Get
                Return ResourceManager.GetString("Ask_disconnect", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Ask_first_row_with_headers() As String
            Get
                Return ResourceManager.GetString("Ask_first_row_with_headers", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Ask_for_add_unknown_contact() As String
            Get
                Return ResourceManager.GetString("Ask_for_add_unknown_contact", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Ask_save_image() As String
            Get
                Return ResourceManager.GetString("Ask_save_image", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Change_password_all_right() As String
            Get
                Return ResourceManager.GetString("Change_password_all_right", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Change_remite_all_right() As String
            Get
                Return ResourceManager.GetString("Change_remite_all_right", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Collecting_data_Excel() As String
            Get
                Return ResourceManager.GetString("Collecting_data_Excel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Collecting_data_Outlook() As String
            Get
                Return ResourceManager.GetString("Collecting_data_Outlook", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Confirm_delete_contact() As String
            Get
                Return ResourceManager.GetString("Confirm_delete_contact", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Confirm_delete_lists() As String
            Get
                Return ResourceManager.GetString("Confirm_delete_lists", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Confirm_overwrite() As String
            Get
                Return ResourceManager.GetString("Confirm_overwrite", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Contacto_de_x_a_y_de_total() As String
            Get
                Return ResourceManager.GetString("Contacto_de_x_a_y_de_total", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Content_file_not_valid() As String
            Get
                Return ResourceManager.GetString("Content_file_not_valid", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Continue_deleting_with_actual_error() As String
            Get
                Return ResourceManager.GetString("Continue_deleting_with_actual_error", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Directory_not_found() As String
            Get
                Return ResourceManager.GetString("Directory_not_found", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Distinct_new_password() As String
            Get
                Return ResourceManager.GetString("Distinct_new_password", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EnvioSMS_Falta_destinatario() As String
            Get
                Return ResourceManager.GetString("EnvioSMS_Falta_destinatario", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EnvioSMS_Falta_remite() As String
            Get
                Return ResourceManager.GetString("EnvioSMS_Falta_remite", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EnvioSMS_Falta_texto() As String
            Get
                Return ResourceManager.GetString("EnvioSMS_Falta_texto", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Err() As String
            Get
                Return ResourceManager.GetString("Err", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Excel_not_instaled() As String
            Get
                Return ResourceManager.GetString("Excel_not_instaled", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Export_data_OK() As String
            Get
                Return ResourceManager.GetString("Export_data_OK", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Exportando_SMS_a_() As String
            Get
                Return ResourceManager.GetString("Exportando_SMS_a_", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property File_Excel() As String
            Get
                Return ResourceManager.GetString("File_Excel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property File_to_collect() As String
            Get
                Return ResourceManager.GetString("File_to_collect", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Fill_all_data() As String
            Get
                Return ResourceManager.GetString("Fill_all_data", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Go_on() As String
            Get
                Return ResourceManager.GetString("Go_on", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Lack_name_address() As String
            Get
                Return ResourceManager.GetString("Lack_name_address", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Lack_name_list() As String
            Get
                Return ResourceManager.GetString("Lack_name_list", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Lack_number_address() As String
            Get
                Return ResourceManager.GetString("Lack_number_address", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Loading_address_book() As String
            Get
                Return ResourceManager.GetString("Loading_address_book", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Loading_historic() As String
            Get
                Return ResourceManager.GetString("Loading_historic", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Loading_lists() As String
            Get
                Return ResourceManager.GetString("Loading_lists", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Loading_massive_historic() As String
            Get
                Return ResourceManager.GetString("Loading_massive_historic", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Must_select_option() As String
            Get
                Return ResourceManager.GetString("Must_select_option", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property New_pass_needed() As String
            Get
                Return ResourceManager.GetString("New_pass_needed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property No_data_Outlook() As String
            Get
                Return ResourceManager.GetString("No_data_Outlook", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Not_del_address_book() As String
            Get
                Return ResourceManager.GetString("Not_del_address_book", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Not_del_address_book_with_erorrs() As String
            Get
                Return ResourceManager.GetString("Not_del_address_book_with_erorrs", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Not_disc() As String
            Get
                Return ResourceManager.GetString("Not_disc", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Not_enough_credit() As String
            Get
                Return ResourceManager.GetString("Not_enough_credit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Not_import_data() As String
            Get
                Return ResourceManager.GetString("Not_import_data", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Not_save_address_book() As String
            Get
                Return ResourceManager.GetString("Not_save_address_book", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Not_save_address_book_with_erorrs() As String
            Get
                Return ResourceManager.GetString("Not_save_address_book_with_erorrs", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Not_save_file_in_use() As String
            Get
                Return ResourceManager.GetString("Not_save_file_in_use", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Not_send_SMS_exceded_when_enumerate() As String
            Get
                Return ResourceManager.GetString("Not_send_SMS_exceded_when_enumerate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Not_sent_to() As String
            Get
                Return ResourceManager.GetString("Not_sent_to", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Not_supported_image_format() As String
            Get
                Return ResourceManager.GetString("Not_supported_image_format", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Number_unknown() As String
            Get
                Return ResourceManager.GetString("Number_unknown", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Operation_cancelled() As String
            Get
                Return ResourceManager.GetString("Operation_cancelled", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Operation_not_executed_with_errors() As String
            Get
                Return ResourceManager.GetString("Operation_not_executed_with_errors", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Outlook_not_instaled() As String
            Get
                Return ResourceManager.GetString("Outlook_not_instaled", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Pass_change() As String
            Get
                Return ResourceManager.GetString("Pass_change", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Pass_change_actual() As String
            Get
                Return ResourceManager.GetString("Pass_change_actual", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Pass_change_new() As String
            Get
                Return ResourceManager.GetString("Pass_change_new", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Pass_change_new_repeat() As String
            Get
                Return ResourceManager.GetString("Pass_change_new_repeat", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Password_needed() As String
            Get
                Return ResourceManager.GetString("Password_needed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Proccess_running_exit_anyway() As String
            Get
                Return ResourceManager.GetString("Proccess_running_exit_anyway", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Process_running_action_anyway() As String
            Get
                Return ResourceManager.GetString("Process_running_action_anyway", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Programmed_be_after() As String
            Get
                Return ResourceManager.GetString("Programmed_be_after", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Re_new_pass_needed() As String
            Get
                Return ResourceManager.GetString("Re_new_pass_needed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Select_column_with_names() As String
            Get
                Return ResourceManager.GetString("Select_column_with_names", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Select_column_with_numbers() As String
            Get
                Return ResourceManager.GetString("Select_column_with_numbers", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Select_file_to_send() As String
            Get
                Return ResourceManager.GetString("Select_file_to_send", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Select_folder_Outlook() As String
            Get
                Return ResourceManager.GetString("Select_folder_Outlook", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Select_preference_options_image_to_send() As String
            Get
                Return ResourceManager.GetString("Select_preference_options_image_to_send", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Select_sheet_to_collect() As String
            Get
                Return ResourceManager.GetString("Select_sheet_to_collect", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Selected_file_not_exists() As String
            Get
                Return ResourceManager.GetString("Selected_file_not_exists", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Sent() As String
            Get
                Return ResourceManager.GetString("Sent", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Sent_to() As String
            Get
                Return ResourceManager.GetString("Sent_to", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SentMail() As String
            Get
                Return ResourceManager.GetString("SentMail", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Separator_needed() As String
            Get
                Return ResourceManager.GetString("Separator_needed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SMS_de_x_a_y_de_total() As String
            Get
                Return ResourceManager.GetString("SMS_de_x_a_y_de_total", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SMS_pending_to_send() As String
            Get
                Return ResourceManager.GetString("SMS_pending_to_send", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SMS_send_but_not_to_all() As String
            Get
                Return ResourceManager.GetString("SMS_send_but_not_to_all", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Sort_SMS() As String
            Get
                Return ResourceManager.GetString("Sort_SMS", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Sure_delete_all_contacts() As String
            Get
                Return ResourceManager.GetString("Sure_delete_all_contacts", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Sure_send_SMSs() As String
            Get
                Return ResourceManager.GetString("Sure_send_SMSs", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Sure_send_SMSs_after_preparations() As String
            Get
                Return ResourceManager.GetString("Sure_send_SMSs_after_preparations", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property There_are_not_SMSs() As String
            Get
                Return ResourceManager.GetString("There_are_not_SMSs", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property User_needed() As String
            Get
                Return ResourceManager.GetString("User_needed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Waiting() As String
            Get
                Return ResourceManager.GetString("Waiting", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
