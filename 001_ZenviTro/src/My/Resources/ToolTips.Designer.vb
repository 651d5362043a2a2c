Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class ToolTips

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZenviTro.ToolTips", GetType(ToolTips).Assembly)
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

        Friend Shared ReadOnly Property frmMain_buAddAddr() As String
            Get
                Return ResourceManager.GetString("frmMain.buAddAddr", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buAddAddrRetardado() As String
            Get
                Return ResourceManager.GetString("frmMain.buAddAddrRetardado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buAddAddrToSend() As String
            Get
                Return ResourceManager.GetString("frmMain.buAddAddrToSend", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buAddAllAddr() As String
            Get
                Return ResourceManager.GetString("frmMain.buAddAllAddr", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buAddBook() As String
            Get
                Return ResourceManager.GetString("frmMain.buAddBook", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buAddList() As String
            Get
                Return ResourceManager.GetString("frmMain.buAddList", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buAddListRetardado() As String
            Get
                Return ResourceManager.GetString("frmMain.buAddListRetardado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buAddListToSend() As String
            Get
                Return ResourceManager.GetString("frmMain.buAddListToSend", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buAddMultimedia() As String
            Get
                Return ResourceManager.GetString("frmMain.buAddMultimedia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buDelAddr() As String
            Get
                Return ResourceManager.GetString("frmMain.buDelAddr", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buDelAllAddr() As String
            Get
                Return ResourceManager.GetString("frmMain.buDelAllAddr", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buDelBook() As String
            Get
                Return ResourceManager.GetString("frmMain.buDelBook", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buDelList() As String
            Get
                Return ResourceManager.GetString("frmMain.buDelList", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buFirstBook() As String
            Get
                Return ResourceManager.GetString("frmMain.buFirstBook", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buFirstHistoric() As String
            Get
                Return ResourceManager.GetString("frmMain.buFirstHistoric", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buFirstHistoricMassive() As String
            Get
                Return ResourceManager.GetString("frmMain.buFirstHistoricMassive", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buFirstList() As String
            Get
                Return ResourceManager.GetString("frmMain.buFirstList", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buLastBook() As String
            Get
                Return ResourceManager.GetString("frmMain.buLastBook", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buLastHistoric() As String
            Get
                Return ResourceManager.GetString("frmMain.buLastHistoric", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buLastHistoricMassive() As String
            Get
                Return ResourceManager.GetString("frmMain.buLastHistoricMassive", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buLastList() As String
            Get
                Return ResourceManager.GetString("frmMain.buLastList", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buLimpiarRetardado() As String
            Get
                Return ResourceManager.GetString("frmMain.buLimpiarRetardado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buLimpiarToSend() As String
            Get
                Return ResourceManager.GetString("frmMain.buLimpiarToSend", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buLoadBook() As String
            Get
                Return ResourceManager.GetString("frmMain.buLoadBook", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buLoadBookMultimedia() As String
            Get
                Return ResourceManager.GetString("frmMain.buLoadBookMultimedia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buLoadBookRetardado() As String
            Get
                Return ResourceManager.GetString("frmMain.buLoadBookRetardado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buLoadBookToSend() As String
            Get
                Return ResourceManager.GetString("frmMain.buLoadBookToSend", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buLoadHistoric() As String
            Get
                Return ResourceManager.GetString("frmMain.buLoadHistoric", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buLoadHistoricMassive() As String
            Get
                Return ResourceManager.GetString("frmMain.buLoadHistoricMassive", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buLoadList() As String
            Get
                Return ResourceManager.GetString("frmMain.buLoadList", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buLoadListRetardado() As String
            Get
                Return ResourceManager.GetString("frmMain.buLoadListRetardado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buLoadListToSend() As String
            Get
                Return ResourceManager.GetString("frmMain.buLoadListToSend", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buNextBook() As String
            Get
                Return ResourceManager.GetString("frmMain.buNextBook", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buNextHistoric() As String
            Get
                Return ResourceManager.GetString("frmMain.buNextHistoric", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buNextHistoricMassive() As String
            Get
                Return ResourceManager.GetString("frmMain.buNextHistoricMassive", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buNextList() As String
            Get
                Return ResourceManager.GetString("frmMain.buNextList", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buNextSnd() As String
            Get
                Return ResourceManager.GetString("frmMain.buNextSnd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buPlaySnd() As String
            Get
                Return ResourceManager.GetString("frmMain.buPlaySnd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buPreviousBook() As String
            Get
                Return ResourceManager.GetString("frmMain.buPreviousBook", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buPreviousHistoric() As String
            Get
                Return ResourceManager.GetString("frmMain.buPreviousHistoric", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buPreviousHistoricMassive() As String
            Get
                Return ResourceManager.GetString("frmMain.buPreviousHistoricMassive", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buPreviousList() As String
            Get
                Return ResourceManager.GetString("frmMain.buPreviousList", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buPreviousSnd() As String
            Get
                Return ResourceManager.GetString("frmMain.buPreviousSnd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buSaveBook() As String
            Get
                Return ResourceManager.GetString("frmMain.buSaveBook", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buSaveList() As String
            Get
                Return ResourceManager.GetString("frmMain.buSaveList", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buSend() As String
            Get
                Return ResourceManager.GetString("frmMain.buSend", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buSendMultimedia() As String
            Get
                Return ResourceManager.GetString("frmMain.buSendMultimedia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buSendRetardado() As String
            Get
                Return ResourceManager.GetString("frmMain.buSendRetardado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_buStopSnd() As String
            Get
                Return ResourceManager.GetString("frmMain.buStopSnd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_cbIdioma() As String
            Get
                Return ResourceManager.GetString("frmMain.cbIdioma", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_chkDividePalabras() As String
            Get
                Return ResourceManager.GetString("frmMain.chkDividePalabras", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_chkSaveUnknownContact() As String
            Get
                Return ResourceManager.GetString("frmMain.chkSaveUnknownContact", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_chkShowNext() As String
            Get
                Return ResourceManager.GetString("frmMain.chkShowNext", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_chkUnicode() As String
            Get
                Return ResourceManager.GetString("frmMain.chkUnicode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_chkWorkInLocal() As String
            Get
                Return ResourceManager.GetString("frmMain.chkWorkInLocal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_lvBookContenidos() As String
            Get
                Return ResourceManager.GetString("frmMain.lvBookContenidos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_lvBookMultimedia() As String
            Get
                Return ResourceManager.GetString("frmMain.lvBookMultimedia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_lvBookNoContenidos() As String
            Get
                Return ResourceManager.GetString("frmMain.lvBookNoContenidos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_lvBookRetardado() As String
            Get
                Return ResourceManager.GetString("frmMain.lvBookRetardado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_lvBookToSend() As String
            Get
                Return ResourceManager.GetString("frmMain.lvBookToSend", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_lvFilesImages() As String
            Get
                Return ResourceManager.GetString("frmMain.lvFilesImages", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_lvListRetardado() As String
            Get
                Return ResourceManager.GetString("frmMain.lvListRetardado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_lvListToSend() As String
            Get
                Return ResourceManager.GetString("frmMain.lvListToSend", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_nupSMSHistorics() As String
            Get
                Return ResourceManager.GetString("frmMain.nupSMSHistorics", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_pbAbout() As String
            Get
                Return ResourceManager.GetString("frmMain.pbAbout", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_pbActualizar() As String
            Get
                Return ResourceManager.GetString("frmMain.pbActualizar", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_pbComprarSMS() As String
            Get
                Return ResourceManager.GetString("frmMain.pbComprarSMS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_pbConexion() As String
            Get
                Return ResourceManager.GetString("frmMain.pbConexion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_pbReport() As String
            Get
                Return ResourceManager.GetString("frmMain.pbReport", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_pbSalir() As String
            Get
                Return ResourceManager.GetString("frmMain.pbSalir", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_pbStatusSMSs() As String
            Get
                Return ResourceManager.GetString("frmMain.pbStatusSMSs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_rbSortSMSAscendent() As String
            Get
                Return ResourceManager.GetString("frmMain.rbSortSMSAscendent", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_rbSortSMSDescendent() As String
            Get
                Return ResourceManager.GetString("frmMain.rbSortSMSDescendent", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_rbWhenShowNextEnumerate() As String
            Get
                Return ResourceManager.GetString("frmMain.rbWhenShowNextEnumerate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_rbWhenShowNextOther() As String
            Get
                Return ResourceManager.GetString("frmMain.rbWhenShowNextOther", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_txCaracteresMultimedia() As String
            Get
                Return ResourceManager.GetString("frmMain.txCaracteresMultimedia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_txCaracteresRetardado() As String
            Get
                Return ResourceManager.GetString("frmMain.txCaracteresRetardado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_txCaracteresToSend() As String
            Get
                Return ResourceManager.GetString("frmMain.txCaracteresToSend", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_txNumberSMSRetardado() As String
            Get
                Return ResourceManager.GetString("frmMain.txNumberSMSRetardado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_txNumberSMSToSend() As String
            Get
                Return ResourceManager.GetString("frmMain.txNumberSMSToSend", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
