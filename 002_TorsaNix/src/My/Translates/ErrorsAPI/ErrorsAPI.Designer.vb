Namespace My.Translates.ErrorsAPI

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module ErrorsAPI

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("TorsaNix.ErrorsAPI", GetType(ErrorsAPI).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property CUENTA_INACTIVA() As String
            Get
                Return ResourceManager.GetString("CUENTA_INACTIVA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_ACCOUNT_EXISTS() As String
            Get
                Return ResourceManager.GetString("ERROR_ACCOUNT_EXISTS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_AGENDA_VACIA() As String
            Get
                Return ResourceManager.GetString("ERROR_AGENDA_VACIA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_CUENTA_NOACTIVA() As String
            Get
                Return ResourceManager.GetString("ERROR_CUENTA_NOACTIVA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_FAILED_LOGIN() As String
            Get
                Return ResourceManager.GetString("ERROR_FAILED_LOGIN", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_FOLDER_EMPTY() As String
            Get
                Return ResourceManager.GetString("ERROR_FOLDER_EMPTY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_INCORRECT_NEWPASSWORD() As String
            Get
                Return ResourceManager.GetString("ERROR_INCORRECT_NEWPASSWORD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_INCORRECT_REMITE() As String
            Get
                Return ResourceManager.GetString("ERROR_INCORRECT_REMITE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_LACKS_PARAM_CUENTA() As String
            Get
                Return ResourceManager.GetString("ERROR_LACKS_PARAM_CUENTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_LACKS_PARAM_DESTINO() As String
            Get
                Return ResourceManager.GetString("ERROR_LACKS_PARAM_DESTINO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_LACKS_PARAM_DOMINIO() As String
            Get
                Return ResourceManager.GetString("ERROR_LACKS_PARAM_DOMINIO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_LACKS_PARAM_FILE() As String
            Get
                Return ResourceManager.GetString("ERROR_LACKS_PARAM_FILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_LACKS_PARAM_FOLDER() As String
            Get
                Return ResourceManager.GetString("ERROR_LACKS_PARAM_FOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_LACKS_PARAM_IDS() As String
            Get
                Return ResourceManager.GetString("ERROR_LACKS_PARAM_IDS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_LACKS_PARAM_LIST() As String
            Get
                Return ResourceManager.GetString("ERROR_LACKS_PARAM_LIST", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_LACKS_PARAM_LISTA() As String
            Get
                Return ResourceManager.GetString("ERROR_LACKS_PARAM_LISTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_LACKS_PARAM_MENSAJE() As String
            Get
                Return ResourceManager.GetString("ERROR_LACKS_PARAM_MENSAJE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_LACKS_PARAM_NAMEFILE() As String
            Get
                Return ResourceManager.GetString("ERROR_LACKS_PARAM_NAMEFILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_LACKS_PARAM_NEWNAMELIST() As String
            Get
                Return ResourceManager.GetString("ERROR_LACKS_PARAM_NEWNAMELIST", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_LACKS_PARAM_NEWPASSWORD() As String
            Get
                Return ResourceManager.GetString("ERROR_LACKS_PARAM_NEWPASSWORD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_LACKS_PARAM_NUEVA_LISTA() As String
            Get
                Return ResourceManager.GetString("ERROR_LACKS_PARAM_NUEVA_LISTA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_LACKS_PARAM_OLDNAMELIST() As String
            Get
                Return ResourceManager.GetString("ERROR_LACKS_PARAM_OLDNAMELIST", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_LACKS_PARAM_PASSWORD() As String
            Get
                Return ResourceManager.GetString("ERROR_LACKS_PARAM_PASSWORD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_LACKS_PARAM_REMITE() As String
            Get
                Return ResourceManager.GetString("ERROR_LACKS_PARAM_REMITE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_LACKS_PARAM_SMS_N_MSGS() As String
            Get
                Return ResourceManager.GetString("ERROR_LACKS_PARAM_SMS_N_MSGS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_LACKS_PARAM_SMS_TO() As String
            Get
                Return ResourceManager.GetString("ERROR_LACKS_PARAM_SMS_TO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_LACKS_PARAM_URL() As String
            Get
                Return ResourceManager.GetString("ERROR_LACKS_PARAM_URL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_LOG_EMPTY() As String
            Get
                Return ResourceManager.GetString("ERROR_LOG_EMPTY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_PARAM_SMSNMSGS_() As String
            Get
                Return ResourceManager.GetString("ERROR_PARAM_SMSNMSGS_", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_SAVING_ACCOUNT() As String
            Get
                Return ResourceManager.GetString("ERROR_SAVING_ACCOUNT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_SAVING_FILE() As String
            Get
                Return ResourceManager.GetString("ERROR_SAVING_FILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_SEND_SMS_() As String
            Get
                Return ResourceManager.GetString("ERROR_SEND_SMS_", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_SEND_SMS_PARAM_MSG_EMPTY() As String
            Get
                Return ResourceManager.GetString("ERROR_SEND_SMS_PARAM_MSG_EMPTY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_SEND_SMS_PARAM_MSG_INCORRECT() As String
            Get
                Return ResourceManager.GetString("ERROR_SEND_SMS_PARAM_MSG_INCORRECT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_SEND_SMS_PARAM_PHONE_() As String
            Get
                Return ResourceManager.GetString("ERROR_SEND_SMS_PARAM_PHONE_", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_SEND_SMS_PARAM_TEXT_EMPTY() As String
            Get
                Return ResourceManager.GetString("ERROR_SEND_SMS_PARAM_TEXT_EMPTY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_SEND_SMS_PARAMS_NULL() As String
            Get
                Return ResourceManager.GetString("ERROR_SEND_SMS_PARAMS_NULL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_SEND_SMS_PARAMS_TEXT_URL_GT_115() As String
            Get
                Return ResourceManager.GetString("ERROR_SEND_SMS_PARAMS_TEXT_URL_GT_115", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_SEND_SMS_PUSH_PARAM_URL_EMPTY() As String
            Get
                Return ResourceManager.GetString("ERROR_SEND_SMS_PUSH_PARAM_URL_EMPTY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_SEND_SMS_PUSH_PARAM_URL_INCORRECT_FORMAT() As String
            Get
                Return ResourceManager.GetString("ERROR_SEND_SMS_PUSH_PARAM_URL_INCORRECT_FORMAT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_SEND_SMS_XML_RETURN_EMPTY() As String
            Get
                Return ResourceManager.GetString("ERROR_SEND_SMS_XML_RETURN_EMPTY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_SMS_ACCOUNT_INACTIVE() As String
            Get
                Return ResourceManager.GetString("ERROR_SMS_ACCOUNT_INACTIVE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_SMS_ACCOUNT_INACTIVE_DH4() As String
            Get
                Return ResourceManager.GetString("ERROR_SMS_ACCOUNT_INACTIVE_DH4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_SMS_BULK_NOT_ALLOWED() As String
            Get
                Return ResourceManager.GetString("ERROR_SMS_BULK_NOT_ALLOWED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_SMS_CREATING_NEW_LIST() As String
            Get
                Return ResourceManager.GetString("ERROR_SMS_CREATING_NEW_LIST", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_SMS_CREDIT_NOT_ENOUGH() As String
            Get
                Return ResourceManager.GetString("ERROR_SMS_CREDIT_NOT_ENOUGH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_SMS_EXISTS_LIST() As String
            Get
                Return ResourceManager.GetString("ERROR_SMS_EXISTS_LIST", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_SMS_LIST_NOT_ACCOUNT() As String
            Get
                Return ResourceManager.GetString("ERROR_SMS_LIST_NOT_ACCOUNT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERROR_SMS_TO_SAVE_CREDIT() As String
            Get
                Return ResourceManager.GetString("ERROR_SMS_TO_SAVE_CREDIT", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
