Namespace My.Translates

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class Messages

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("TorsaNix.Messages", GetType(Messages).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property Bad_initialize_class() As String
            Get
                Return ResourceManager.GetString("Bad_initialize_class", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Change_password_not_all_right() As String
            Get
                Return ResourceManager.GetString("Change_password_not_all_right", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Change_password_not_all_right_with_errors() As String
            Get
                Return ResourceManager.GetString("Change_password_not_all_right_with_errors", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Change_remite_not_all_right() As String
            Get
                Return ResourceManager.GetString("Change_remite_not_all_right", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Change_remite_not_all_right_with_errors() As String
            Get
                Return ResourceManager.GetString("Change_remite_not_all_right_with_errors", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Distinct_actual_password() As String
            Get
                Return ResourceManager.GetString("Distinct_actual_password", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Lists_not_all_right() As String
            Get
                Return ResourceManager.GetString("Lists_not_all_right", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Lists_not_all_right_with_error() As String
            Get
                Return ResourceManager.GetString("Lists_not_all_right_with_error", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Not_add_list() As String
            Get
                Return ResourceManager.GetString("Not_add_list", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Not_add_list_with_error() As String
            Get
                Return ResourceManager.GetString("Not_add_list_with_error", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Not_address_book_loaded() As String
            Get
                Return ResourceManager.GetString("Not_address_book_loaded", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Not_address_book_loaded_with_errors() As String
            Get
                Return ResourceManager.GetString("Not_address_book_loaded_with_errors", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Not_credit_load() As String
            Get
                Return ResourceManager.GetString("Not_credit_load", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Not_credit_load_with_errors() As String
            Get
                Return ResourceManager.GetString("Not_credit_load_with_errors", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Not_del_list() As String
            Get
                Return ResourceManager.GetString("Not_del_list", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Not_del_list_with_error() As String
            Get
                Return ResourceManager.GetString("Not_del_list_with_error", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Not_folder_content_loaded() As String
            Get
                Return ResourceManager.GetString("Not_folder_content_loaded", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Not_folder_content_loaded_with_errors() As String
            Get
                Return ResourceManager.GetString("Not_folder_content_loaded_with_errors", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Not_load_good_XML() As String
            Get
                Return ResourceManager.GetString("Not_load_good_XML", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Not_load_XML() As String
            Get
                Return ResourceManager.GetString("Not_load_XML", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Not_massive_SMS() As String
            Get
                Return ResourceManager.GetString("Not_massive_SMS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Not_massive_SMS_with_error() As String
            Get
                Return ResourceManager.GetString("Not_massive_SMS_with_error", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Not_params_to_execute_command() As String
            Get
                Return ResourceManager.GetString("Not_params_to_execute_command", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Not_save_address_lists() As String
            Get
                Return ResourceManager.GetString("Not_save_address_lists", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Not_save_address_lists_with_errors() As String
            Get
                Return ResourceManager.GetString("Not_save_address_lists_with_errors", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Not_save_list() As String
            Get
                Return ResourceManager.GetString("Not_save_list", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Not_save_list_with_error() As String
            Get
                Return ResourceManager.GetString("Not_save_list_with_error", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Of_the_day() As String
            Get
                Return ResourceManager.GetString("Of_the_day", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Operation_not_executed() As String
            Get
                Return ResourceManager.GetString("Operation_not_executed", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Operation_not_executed_with_errors() As String
            Get
                Return ResourceManager.GetString("Operation_not_executed_with_errors", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SMS_not_send() As String
            Get
                Return ResourceManager.GetString("SMS_not_send", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SMS_not_send_with_errors() As String
            Get
                Return ResourceManager.GetString("SMS_not_send_with_errors", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SMS_programmed_at_time() As String
            Get
                Return ResourceManager.GetString("SMS_programmed_at_time", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Validation_not_all_right() As String
            Get
                Return ResourceManager.GetString("Validation_not_all_right", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Validation_not_all_right_with_error() As String
            Get
                Return ResourceManager.GetString("Validation_not_all_right_with_error", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
