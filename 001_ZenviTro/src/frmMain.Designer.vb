Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.scMultimedia = New System.Windows.Forms.SplitContainer
        Me.scFoldersAndOtherContent = New System.Windows.Forms.SplitContainer
        Me.tvFoldersMultimedia = New System.Windows.Forms.TreeView
        Me.imFolders = New System.Windows.Forms.ImageList(Me.components)
        Me.buNextSnd = New System.Windows.Forms.Button
        Me.buPlaySnd = New System.Windows.Forms.Button
        Me.buPreviousSnd = New System.Windows.Forms.Button
        Me.buStopSnd = New System.Windows.Forms.Button
        Me.pbSoundToSend = New System.Windows.Forms.PictureBox
        Me.pbImageToSend = New System.Windows.Forms.PictureBox
        Me.pnOptionsMultimedia = New System.Windows.Forms.Panel
        Me.pnSeparatorMultimedia2 = New System.Windows.Forms.Panel
        Me.pnSeparatorMultimedia1 = New System.Windows.Forms.Panel
        Me.pbImagenes = New System.Windows.Forms.PictureBox
        Me.pbJuegos = New System.Windows.Forms.PictureBox
        Me.pbPolitonos = New System.Windows.Forms.PictureBox
        Me.lvFilesSounds = New ZenviTro.ListViewDrawed
        Me.imFilesSounds = New System.Windows.Forms.ImageList(Me.components)
        Me.lvFilesImages = New ZenviTro.ListViewDrawed
        Me.imFilesImages = New System.Windows.Forms.ImageList(Me.components)
        Me.lvFilesGames = New ZenviTro.ListViewDrawed
        Me.imFilesGames = New System.Windows.Forms.ImageList(Me.components)
        Me.pnFondoBlanco = New System.Windows.Forms.Panel
        Me.tcMain = New System.Windows.Forms.TabControl
        Me.tpEnviarSMS = New System.Windows.Forms.TabPage
        Me.pnGrayEnviarSMS = New System.Windows.Forms.Panel
        Me.buExportarSMS = New System.Windows.Forms.Button
        Me.rbShowHistoricSMS_NC = New System.Windows.Forms.RadioButton
        Me.rbShowSendSMS_NC = New System.Windows.Forms.RadioButton
        Me.pbHelpEnviarSMS = New System.Windows.Forms.PictureBox
        Me.tcPageSendSMS = New System.Windows.Forms.TabControl
        Me.tpSendSMS = New System.Windows.Forms.TabPage
        Me.lblCaracteresEspeciales2 = New System.Windows.Forms.Label
        Me.lblCaracteresEspeciales1 = New System.Windows.Forms.Label
        Me.chkUnicode = New System.Windows.Forms.CheckBox
        Me.chkProgramarEnvio = New System.Windows.Forms.CheckBox
        Me.gbProgramarEnvio = New System.Windows.Forms.GroupBox
        Me.dtpDataRetardado = New ZenviTro.MyDateTimeLbl
        Me.dtpHoraRetardado = New System.Windows.Forms.DateTimePicker
        Me.lblAtHour = New System.Windows.Forms.Label
        Me.txNumberSMSToSend = New System.Windows.Forms.TextBox
        Me.lblNumberSMSToSend = New System.Windows.Forms.Label
        Me.buLimpiarToSend = New System.Windows.Forms.Button
        Me.buSend = New System.Windows.Forms.Button
        Me.gbListToSendGr = New System.Windows.Forms.GroupBox
        Me.buLoadListToSend = New System.Windows.Forms.Button
        Me.buAddListToSend = New System.Windows.Forms.Button
        Me.lvListToSend = New ZenviTro.ListViewDrawed
        Me.gbAddressBookToSendGr = New System.Windows.Forms.GroupBox
        Me.buLoadBookToSend = New System.Windows.Forms.Button
        Me.buAddAddrToSend = New System.Windows.Forms.Button
        Me.lvBookToSend = New ZenviTro.ListViewDrawed
        Me.txCaracteresToSend = New System.Windows.Forms.TextBox
        Me.lblCaracteresToSend = New System.Windows.Forms.Label
        Me.txTextToSend = New System.Windows.Forms.TextBox
        Me.lblTextoToSend = New System.Windows.Forms.Label
        Me.lblDestinatariosToSend = New System.Windows.Forms.Label
        Me.txRemiteToSend = New System.Windows.Forms.TextBox
        Me.lblRemiteToSend = New System.Windows.Forms.Label
        Me.rtxDestinatariosToSend = New System.Windows.Forms.RichTextBox
        Me.tpHistoricSMS = New System.Windows.Forms.TabPage
        Me.rbSMSMasivos_NC = New System.Windows.Forms.RadioButton
        Me.rbSMSNormales_NC = New System.Windows.Forms.RadioButton
        Me.pnSMSMasivos = New System.Windows.Forms.Panel
        Me.slvHistoricMassive = New ZenviTro.SpecialListView
        Me.lblHistoricMassive = New System.Windows.Forms.Label
        Me.buLoadHistoricMassive = New System.Windows.Forms.Button
        Me.buLastHistoricMassive = New System.Windows.Forms.Button
        Me.buNextHistoricMassive = New System.Windows.Forms.Button
        Me.buPreviousHistoricMassive = New System.Windows.Forms.Button
        Me.buFirstHistoricMassive = New System.Windows.Forms.Button
        Me.pnOnlyForBorderInHistoricMassive = New System.Windows.Forms.Panel
        Me.pnSMSNormales = New System.Windows.Forms.Panel
        Me.rbSortSMSDescendent = New System.Windows.Forms.RadioButton
        Me.rbSortSMSAscendent = New System.Windows.Forms.RadioButton
        Me.cbSortSMS = New System.Windows.Forms.ComboBox
        Me.lblSortSMS = New System.Windows.Forms.Label
        Me.txFilterSMS = New System.Windows.Forms.TextBox
        Me.cbFilterSMS = New System.Windows.Forms.ComboBox
        Me.lblContainSMS = New System.Windows.Forms.Label
        Me.lblHistoric = New System.Windows.Forms.Label
        Me.buLoadHistoric = New System.Windows.Forms.Button
        Me.buLastHistoric = New System.Windows.Forms.Button
        Me.buNextHistoric = New System.Windows.Forms.Button
        Me.buPreviousHistoric = New System.Windows.Forms.Button
        Me.buFirstHistoric = New System.Windows.Forms.Button
        Me.slvHistoric = New ZenviTro.SpecialListView
        Me.pnOnlyForBorderInHistoric = New System.Windows.Forms.Panel
        Me.tpContactos = New System.Windows.Forms.TabPage
        Me.rbListasDistribucion_NC = New System.Windows.Forms.RadioButton
        Me.rbContactos_NC = New System.Windows.Forms.RadioButton
        Me.pnGrayContactos = New System.Windows.Forms.Panel
        Me.pbHelpContactos = New System.Windows.Forms.PictureBox
        Me.pnListasDistribucion = New System.Windows.Forms.Panel
        Me.buLastList = New System.Windows.Forms.Button
        Me.buNextList = New System.Windows.Forms.Button
        Me.buPreviousList = New System.Windows.Forms.Button
        Me.buFirstList = New System.Windows.Forms.Button
        Me.lblList = New System.Windows.Forms.Label
        Me.gbList = New System.Windows.Forms.GroupBox
        Me.gbNoContidos = New System.Windows.Forms.GroupBox
        Me.lvBookNoContenidos = New ZenviTro.ListViewDrawed
        Me.gbContidos = New System.Windows.Forms.GroupBox
        Me.lvBookContenidos = New ZenviTro.ListViewDrawed
        Me.buAddList = New System.Windows.Forms.Button
        Me.buSaveList = New System.Windows.Forms.Button
        Me.buDelList = New System.Windows.Forms.Button
        Me.txNameList = New System.Windows.Forms.TextBox
        Me.lblNameList = New System.Windows.Forms.Label
        Me.buAddAllAddr = New System.Windows.Forms.Button
        Me.buAddAddr = New System.Windows.Forms.Button
        Me.buDelAddr = New System.Windows.Forms.Button
        Me.buDelAllAddr = New System.Windows.Forms.Button
        Me.buLoadList = New System.Windows.Forms.Button
        Me.lvList = New ZenviTro.ListViewDrawed
        Me.pnContactos = New System.Windows.Forms.Panel
        Me.buDelAllContacts = New System.Windows.Forms.Button
        Me.buExportData = New System.Windows.Forms.Button
        Me.buImportData = New System.Windows.Forms.Button
        Me.gbBook = New System.Windows.Forms.GroupBox
        Me.buAddBook = New System.Windows.Forms.Button
        Me.buSaveBook = New System.Windows.Forms.Button
        Me.buDelBook = New System.Windows.Forms.Button
        Me.txNumber = New System.Windows.Forms.TextBox
        Me.lblNumeroContacto = New System.Windows.Forms.Label
        Me.txName = New System.Windows.Forms.TextBox
        Me.lblNameContacto = New System.Windows.Forms.Label
        Me.buLastBook = New System.Windows.Forms.Button
        Me.buLoadBookOutlookAsistente = New System.Windows.Forms.Button
        Me.buNextBook = New System.Windows.Forms.Button
        Me.buLoadBookExcelAsistente = New System.Windows.Forms.Button
        Me.buPreviousBook = New System.Windows.Forms.Button
        Me.buFirstBook = New System.Windows.Forms.Button
        Me.lvBook = New ZenviTro.ListViewDrawed
        Me.lblBook = New System.Windows.Forms.Label
        Me.buLoadBook = New System.Windows.Forms.Button
        Me.tpMultimedia = New System.Windows.Forms.TabPage
        Me.pnGrayMultimedia = New System.Windows.Forms.Panel
        Me.lblDestinatariosMultimedia = New System.Windows.Forms.Label
        Me.txCaracteresMultimedia = New System.Windows.Forms.TextBox
        Me.lblCarateresRestantesMultimedia = New System.Windows.Forms.Label
        Me.txTextMultimedia = New System.Windows.Forms.TextBox
        Me.lblTextoMultimedia = New System.Windows.Forms.Label
        Me.buSendMultimedia = New System.Windows.Forms.Button
        Me.gbAddressBookMultimedia = New System.Windows.Forms.GroupBox
        Me.buLoadBookMultimedia = New System.Windows.Forms.Button
        Me.buAddMultimedia = New System.Windows.Forms.Button
        Me.lvBookMultimedia = New ZenviTro.ListViewDrawed
        Me.txRemiteMultimedia = New System.Windows.Forms.TextBox
        Me.lblRemiteMultimedia = New System.Windows.Forms.Label
        Me.rtxDestinatariosMultimedia = New System.Windows.Forms.RichTextBox
        Me.tpIntegracionWeb = New System.Windows.Forms.TabPage
        Me.wbIntegracionWEB = New System.Windows.Forms.WebBrowser
        Me.tpPreferencias = New System.Windows.Forms.TabPage
        Me.gbImages = New System.Windows.Forms.GroupBox
        Me.pnPreferencesImages = New System.Windows.Forms.Panel
        Me.lblMaxCalidadImage = New System.Windows.Forms.Label
        Me.lblMinCalidadImage = New System.Windows.Forms.Label
        Me.lblDimensions = New System.Windows.Forms.Label
        Me.cbImageDimensions = New System.Windows.Forms.ComboBox
        Me.txImageWidth = New System.Windows.Forms.TextBox
        Me.tbImageQuality = New System.Windows.Forms.TrackBar
        Me.txImageHeight = New System.Windows.Forms.TextBox
        Me.lblCalidadImage = New System.Windows.Forms.Label
        Me.lblXImages = New System.Windows.Forms.Label
        Me.cbImageFormat = New System.Windows.Forms.ComboBox
        Me.lblPixeles = New System.Windows.Forms.Label
        Me.lblFormatImage = New System.Windows.Forms.Label
        Me.rbImageReDimensions = New System.Windows.Forms.RadioButton
        Me.rbImageOriginal = New System.Windows.Forms.RadioButton
        Me.gbPreferencesApp = New System.Windows.Forms.GroupBox
        Me.chkSaveUnknownContact = New System.Windows.Forms.CheckBox
        Me.chkWorkInLocal = New System.Windows.Forms.CheckBox
        Me.lblNumSMSHistorics = New System.Windows.Forms.Label
        Me.nupSMSHistorics = New System.Windows.Forms.NumericUpDown
        Me.cbIdioma = New System.Windows.Forms.ComboBox
        Me.lblIdioma = New System.Windows.Forms.Label
        Me.gbPreferencesEnviarSMS = New System.Windows.Forms.GroupBox
        Me.chkShowNext = New System.Windows.Forms.CheckBox
        Me.chkDividePalabras = New System.Windows.Forms.CheckBox
        Me.pnPreferencesWhenShowNext = New System.Windows.Forms.Panel
        Me.cbWhenShowNextOther = New System.Windows.Forms.ComboBox
        Me.rbWhenShowNextOther = New System.Windows.Forms.RadioButton
        Me.rbWhenShowNextEnumerate = New System.Windows.Forms.RadioButton
        Me.pnWhenShowNextEnumerate = New System.Windows.Forms.Panel
        Me.rbWhenShowNextEnumerateBegin = New System.Windows.Forms.RadioButton
        Me.rbWhenShowNextEnumerateEnd = New System.Windows.Forms.RadioButton
        Me.cbWhenShowNextEnumerateBegin = New System.Windows.Forms.ComboBox
        Me.lblWhenShowNextEnumerateSMS = New System.Windows.Forms.Label
        Me.cbWhenShowNextEnumerateEnd = New System.Windows.Forms.ComboBox
        Me.lblWhenShowNextEnumerateSMSs = New System.Windows.Forms.Label
        Me.cbWhenShowNextEnumerateSeparator = New System.Windows.Forms.ComboBox
        Me.pnGrayPreferencias = New System.Windows.Forms.Panel
        Me.pbHelpPreferencias = New System.Windows.Forms.PictureBox
        Me.gbRemitente = New System.Windows.Forms.GroupBox
        Me.lblNewDefaultFrom = New System.Windows.Forms.Label
        Me.txNewDefaultFrom = New System.Windows.Forms.TextBox
        Me.txDefaultFrom = New System.Windows.Forms.TextBox
        Me.buChangeDefaultFrom = New System.Windows.Forms.Button
        Me.lblDefaultFrom = New System.Windows.Forms.Label
        Me.gbPassword = New System.Windows.Forms.GroupBox
        Me.lblReNewPass = New System.Windows.Forms.Label
        Me.txReNewPass = New System.Windows.Forms.TextBox
        Me.lblNewPass = New System.Windows.Forms.Label
        Me.txNewPass = New System.Windows.Forms.TextBox
        Me.lblActualPass = New System.Windows.Forms.Label
        Me.txActualPass = New System.Windows.Forms.TextBox
        Me.buChangePwd = New System.Windows.Forms.Button
        Me.prbExportSMS = New System.Windows.Forms.ProgressBar
        Me.pnCredito = New System.Windows.Forms.Panel
        Me.pbDisponesDe = New System.Windows.Forms.PictureBox
        Me.pbSMS = New System.Windows.Forms.PictureBox
        Me.pbMaximizar = New System.Windows.Forms.PictureBox
        Me.pbMinimizar = New System.Windows.Forms.PictureBox
        Me.pbCerrar = New System.Windows.Forms.PictureBox
        Me.pbEnviarSMS = New System.Windows.Forms.PictureBox
        Me.pbPreferencias = New System.Windows.Forms.PictureBox
        Me.pbContactos = New System.Windows.Forms.PictureBox
        Me.pbIntegracionWeb = New System.Windows.Forms.PictureBox
        Me.pbSalir = New System.Windows.Forms.PictureBox
        Me.pbConexion = New System.Windows.Forms.PictureBox
        Me.pbPe = New System.Windows.Forms.PictureBox
        Me.pbEsquinaDereita = New System.Windows.Forms.PictureBox
        Me.pbEsquinaEsquerda = New System.Windows.Forms.PictureBox
        Me.pbCabeceira = New System.Windows.Forms.PictureBox
        Me.sfdExportData = New System.Windows.Forms.SaveFileDialog
        Me.pbAbout = New System.Windows.Forms.PictureBox
        Me.pbReport = New System.Windows.Forms.PictureBox
        Me.pbStatusSMSs = New System.Windows.Forms.PictureBox
        Me.lblTitulo = New System.Windows.Forms.Label
        Me.pnStatusSMSs = New System.Windows.Forms.Panel
        Me.lvStatusSMSs = New ZenviTro.ListViewDrawed
        Me.cmsStatusSMSs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiReintentar = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.tssSep = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiBorrar = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTodos = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiEnviados = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiErrores = New System.Windows.Forms.ToolStripMenuItem
        Me.pnPe = New System.Windows.Forms.Panel
        Me.pbActualizar = New System.Windows.Forms.PictureBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.pbMultimedia = New System.Windows.Forms.PictureBox
        Me.pbCombrar = New System.Windows.Forms.PictureBox
        Me.pbAyuda = New System.Windows.Forms.PictureBox
        Me.niStatusSMSs = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.scMultimedia.Panel1.SuspendLayout()
        Me.scMultimedia.Panel2.SuspendLayout()
        Me.scMultimedia.SuspendLayout()
        Me.scFoldersAndOtherContent.Panel1.SuspendLayout()
        Me.scFoldersAndOtherContent.Panel2.SuspendLayout()
        Me.scFoldersAndOtherContent.SuspendLayout()
        CType(Me.pbSoundToSend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbImageToSend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnOptionsMultimedia.SuspendLayout()
        CType(Me.pbImagenes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbJuegos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPolitonos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnFondoBlanco.SuspendLayout()
        Me.tcMain.SuspendLayout()
        Me.tpEnviarSMS.SuspendLayout()
        Me.pnGrayEnviarSMS.SuspendLayout()
        CType(Me.pbHelpEnviarSMS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcPageSendSMS.SuspendLayout()
        Me.tpSendSMS.SuspendLayout()
        Me.gbProgramarEnvio.SuspendLayout()
        Me.gbListToSendGr.SuspendLayout()
        Me.gbAddressBookToSendGr.SuspendLayout()
        Me.tpHistoricSMS.SuspendLayout()
        Me.pnSMSMasivos.SuspendLayout()
        Me.pnSMSNormales.SuspendLayout()
        Me.tpContactos.SuspendLayout()
        Me.pnGrayContactos.SuspendLayout()
        CType(Me.pbHelpContactos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnListasDistribucion.SuspendLayout()
        Me.gbList.SuspendLayout()
        Me.gbNoContidos.SuspendLayout()
        Me.gbContidos.SuspendLayout()
        Me.pnContactos.SuspendLayout()
        Me.gbBook.SuspendLayout()
        Me.tpMultimedia.SuspendLayout()
        Me.pnGrayMultimedia.SuspendLayout()
        Me.gbAddressBookMultimedia.SuspendLayout()
        Me.tpIntegracionWeb.SuspendLayout()
        Me.tpPreferencias.SuspendLayout()
        Me.gbImages.SuspendLayout()
        Me.pnPreferencesImages.SuspendLayout()
        CType(Me.tbImageQuality, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbPreferencesApp.SuspendLayout()
        CType(Me.nupSMSHistorics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbPreferencesEnviarSMS.SuspendLayout()
        Me.pnPreferencesWhenShowNext.SuspendLayout()
        Me.pnWhenShowNextEnumerate.SuspendLayout()
        Me.pnGrayPreferencias.SuspendLayout()
        CType(Me.pbHelpPreferencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbRemitente.SuspendLayout()
        Me.gbPassword.SuspendLayout()
        CType(Me.pbDisponesDe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbSMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMaximizar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMinimizar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCerrar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEnviarSMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPreferencias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbContactos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbIntegracionWeb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbSalir, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbConexion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEsquinaDereita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEsquinaEsquerda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCabeceira, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbAbout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbStatusSMSs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnStatusSMSs.SuspendLayout()
        Me.cmsStatusSMSs.SuspendLayout()
        Me.pnPe.SuspendLayout()
        CType(Me.pbActualizar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMultimedia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCombrar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbAyuda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'scMultimedia
        '
        resources.ApplyResources(Me.scMultimedia, "scMultimedia")
        Me.scMultimedia.Name = "scMultimedia"
        '
        'scMultimedia.Panel1
        '
        Me.scMultimedia.Panel1.Controls.Add(Me.scFoldersAndOtherContent)
        Me.HelpProvider1.SetShowHelp(Me.scMultimedia.Panel1, CType(resources.GetObject("scMultimedia.Panel1.ShowHelp"), Boolean))
        '
        'scMultimedia.Panel2
        '
        Me.scMultimedia.Panel2.Controls.Add(Me.pnOptionsMultimedia)
        Me.scMultimedia.Panel2.Controls.Add(Me.lvFilesSounds)
        Me.scMultimedia.Panel2.Controls.Add(Me.lvFilesImages)
        Me.scMultimedia.Panel2.Controls.Add(Me.lvFilesGames)
        Me.HelpProvider1.SetShowHelp(Me.scMultimedia.Panel2, CType(resources.GetObject("scMultimedia.Panel2.ShowHelp"), Boolean))
        Me.HelpProvider1.SetShowHelp(Me.scMultimedia, CType(resources.GetObject("scMultimedia.ShowHelp"), Boolean))
        '
        'scFoldersAndOtherContent
        '
        resources.ApplyResources(Me.scFoldersAndOtherContent, "scFoldersAndOtherContent")
        Me.scFoldersAndOtherContent.Name = "scFoldersAndOtherContent"
        '
        'scFoldersAndOtherContent.Panel1
        '
        Me.scFoldersAndOtherContent.Panel1.Controls.Add(Me.tvFoldersMultimedia)
        Me.HelpProvider1.SetShowHelp(Me.scFoldersAndOtherContent.Panel1, CType(resources.GetObject("scFoldersAndOtherContent.Panel1.ShowHelp"), Boolean))
        '
        'scFoldersAndOtherContent.Panel2
        '
        Me.scFoldersAndOtherContent.Panel2.Controls.Add(Me.buNextSnd)
        Me.scFoldersAndOtherContent.Panel2.Controls.Add(Me.buPlaySnd)
        Me.scFoldersAndOtherContent.Panel2.Controls.Add(Me.buPreviousSnd)
        Me.scFoldersAndOtherContent.Panel2.Controls.Add(Me.buStopSnd)
        Me.scFoldersAndOtherContent.Panel2.Controls.Add(Me.pbSoundToSend)
        Me.scFoldersAndOtherContent.Panel2.Controls.Add(Me.pbImageToSend)
        Me.HelpProvider1.SetShowHelp(Me.scFoldersAndOtherContent.Panel2, CType(resources.GetObject("scFoldersAndOtherContent.Panel2.ShowHelp"), Boolean))
        Me.HelpProvider1.SetShowHelp(Me.scFoldersAndOtherContent, CType(resources.GetObject("scFoldersAndOtherContent.ShowHelp"), Boolean))
        '
        'tvFoldersMultimedia
        '
        resources.ApplyResources(Me.tvFoldersMultimedia, "tvFoldersMultimedia")
        Me.tvFoldersMultimedia.HideSelection = False
        Me.tvFoldersMultimedia.ImageList = Me.imFolders
        Me.tvFoldersMultimedia.Name = "tvFoldersMultimedia"
        Me.HelpProvider1.SetShowHelp(Me.tvFoldersMultimedia, CType(resources.GetObject("tvFoldersMultimedia.ShowHelp"), Boolean))
        '
        'imFolders
        '
        Me.imFolders.ImageStream = CType(resources.GetObject("imFolders.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imFolders.TransparentColor = System.Drawing.Color.Transparent
        Me.imFolders.Images.SetKeyName(0, "Desktop")
        Me.imFolders.Images.SetKeyName(1, "MyDocuments")
        Me.imFolders.Images.SetKeyName(2, "MyPc")
        Me.imFolders.Images.SetKeyName(3, "Disket")
        Me.imFolders.Images.SetKeyName(4, "HD")
        Me.imFolders.Images.SetKeyName(5, "Reader")
        Me.imFolders.Images.SetKeyName(6, "Folder")
        Me.imFolders.Images.SetKeyName(7, "FolderOpen")
        '
        'buNextSnd
        '
        resources.ApplyResources(Me.buNextSnd, "buNextSnd")
        Me.buNextSnd.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buNextSnd.BackgroundImage = My.Resources.Resources.ESNext
        Me.buNextSnd.FlatAppearance.BorderSize = 0
        Me.buNextSnd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me.buNextSnd, resources.GetString("buNextSnd.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buNextSnd, CType(resources.GetObject("buNextSnd.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buNextSnd.Name = "buNextSnd"
        Me.HelpProvider1.SetShowHelp(Me.buNextSnd, CType(resources.GetObject("buNextSnd.ShowHelp"), Boolean))
        Me.buNextSnd.Tag = 0
        Me.buNextSnd.UseVisualStyleBackColor = False
        '
        'buPlaySnd
        '
        resources.ApplyResources(Me.buPlaySnd, "buPlaySnd")
        Me.buPlaySnd.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buPlaySnd.BackgroundImage = My.Resources.Resources.ESPlay
        Me.buPlaySnd.FlatAppearance.BorderSize = 0
        Me.buPlaySnd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me.buPlaySnd, resources.GetString("buPlaySnd.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buPlaySnd, CType(resources.GetObject("buPlaySnd.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buPlaySnd.Name = "buPlaySnd"
        Me.HelpProvider1.SetShowHelp(Me.buPlaySnd, CType(resources.GetObject("buPlaySnd.ShowHelp"), Boolean))
        Me.buPlaySnd.Tag = 1
        Me.buPlaySnd.UseVisualStyleBackColor = False
        '
        'buPreviousSnd
        '
        resources.ApplyResources(Me.buPreviousSnd, "buPreviousSnd")
        Me.buPreviousSnd.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buPreviousSnd.BackgroundImage = My.Resources.Resources.ESPrevious
        Me.buPreviousSnd.FlatAppearance.BorderSize = 0
        Me.buPreviousSnd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me.buPreviousSnd, resources.GetString("buPreviousSnd.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buPreviousSnd, CType(resources.GetObject("buPreviousSnd.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buPreviousSnd.Name = "buPreviousSnd"
        Me.HelpProvider1.SetShowHelp(Me.buPreviousSnd, CType(resources.GetObject("buPreviousSnd.ShowHelp"), Boolean))
        Me.buPreviousSnd.Tag = 0
        Me.buPreviousSnd.UseVisualStyleBackColor = False
        '
        'buStopSnd
        '
        resources.ApplyResources(Me.buStopSnd, "buStopSnd")
        Me.buStopSnd.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buStopSnd.BackgroundImage = My.Resources.Resources.ESStop
        Me.buStopSnd.FlatAppearance.BorderSize = 0
        Me.buStopSnd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me.buStopSnd, resources.GetString("buStopSnd.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buStopSnd, CType(resources.GetObject("buStopSnd.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buStopSnd.Name = "buStopSnd"
        Me.HelpProvider1.SetShowHelp(Me.buStopSnd, CType(resources.GetObject("buStopSnd.ShowHelp"), Boolean))
        Me.buStopSnd.Tag = 0
        Me.buStopSnd.UseVisualStyleBackColor = False
        '
        'pbSoundToSend
        '
        Me.pbSoundToSend.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        resources.ApplyResources(Me.pbSoundToSend, "pbSoundToSend")
        Me.HelpProvider1.SetHelpKeyword(Me.pbSoundToSend, resources.GetString("pbSoundToSend.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.pbSoundToSend, CType(resources.GetObject("pbSoundToSend.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.pbSoundToSend.Name = "pbSoundToSend"
        Me.HelpProvider1.SetShowHelp(Me.pbSoundToSend, CType(resources.GetObject("pbSoundToSend.ShowHelp"), Boolean))
        Me.pbSoundToSend.TabStop = False
        '
        'pbImageToSend
        '
        resources.ApplyResources(Me.pbImageToSend, "pbImageToSend")
        Me.HelpProvider1.SetHelpKeyword(Me.pbImageToSend, resources.GetString("pbImageToSend.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.pbImageToSend, CType(resources.GetObject("pbImageToSend.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.pbImageToSend.Image = My.Resources.Resources.FondoInfoGris
        Me.pbImageToSend.Name = "pbImageToSend"
        Me.HelpProvider1.SetShowHelp(Me.pbImageToSend, CType(resources.GetObject("pbImageToSend.ShowHelp"), Boolean))
        Me.pbImageToSend.TabStop = False
        '
        'pnOptionsMultimedia
        '
        Me.pnOptionsMultimedia.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.pnOptionsMultimedia.BackgroundImage = My.Resources.Resources.Fondo_Horizontal
        resources.ApplyResources(Me.pnOptionsMultimedia, "pnOptionsMultimedia")
        Me.pnOptionsMultimedia.Controls.Add(Me.pnSeparatorMultimedia2)
        Me.pnOptionsMultimedia.Controls.Add(Me.pnSeparatorMultimedia1)
        Me.pnOptionsMultimedia.Controls.Add(Me.pbImagenes)
        Me.pnOptionsMultimedia.Controls.Add(Me.pbJuegos)
        Me.pnOptionsMultimedia.Controls.Add(Me.pbPolitonos)
        Me.pnOptionsMultimedia.Name = "pnOptionsMultimedia"
        Me.HelpProvider1.SetShowHelp(Me.pnOptionsMultimedia, CType(resources.GetObject("pnOptionsMultimedia.ShowHelp"), Boolean))
        '
        'pnSeparatorMultimedia2
        '
        Me.pnSeparatorMultimedia2.BackColor = System.Drawing.Color.DarkGray
        resources.ApplyResources(Me.pnSeparatorMultimedia2, "pnSeparatorMultimedia2")
        Me.pnSeparatorMultimedia2.Name = "pnSeparatorMultimedia2"
        Me.HelpProvider1.SetShowHelp(Me.pnSeparatorMultimedia2, CType(resources.GetObject("pnSeparatorMultimedia2.ShowHelp"), Boolean))
        '
        'pnSeparatorMultimedia1
        '
        Me.pnSeparatorMultimedia1.BackColor = System.Drawing.Color.DarkGray
        resources.ApplyResources(Me.pnSeparatorMultimedia1, "pnSeparatorMultimedia1")
        Me.pnSeparatorMultimedia1.Name = "pnSeparatorMultimedia1"
        Me.HelpProvider1.SetShowHelp(Me.pnSeparatorMultimedia1, CType(resources.GetObject("pnSeparatorMultimedia1.ShowHelp"), Boolean))
        '
        'pbImagenes
        '
        resources.ApplyResources(Me.pbImagenes, "pbImagenes")
        Me.pbImagenes.Image = My.Resources.Resources.Imagenes_Horizontal
        Me.pbImagenes.Name = "pbImagenes"
        Me.HelpProvider1.SetShowHelp(Me.pbImagenes, CType(resources.GetObject("pbImagenes.ShowHelp"), Boolean))
        Me.pbImagenes.TabStop = False
        '
        'pbJuegos
        '
        resources.ApplyResources(Me.pbJuegos, "pbJuegos")
        Me.pbJuegos.Image = My.Resources.Resources.Juegos_Horizontal
        Me.pbJuegos.Name = "pbJuegos"
        Me.HelpProvider1.SetShowHelp(Me.pbJuegos, CType(resources.GetObject("pbJuegos.ShowHelp"), Boolean))
        Me.pbJuegos.TabStop = False
        '
        'pbPolitonos
        '
        resources.ApplyResources(Me.pbPolitonos, "pbPolitonos")
        Me.pbPolitonos.Image = My.Resources.Resources.Politonos_Horizontal
        Me.pbPolitonos.Name = "pbPolitonos"
        Me.HelpProvider1.SetShowHelp(Me.pbPolitonos, CType(resources.GetObject("pbPolitonos.ShowHelp"), Boolean))
        Me.pbPolitonos.TabStop = False
        '
        'lvFilesSounds
        '
        Me.lvFilesSounds.AllowResizeColumns = True
        resources.ApplyResources(Me.lvFilesSounds, "lvFilesSounds")
        Me.HelpProvider1.SetHelpKeyword(Me.lvFilesSounds, resources.GetString("lvFilesSounds.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lvFilesSounds, CType(resources.GetObject("lvFilesSounds.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.lvFilesSounds.HideSelection = False
        Me.lvFilesSounds.LargeImageList = Me.imFilesSounds
        Me.lvFilesSounds.MultiSelect = False
        Me.lvFilesSounds.Name = "lvFilesSounds"
        Me.lvFilesSounds.OwnerDraw = True
        Me.lvFilesSounds.ShowGroups = False
        Me.HelpProvider1.SetShowHelp(Me.lvFilesSounds, CType(resources.GetObject("lvFilesSounds.ShowHelp"), Boolean))
        Me.lvFilesSounds.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvFilesSounds.TileSize = New System.Drawing.Size(40, 40)
        Me.lvFilesSounds.UseCompatibleStateImageBehavior = False
        '
        'imFilesSounds
        '
        Me.imFilesSounds.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        resources.ApplyResources(Me.imFilesSounds, "imFilesSounds")
        Me.imFilesSounds.TransparentColor = System.Drawing.Color.Transparent
        '
        'lvFilesImages
        '
        Me.lvFilesImages.AllowResizeColumns = True
        resources.ApplyResources(Me.lvFilesImages, "lvFilesImages")
        Me.HelpProvider1.SetHelpKeyword(Me.lvFilesImages, resources.GetString("lvFilesImages.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lvFilesImages, CType(resources.GetObject("lvFilesImages.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.lvFilesImages.HideSelection = False
        Me.lvFilesImages.LargeImageList = Me.imFilesImages
        Me.lvFilesImages.MultiSelect = False
        Me.lvFilesImages.Name = "lvFilesImages"
        Me.lvFilesImages.OwnerDraw = True
        Me.lvFilesImages.ShowGroups = False
        Me.HelpProvider1.SetShowHelp(Me.lvFilesImages, CType(resources.GetObject("lvFilesImages.ShowHelp"), Boolean))
        Me.lvFilesImages.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvFilesImages.TileSize = New System.Drawing.Size(40, 40)
        Me.lvFilesImages.UseCompatibleStateImageBehavior = False
        '
        'imFilesImages
        '
        Me.imFilesImages.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        resources.ApplyResources(Me.imFilesImages, "imFilesImages")
        Me.imFilesImages.TransparentColor = System.Drawing.Color.Transparent
        '
        'lvFilesGames
        '
        Me.lvFilesGames.AllowResizeColumns = True
        resources.ApplyResources(Me.lvFilesGames, "lvFilesGames")
        Me.lvFilesGames.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.HelpProvider1.SetHelpKeyword(Me.lvFilesGames, resources.GetString("lvFilesGames.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lvFilesGames, CType(resources.GetObject("lvFilesGames.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.lvFilesGames.HideSelection = False
        Me.lvFilesGames.LargeImageList = Me.imFilesGames
        Me.lvFilesGames.MultiSelect = False
        Me.lvFilesGames.Name = "lvFilesGames"
        Me.lvFilesGames.OwnerDraw = True
        Me.lvFilesGames.ShowGroups = False
        Me.HelpProvider1.SetShowHelp(Me.lvFilesGames, CType(resources.GetObject("lvFilesGames.ShowHelp"), Boolean))
        Me.lvFilesGames.SmallImageList = Me.imFilesGames
        Me.lvFilesGames.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvFilesGames.TileSize = New System.Drawing.Size(40, 40)
        Me.lvFilesGames.UseCompatibleStateImageBehavior = False
        Me.lvFilesGames.View = System.Windows.Forms.View.Details
        '
        'imFilesGames
        '
        Me.imFilesGames.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        resources.ApplyResources(Me.imFilesGames, "imFilesGames")
        Me.imFilesGames.TransparentColor = System.Drawing.Color.Transparent
        '
        'pnFondoBlanco
        '
        resources.ApplyResources(Me.pnFondoBlanco, "pnFondoBlanco")
        Me.pnFondoBlanco.BackColor = System.Drawing.Color.White
        Me.pnFondoBlanco.Controls.Add(Me.tcMain)
        Me.pnFondoBlanco.Name = "pnFondoBlanco"
        Me.HelpProvider1.SetShowHelp(Me.pnFondoBlanco, CType(resources.GetObject("pnFondoBlanco.ShowHelp"), Boolean))
        '
        'tcMain
        '
        resources.ApplyResources(Me.tcMain, "tcMain")
        Me.tcMain.Controls.Add(Me.tpEnviarSMS)
        Me.tcMain.Controls.Add(Me.tpContactos)
        Me.tcMain.Controls.Add(Me.tpMultimedia)
        Me.tcMain.Controls.Add(Me.tpIntegracionWeb)
        Me.tcMain.Controls.Add(Me.tpPreferencias)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.tcMain, CType(resources.GetObject("tcMain.ShowHelp"), Boolean))
        '
        'tpEnviarSMS
        '
        Me.tpEnviarSMS.BackColor = System.Drawing.Color.White
        Me.tpEnviarSMS.Controls.Add(Me.pnGrayEnviarSMS)
        Me.tpEnviarSMS.Controls.Add(Me.tcPageSendSMS)
        resources.ApplyResources(Me.tpEnviarSMS, "tpEnviarSMS")
        Me.tpEnviarSMS.Name = "tpEnviarSMS"
        Me.HelpProvider1.SetShowHelp(Me.tpEnviarSMS, CType(resources.GetObject("tpEnviarSMS.ShowHelp"), Boolean))
        Me.tpEnviarSMS.UseVisualStyleBackColor = True
        '
        'pnGrayEnviarSMS
        '
        resources.ApplyResources(Me.pnGrayEnviarSMS, "pnGrayEnviarSMS")
        Me.pnGrayEnviarSMS.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.pnGrayEnviarSMS.Controls.Add(Me.buExportarSMS)
        Me.pnGrayEnviarSMS.Controls.Add(Me.rbShowHistoricSMS_NC)
        Me.pnGrayEnviarSMS.Controls.Add(Me.rbShowSendSMS_NC)
        Me.pnGrayEnviarSMS.Controls.Add(Me.pbHelpEnviarSMS)
        Me.pnGrayEnviarSMS.Name = "pnGrayEnviarSMS"
        Me.HelpProvider1.SetShowHelp(Me.pnGrayEnviarSMS, CType(resources.GetObject("pnGrayEnviarSMS.ShowHelp"), Boolean))
        '
        'buExportarSMS
        '
        resources.ApplyResources(Me.buExportarSMS, "buExportarSMS")
        Me.buExportarSMS.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.HelpProvider1.SetHelpKeyword(Me.buExportarSMS, resources.GetString("buExportarSMS.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buExportarSMS, CType(resources.GetObject("buExportarSMS.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buExportarSMS.Name = "buExportarSMS"
        Me.HelpProvider1.SetShowHelp(Me.buExportarSMS, CType(resources.GetObject("buExportarSMS.ShowHelp"), Boolean))
        Me.buExportarSMS.UseVisualStyleBackColor = True
        '
        'rbShowHistoricSMS_NC
        '
        resources.ApplyResources(Me.rbShowHistoricSMS_NC, "rbShowHistoricSMS_NC")
        Me.rbShowHistoricSMS_NC.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.rbShowHistoricSMS_NC.FlatAppearance.CheckedBackColor = System.Drawing.Color.WhiteSmoke
        Me.rbShowHistoricSMS_NC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.rbShowHistoricSMS_NC.Name = "rbShowHistoricSMS_NC"
        Me.HelpProvider1.SetShowHelp(Me.rbShowHistoricSMS_NC, CType(resources.GetObject("rbShowHistoricSMS_NC.ShowHelp"), Boolean))
        Me.rbShowHistoricSMS_NC.UseVisualStyleBackColor = True
        '
        'rbShowSendSMS_NC
        '
        resources.ApplyResources(Me.rbShowSendSMS_NC, "rbShowSendSMS_NC")
        Me.rbShowSendSMS_NC.Checked = True
        Me.rbShowSendSMS_NC.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.rbShowSendSMS_NC.FlatAppearance.CheckedBackColor = System.Drawing.Color.WhiteSmoke
        Me.rbShowSendSMS_NC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.HelpProvider1.SetHelpKeyword(Me.rbShowSendSMS_NC, resources.GetString("rbShowSendSMS_NC.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbShowSendSMS_NC, CType(resources.GetObject("rbShowSendSMS_NC.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.rbShowSendSMS_NC.Name = "rbShowSendSMS_NC"
        Me.HelpProvider1.SetShowHelp(Me.rbShowSendSMS_NC, CType(resources.GetObject("rbShowSendSMS_NC.ShowHelp"), Boolean))
        Me.rbShowSendSMS_NC.TabStop = True
        Me.rbShowSendSMS_NC.UseVisualStyleBackColor = True
        '
        'pbHelpEnviarSMS
        '
        Me.pbHelpEnviarSMS.Image = My.Resources.Resources.FondoInfoGris
        resources.ApplyResources(Me.pbHelpEnviarSMS, "pbHelpEnviarSMS")
        Me.pbHelpEnviarSMS.Name = "pbHelpEnviarSMS"
        Me.HelpProvider1.SetShowHelp(Me.pbHelpEnviarSMS, CType(resources.GetObject("pbHelpEnviarSMS.ShowHelp"), Boolean))
        Me.pbHelpEnviarSMS.TabStop = False
        '
        'tcPageSendSMS
        '
        resources.ApplyResources(Me.tcPageSendSMS, "tcPageSendSMS")
        Me.tcPageSendSMS.Controls.Add(Me.tpSendSMS)
        Me.tcPageSendSMS.Controls.Add(Me.tpHistoricSMS)
        Me.tcPageSendSMS.Name = "tcPageSendSMS"
        Me.tcPageSendSMS.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.tcPageSendSMS, CType(resources.GetObject("tcPageSendSMS.ShowHelp"), Boolean))
        '
        'tpSendSMS
        '
        Me.tpSendSMS.BackColor = System.Drawing.Color.White
        Me.tpSendSMS.Controls.Add(Me.lblCaracteresEspeciales2)
        Me.tpSendSMS.Controls.Add(Me.lblCaracteresEspeciales1)
        Me.tpSendSMS.Controls.Add(Me.chkUnicode)
        Me.tpSendSMS.Controls.Add(Me.chkProgramarEnvio)
        Me.tpSendSMS.Controls.Add(Me.gbProgramarEnvio)
        Me.tpSendSMS.Controls.Add(Me.txNumberSMSToSend)
        Me.tpSendSMS.Controls.Add(Me.lblNumberSMSToSend)
        Me.tpSendSMS.Controls.Add(Me.buLimpiarToSend)
        Me.tpSendSMS.Controls.Add(Me.buSend)
        Me.tpSendSMS.Controls.Add(Me.gbListToSendGr)
        Me.tpSendSMS.Controls.Add(Me.gbAddressBookToSendGr)
        Me.tpSendSMS.Controls.Add(Me.txCaracteresToSend)
        Me.tpSendSMS.Controls.Add(Me.lblCaracteresToSend)
        Me.tpSendSMS.Controls.Add(Me.txTextToSend)
        Me.tpSendSMS.Controls.Add(Me.lblTextoToSend)
        Me.tpSendSMS.Controls.Add(Me.lblDestinatariosToSend)
        Me.tpSendSMS.Controls.Add(Me.txRemiteToSend)
        Me.tpSendSMS.Controls.Add(Me.lblRemiteToSend)
        Me.tpSendSMS.Controls.Add(Me.rtxDestinatariosToSend)
        Me.HelpProvider1.SetHelpNavigator(Me.tpSendSMS, CType(resources.GetObject("tpSendSMS.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.tpSendSMS, "tpSendSMS")
        Me.tpSendSMS.Name = "tpSendSMS"
        Me.HelpProvider1.SetShowHelp(Me.tpSendSMS, CType(resources.GetObject("tpSendSMS.ShowHelp"), Boolean))
        Me.tpSendSMS.UseVisualStyleBackColor = True
        '
        'lblCaracteresEspeciales2
        '
        resources.ApplyResources(Me.lblCaracteresEspeciales2, "lblCaracteresEspeciales2")
        Me.lblCaracteresEspeciales2.Name = "lblCaracteresEspeciales2"
        Me.HelpProvider1.SetShowHelp(Me.lblCaracteresEspeciales2, CType(resources.GetObject("lblCaracteresEspeciales2.ShowHelp"), Boolean))
        '
        'lblCaracteresEspeciales1
        '
        resources.ApplyResources(Me.lblCaracteresEspeciales1, "lblCaracteresEspeciales1")
        Me.lblCaracteresEspeciales1.Name = "lblCaracteresEspeciales1"
        Me.HelpProvider1.SetShowHelp(Me.lblCaracteresEspeciales1, CType(resources.GetObject("lblCaracteresEspeciales1.ShowHelp"), Boolean))
        '
        'chkUnicode
        '
        resources.ApplyResources(Me.chkUnicode, "chkUnicode")
        Me.chkUnicode.Name = "chkUnicode"
        Me.HelpProvider1.SetShowHelp(Me.chkUnicode, CType(resources.GetObject("chkUnicode.ShowHelp"), Boolean))
        Me.chkUnicode.UseVisualStyleBackColor = True
        '
        'chkProgramarEnvio
        '
        resources.ApplyResources(Me.chkProgramarEnvio, "chkProgramarEnvio")
        Me.chkProgramarEnvio.BackColor = System.Drawing.Color.Transparent
        Me.HelpProvider1.SetHelpKeyword(Me.chkProgramarEnvio, resources.GetString("chkProgramarEnvio.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.chkProgramarEnvio, CType(resources.GetObject("chkProgramarEnvio.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.chkProgramarEnvio.Name = "chkProgramarEnvio"
        Me.HelpProvider1.SetShowHelp(Me.chkProgramarEnvio, CType(resources.GetObject("chkProgramarEnvio.ShowHelp"), Boolean))
        Me.chkProgramarEnvio.UseVisualStyleBackColor = False
        '
        'gbProgramarEnvio
        '
        resources.ApplyResources(Me.gbProgramarEnvio, "gbProgramarEnvio")
        Me.gbProgramarEnvio.BackColor = System.Drawing.Color.Transparent
        Me.gbProgramarEnvio.Controls.Add(Me.dtpDataRetardado)
        Me.gbProgramarEnvio.Controls.Add(Me.dtpHoraRetardado)
        Me.gbProgramarEnvio.Controls.Add(Me.lblAtHour)
        Me.gbProgramarEnvio.Name = "gbProgramarEnvio"
        Me.HelpProvider1.SetShowHelp(Me.gbProgramarEnvio, CType(resources.GetObject("gbProgramarEnvio.ShowHelp"), Boolean))
        Me.gbProgramarEnvio.TabStop = False
        '
        'dtpDataRetardado
        '
        Me.dtpDataRetardado.BackColor = System.Drawing.Color.White
        Me.dtpDataRetardado.BackColorDays = System.Drawing.SystemColors.ActiveCaptionText
        Me.dtpDataRetardado.BackColorInfoDate = System.Drawing.Color.WhiteSmoke
        Me.dtpDataRetardado.BackColorMonthAndYear = System.Drawing.Color.DarkGray
        Me.dtpDataRetardado.BackColorSelectedDay = System.Drawing.Color.LightGray
        Me.dtpDataRetardado.BackColorWeekDays = System.Drawing.Color.Gray
        Me.dtpDataRetardado.DateValue = New Date(2007, 9, 18, 14, 23, 30, 937)
        Me.dtpDataRetardado.ForeColorDays = System.Drawing.SystemColors.ControlText
        Me.dtpDataRetardado.ForeColorInfoDate = System.Drawing.SystemColors.WindowText
        Me.dtpDataRetardado.ForeColorMonthAndYear = System.Drawing.SystemColors.ControlText
        Me.dtpDataRetardado.ForeColorSelectedDay = System.Drawing.Color.Black
        Me.dtpDataRetardado.ForeColorWeekDays = System.Drawing.SystemColors.ActiveCaptionText
        Me.HelpProvider1.SetHelpKeyword(Me.dtpDataRetardado, resources.GetString("dtpDataRetardado.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.dtpDataRetardado, CType(resources.GetObject("dtpDataRetardado.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.dtpDataRetardado, "dtpDataRetardado")
        Me.dtpDataRetardado.MaximumSize = New System.Drawing.Size(216, 20)
        Me.dtpDataRetardado.MinDateValue = New Date(CType(0, Long))
        Me.dtpDataRetardado.MinimumSize = New System.Drawing.Size(216, 20)
        Me.dtpDataRetardado.Name = "dtpDataRetardado"
        Me.dtpDataRetardado.PaintSundayDays = True
        Me.HelpProvider1.SetShowHelp(Me.dtpDataRetardado, CType(resources.GetObject("dtpDataRetardado.ShowHelp"), Boolean))
        '
        'dtpHoraRetardado
        '
        resources.ApplyResources(Me.dtpHoraRetardado, "dtpHoraRetardado")
        Me.dtpHoraRetardado.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.HelpProvider1.SetHelpKeyword(Me.dtpHoraRetardado, resources.GetString("dtpHoraRetardado.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.dtpHoraRetardado, CType(resources.GetObject("dtpHoraRetardado.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.dtpHoraRetardado.Name = "dtpHoraRetardado"
        Me.HelpProvider1.SetShowHelp(Me.dtpHoraRetardado, CType(resources.GetObject("dtpHoraRetardado.ShowHelp"), Boolean))
        Me.dtpHoraRetardado.ShowUpDown = True
        '
        'lblAtHour
        '
        resources.ApplyResources(Me.lblAtHour, "lblAtHour")
        Me.lblAtHour.Name = "lblAtHour"
        Me.HelpProvider1.SetShowHelp(Me.lblAtHour, CType(resources.GetObject("lblAtHour.ShowHelp"), Boolean))
        '
        'txNumberSMSToSend
        '
        resources.ApplyResources(Me.txNumberSMSToSend, "txNumberSMSToSend")
        Me.txNumberSMSToSend.BackColor = System.Drawing.Color.Gainsboro
        Me.HelpProvider1.SetHelpKeyword(Me.txNumberSMSToSend, resources.GetString("txNumberSMSToSend.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txNumberSMSToSend, CType(resources.GetObject("txNumberSMSToSend.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.txNumberSMSToSend.Name = "txNumberSMSToSend"
        Me.txNumberSMSToSend.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txNumberSMSToSend, CType(resources.GetObject("txNumberSMSToSend.ShowHelp"), Boolean))
        '
        'lblNumberSMSToSend
        '
        resources.ApplyResources(Me.lblNumberSMSToSend, "lblNumberSMSToSend")
        Me.lblNumberSMSToSend.BackColor = System.Drawing.Color.Transparent
        Me.lblNumberSMSToSend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNumberSMSToSend.Name = "lblNumberSMSToSend"
        Me.HelpProvider1.SetShowHelp(Me.lblNumberSMSToSend, CType(resources.GetObject("lblNumberSMSToSend.ShowHelp"), Boolean))
        '
        'buLimpiarToSend
        '
        resources.ApplyResources(Me.buLimpiarToSend, "buLimpiarToSend")
        Me.buLimpiarToSend.BackColor = System.Drawing.Color.Transparent
        Me.buLimpiarToSend.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me.buLimpiarToSend, resources.GetString("buLimpiarToSend.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buLimpiarToSend, CType(resources.GetObject("buLimpiarToSend.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buLimpiarToSend.Name = "buLimpiarToSend"
        Me.HelpProvider1.SetShowHelp(Me.buLimpiarToSend, CType(resources.GetObject("buLimpiarToSend.ShowHelp"), Boolean))
        Me.buLimpiarToSend.UseVisualStyleBackColor = False
        '
        'buSend
        '
        resources.ApplyResources(Me.buSend, "buSend")
        Me.buSend.BackColor = System.Drawing.Color.Transparent
        Me.buSend.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me.buSend, resources.GetString("buSend.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buSend, CType(resources.GetObject("buSend.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buSend.Name = "buSend"
        Me.HelpProvider1.SetShowHelp(Me.buSend, CType(resources.GetObject("buSend.ShowHelp"), Boolean))
        Me.buSend.UseVisualStyleBackColor = False
        '
        'gbListToSendGr
        '
        Me.gbListToSendGr.BackColor = System.Drawing.Color.Transparent
        Me.gbListToSendGr.Controls.Add(Me.buLoadListToSend)
        Me.gbListToSendGr.Controls.Add(Me.buAddListToSend)
        Me.gbListToSendGr.Controls.Add(Me.lvListToSend)
        resources.ApplyResources(Me.gbListToSendGr, "gbListToSendGr")
        Me.gbListToSendGr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbListToSendGr.Name = "gbListToSendGr"
        Me.HelpProvider1.SetShowHelp(Me.gbListToSendGr, CType(resources.GetObject("gbListToSendGr.ShowHelp"), Boolean))
        Me.gbListToSendGr.TabStop = False
        '
        'buLoadListToSend
        '
        resources.ApplyResources(Me.buLoadListToSend, "buLoadListToSend")
        Me.buLoadListToSend.BackgroundImage = My.Resources.Resources.LoadSombra
        Me.buLoadListToSend.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.buLoadListToSend.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buLoadListToSend, resources.GetString("buLoadListToSend.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buLoadListToSend, CType(resources.GetObject("buLoadListToSend.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buLoadListToSend.Name = "buLoadListToSend"
        Me.HelpProvider1.SetShowHelp(Me.buLoadListToSend, CType(resources.GetObject("buLoadListToSend.ShowHelp"), Boolean))
        Me.buLoadListToSend.UseVisualStyleBackColor = True
        '
        'buAddListToSend
        '
        resources.ApplyResources(Me.buAddListToSend, "buAddListToSend")
        Me.buAddListToSend.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.buAddListToSend.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buAddListToSend, resources.GetString("buAddListToSend.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buAddListToSend, CType(resources.GetObject("buAddListToSend.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buAddListToSend.Name = "buAddListToSend"
        Me.HelpProvider1.SetShowHelp(Me.buAddListToSend, CType(resources.GetObject("buAddListToSend.ShowHelp"), Boolean))
        Me.buAddListToSend.UseVisualStyleBackColor = True
        '
        'lvListToSend
        '
        Me.lvListToSend.AllowResizeColumns = True
        resources.ApplyResources(Me.lvListToSend, "lvListToSend")
        Me.lvListToSend.BackColor = System.Drawing.Color.White
        Me.lvListToSend.FullRowSelect = True
        Me.HelpProvider1.SetHelpKeyword(Me.lvListToSend, resources.GetString("lvListToSend.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lvListToSend, CType(resources.GetObject("lvListToSend.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.lvListToSend.Name = "lvListToSend"
        Me.lvListToSend.OwnerDraw = True
        Me.HelpProvider1.SetShowHelp(Me.lvListToSend, CType(resources.GetObject("lvListToSend.ShowHelp"), Boolean))
        Me.lvListToSend.UseCompatibleStateImageBehavior = False
        '
        'gbAddressBookToSendGr
        '
        Me.gbAddressBookToSendGr.BackColor = System.Drawing.Color.Transparent
        Me.gbAddressBookToSendGr.Controls.Add(Me.buLoadBookToSend)
        Me.gbAddressBookToSendGr.Controls.Add(Me.buAddAddrToSend)
        Me.gbAddressBookToSendGr.Controls.Add(Me.lvBookToSend)
        resources.ApplyResources(Me.gbAddressBookToSendGr, "gbAddressBookToSendGr")
        Me.gbAddressBookToSendGr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbAddressBookToSendGr.Name = "gbAddressBookToSendGr"
        Me.HelpProvider1.SetShowHelp(Me.gbAddressBookToSendGr, CType(resources.GetObject("gbAddressBookToSendGr.ShowHelp"), Boolean))
        Me.gbAddressBookToSendGr.TabStop = False
        '
        'buLoadBookToSend
        '
        resources.ApplyResources(Me.buLoadBookToSend, "buLoadBookToSend")
        Me.buLoadBookToSend.BackgroundImage = My.Resources.Resources.LoadSombra
        Me.buLoadBookToSend.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.buLoadBookToSend.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buLoadBookToSend, resources.GetString("buLoadBookToSend.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buLoadBookToSend, CType(resources.GetObject("buLoadBookToSend.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buLoadBookToSend.Name = "buLoadBookToSend"
        Me.HelpProvider1.SetShowHelp(Me.buLoadBookToSend, CType(resources.GetObject("buLoadBookToSend.ShowHelp"), Boolean))
        Me.buLoadBookToSend.UseVisualStyleBackColor = True
        '
        'buAddAddrToSend
        '
        resources.ApplyResources(Me.buAddAddrToSend, "buAddAddrToSend")
        Me.buAddAddrToSend.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.buAddAddrToSend.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buAddAddrToSend, resources.GetString("buAddAddrToSend.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buAddAddrToSend, CType(resources.GetObject("buAddAddrToSend.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buAddAddrToSend.Name = "buAddAddrToSend"
        Me.HelpProvider1.SetShowHelp(Me.buAddAddrToSend, CType(resources.GetObject("buAddAddrToSend.ShowHelp"), Boolean))
        Me.buAddAddrToSend.UseVisualStyleBackColor = True
        '
        'lvBookToSend
        '
        Me.lvBookToSend.AllowResizeColumns = True
        resources.ApplyResources(Me.lvBookToSend, "lvBookToSend")
        Me.lvBookToSend.BackColor = System.Drawing.Color.White
        Me.lvBookToSend.FullRowSelect = True
        Me.HelpProvider1.SetHelpKeyword(Me.lvBookToSend, resources.GetString("lvBookToSend.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lvBookToSend, CType(resources.GetObject("lvBookToSend.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.lvBookToSend.Name = "lvBookToSend"
        Me.lvBookToSend.OwnerDraw = True
        Me.HelpProvider1.SetShowHelp(Me.lvBookToSend, CType(resources.GetObject("lvBookToSend.ShowHelp"), Boolean))
        Me.lvBookToSend.UseCompatibleStateImageBehavior = False
        '
        'txCaracteresToSend
        '
        resources.ApplyResources(Me.txCaracteresToSend, "txCaracteresToSend")
        Me.txCaracteresToSend.BackColor = System.Drawing.Color.Gainsboro
        Me.HelpProvider1.SetHelpKeyword(Me.txCaracteresToSend, resources.GetString("txCaracteresToSend.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txCaracteresToSend, CType(resources.GetObject("txCaracteresToSend.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.txCaracteresToSend.Name = "txCaracteresToSend"
        Me.txCaracteresToSend.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txCaracteresToSend, CType(resources.GetObject("txCaracteresToSend.ShowHelp"), Boolean))
        '
        'lblCaracteresToSend
        '
        resources.ApplyResources(Me.lblCaracteresToSend, "lblCaracteresToSend")
        Me.lblCaracteresToSend.BackColor = System.Drawing.Color.Transparent
        Me.lblCaracteresToSend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCaracteresToSend.Name = "lblCaracteresToSend"
        Me.HelpProvider1.SetShowHelp(Me.lblCaracteresToSend, CType(resources.GetObject("lblCaracteresToSend.ShowHelp"), Boolean))
        '
        'txTextToSend
        '
        resources.ApplyResources(Me.txTextToSend, "txTextToSend")
        Me.txTextToSend.BackColor = System.Drawing.Color.White
        Me.HelpProvider1.SetHelpKeyword(Me.txTextToSend, resources.GetString("txTextToSend.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txTextToSend, CType(resources.GetObject("txTextToSend.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.txTextToSend.Name = "txTextToSend"
        Me.HelpProvider1.SetShowHelp(Me.txTextToSend, CType(resources.GetObject("txTextToSend.ShowHelp"), Boolean))
        '
        'lblTextoToSend
        '
        resources.ApplyResources(Me.lblTextoToSend, "lblTextoToSend")
        Me.lblTextoToSend.BackColor = System.Drawing.Color.Transparent
        Me.lblTextoToSend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTextoToSend.Name = "lblTextoToSend"
        Me.HelpProvider1.SetShowHelp(Me.lblTextoToSend, CType(resources.GetObject("lblTextoToSend.ShowHelp"), Boolean))
        '
        'lblDestinatariosToSend
        '
        resources.ApplyResources(Me.lblDestinatariosToSend, "lblDestinatariosToSend")
        Me.lblDestinatariosToSend.BackColor = System.Drawing.Color.Transparent
        Me.lblDestinatariosToSend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDestinatariosToSend.Name = "lblDestinatariosToSend"
        Me.HelpProvider1.SetShowHelp(Me.lblDestinatariosToSend, CType(resources.GetObject("lblDestinatariosToSend.ShowHelp"), Boolean))
        '
        'txRemiteToSend
        '
        Me.txRemiteToSend.BackColor = System.Drawing.Color.White
        Me.HelpProvider1.SetHelpKeyword(Me.txRemiteToSend, resources.GetString("txRemiteToSend.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txRemiteToSend, CType(resources.GetObject("txRemiteToSend.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.txRemiteToSend, "txRemiteToSend")
        Me.txRemiteToSend.Name = "txRemiteToSend"
        Me.HelpProvider1.SetShowHelp(Me.txRemiteToSend, CType(resources.GetObject("txRemiteToSend.ShowHelp"), Boolean))
        '
        'lblRemiteToSend
        '
        resources.ApplyResources(Me.lblRemiteToSend, "lblRemiteToSend")
        Me.lblRemiteToSend.BackColor = System.Drawing.Color.Transparent
        Me.lblRemiteToSend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRemiteToSend.Name = "lblRemiteToSend"
        Me.HelpProvider1.SetShowHelp(Me.lblRemiteToSend, CType(resources.GetObject("lblRemiteToSend.ShowHelp"), Boolean))
        '
        'rtxDestinatariosToSend
        '
        resources.ApplyResources(Me.rtxDestinatariosToSend, "rtxDestinatariosToSend")
        Me.HelpProvider1.SetHelpKeyword(Me.rtxDestinatariosToSend, resources.GetString("rtxDestinatariosToSend.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rtxDestinatariosToSend, CType(resources.GetObject("rtxDestinatariosToSend.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.rtxDestinatariosToSend.Name = "rtxDestinatariosToSend"
        Me.HelpProvider1.SetShowHelp(Me.rtxDestinatariosToSend, CType(resources.GetObject("rtxDestinatariosToSend.ShowHelp"), Boolean))
        '
        'tpHistoricSMS
        '
        Me.tpHistoricSMS.BackColor = System.Drawing.Color.White
        Me.tpHistoricSMS.Controls.Add(Me.rbSMSMasivos_NC)
        Me.tpHistoricSMS.Controls.Add(Me.rbSMSNormales_NC)
        Me.tpHistoricSMS.Controls.Add(Me.pnSMSMasivos)
        Me.tpHistoricSMS.Controls.Add(Me.pnSMSNormales)
        resources.ApplyResources(Me.tpHistoricSMS, "tpHistoricSMS")
        Me.tpHistoricSMS.Name = "tpHistoricSMS"
        Me.HelpProvider1.SetShowHelp(Me.tpHistoricSMS, CType(resources.GetObject("tpHistoricSMS.ShowHelp"), Boolean))
        Me.tpHistoricSMS.UseVisualStyleBackColor = True
        '
        'rbSMSMasivos_NC
        '
        resources.ApplyResources(Me.rbSMSMasivos_NC, "rbSMSMasivos_NC")
        Me.rbSMSMasivos_NC.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.rbSMSMasivos_NC.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.rbSMSMasivos_NC.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.rbSMSMasivos_NC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.HelpProvider1.SetHelpKeyword(Me.rbSMSMasivos_NC, resources.GetString("rbSMSMasivos_NC.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbSMSMasivos_NC, CType(resources.GetObject("rbSMSMasivos_NC.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.rbSMSMasivos_NC.Name = "rbSMSMasivos_NC"
        Me.HelpProvider1.SetShowHelp(Me.rbSMSMasivos_NC, CType(resources.GetObject("rbSMSMasivos_NC.ShowHelp"), Boolean))
        Me.rbSMSMasivos_NC.UseVisualStyleBackColor = False
        '
        'rbSMSNormales_NC
        '
        resources.ApplyResources(Me.rbSMSNormales_NC, "rbSMSNormales_NC")
        Me.rbSMSNormales_NC.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.rbSMSNormales_NC.Checked = True
        Me.rbSMSNormales_NC.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.rbSMSNormales_NC.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.rbSMSNormales_NC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.HelpProvider1.SetHelpKeyword(Me.rbSMSNormales_NC, resources.GetString("rbSMSNormales_NC.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbSMSNormales_NC, CType(resources.GetObject("rbSMSNormales_NC.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.rbSMSNormales_NC.Name = "rbSMSNormales_NC"
        Me.HelpProvider1.SetShowHelp(Me.rbSMSNormales_NC, CType(resources.GetObject("rbSMSNormales_NC.ShowHelp"), Boolean))
        Me.rbSMSNormales_NC.TabStop = True
        Me.rbSMSNormales_NC.UseVisualStyleBackColor = False
        '
        'pnSMSMasivos
        '
        resources.ApplyResources(Me.pnSMSMasivos, "pnSMSMasivos")
        Me.pnSMSMasivos.BackColor = System.Drawing.Color.Transparent
        Me.pnSMSMasivos.Controls.Add(Me.slvHistoricMassive)
        Me.pnSMSMasivos.Controls.Add(Me.lblHistoricMassive)
        Me.pnSMSMasivos.Controls.Add(Me.buLoadHistoricMassive)
        Me.pnSMSMasivos.Controls.Add(Me.buLastHistoricMassive)
        Me.pnSMSMasivos.Controls.Add(Me.buNextHistoricMassive)
        Me.pnSMSMasivos.Controls.Add(Me.buPreviousHistoricMassive)
        Me.pnSMSMasivos.Controls.Add(Me.buFirstHistoricMassive)
        Me.pnSMSMasivos.Controls.Add(Me.pnOnlyForBorderInHistoricMassive)
        Me.HelpProvider1.SetHelpKeyword(Me.pnSMSMasivos, resources.GetString("pnSMSMasivos.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.pnSMSMasivos, CType(resources.GetObject("pnSMSMasivos.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.pnSMSMasivos.Name = "pnSMSMasivos"
        Me.HelpProvider1.SetShowHelp(Me.pnSMSMasivos, CType(resources.GetObject("pnSMSMasivos.ShowHelp"), Boolean))
        '
        'slvHistoricMassive
        '
        resources.ApplyResources(Me.slvHistoricMassive, "slvHistoricMassive")
        Me.slvHistoricMassive.BackColorToolTipImage = System.Drawing.SystemColors.Info
        Me.slvHistoricMassive.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.slvHistoricMassive.ForeColorToolTipImage = System.Drawing.SystemColors.InfoText
        Me.slvHistoricMassive.GridLinesColor = System.Drawing.Color.Black
        Me.slvHistoricMassive.GridLinesHeigth = 0
        Me.HelpProvider1.SetHelpKeyword(Me.slvHistoricMassive, resources.GetString("slvHistoricMassive.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.slvHistoricMassive, CType(resources.GetObject("slvHistoricMassive.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.slvHistoricMassive.Name = "slvHistoricMassive"
        Me.slvHistoricMassive.SelectedColor = System.Drawing.Color.LightGray
        Me.HelpProvider1.SetShowHelp(Me.slvHistoricMassive, CType(resources.GetObject("slvHistoricMassive.ShowHelp"), Boolean))
        '
        'lblHistoricMassive
        '
        resources.ApplyResources(Me.lblHistoricMassive, "lblHistoricMassive")
        Me.lblHistoricMassive.Name = "lblHistoricMassive"
        Me.HelpProvider1.SetShowHelp(Me.lblHistoricMassive, CType(resources.GetObject("lblHistoricMassive.ShowHelp"), Boolean))
        '
        'buLoadHistoricMassive
        '
        resources.ApplyResources(Me.buLoadHistoricMassive, "buLoadHistoricMassive")
        Me.buLoadHistoricMassive.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buLoadHistoricMassive.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buLoadHistoricMassive, resources.GetString("buLoadHistoricMassive.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buLoadHistoricMassive, CType(resources.GetObject("buLoadHistoricMassive.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buLoadHistoricMassive.Image = My.Resources.Resources.LoadSombra
        Me.buLoadHistoricMassive.Name = "buLoadHistoricMassive"
        Me.HelpProvider1.SetShowHelp(Me.buLoadHistoricMassive, CType(resources.GetObject("buLoadHistoricMassive.ShowHelp"), Boolean))
        Me.buLoadHistoricMassive.UseVisualStyleBackColor = True
        '
        'buLastHistoricMassive
        '
        resources.ApplyResources(Me.buLastHistoricMassive, "buLastHistoricMassive")
        Me.buLastHistoricMassive.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buLastHistoricMassive.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buLastHistoricMassive, resources.GetString("buLastHistoricMassive.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buLastHistoricMassive, CType(resources.GetObject("buLastHistoricMassive.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buLastHistoricMassive.Name = "buLastHistoricMassive"
        Me.HelpProvider1.SetShowHelp(Me.buLastHistoricMassive, CType(resources.GetObject("buLastHistoricMassive.ShowHelp"), Boolean))
        Me.buLastHistoricMassive.UseVisualStyleBackColor = True
        '
        'buNextHistoricMassive
        '
        resources.ApplyResources(Me.buNextHistoricMassive, "buNextHistoricMassive")
        Me.buNextHistoricMassive.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buNextHistoricMassive.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buNextHistoricMassive, resources.GetString("buNextHistoricMassive.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buNextHistoricMassive, CType(resources.GetObject("buNextHistoricMassive.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buNextHistoricMassive.Name = "buNextHistoricMassive"
        Me.HelpProvider1.SetShowHelp(Me.buNextHistoricMassive, CType(resources.GetObject("buNextHistoricMassive.ShowHelp"), Boolean))
        Me.buNextHistoricMassive.UseVisualStyleBackColor = True
        '
        'buPreviousHistoricMassive
        '
        resources.ApplyResources(Me.buPreviousHistoricMassive, "buPreviousHistoricMassive")
        Me.buPreviousHistoricMassive.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buPreviousHistoricMassive.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buPreviousHistoricMassive, resources.GetString("buPreviousHistoricMassive.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buPreviousHistoricMassive, CType(resources.GetObject("buPreviousHistoricMassive.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buPreviousHistoricMassive.Name = "buPreviousHistoricMassive"
        Me.HelpProvider1.SetShowHelp(Me.buPreviousHistoricMassive, CType(resources.GetObject("buPreviousHistoricMassive.ShowHelp"), Boolean))
        Me.buPreviousHistoricMassive.UseVisualStyleBackColor = True
        '
        'buFirstHistoricMassive
        '
        resources.ApplyResources(Me.buFirstHistoricMassive, "buFirstHistoricMassive")
        Me.buFirstHistoricMassive.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buFirstHistoricMassive.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buFirstHistoricMassive, resources.GetString("buFirstHistoricMassive.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buFirstHistoricMassive, CType(resources.GetObject("buFirstHistoricMassive.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buFirstHistoricMassive.Name = "buFirstHistoricMassive"
        Me.HelpProvider1.SetShowHelp(Me.buFirstHistoricMassive, CType(resources.GetObject("buFirstHistoricMassive.ShowHelp"), Boolean))
        Me.buFirstHistoricMassive.UseVisualStyleBackColor = True
        '
        'pnOnlyForBorderInHistoricMassive
        '
        resources.ApplyResources(Me.pnOnlyForBorderInHistoricMassive, "pnOnlyForBorderInHistoricMassive")
        Me.pnOnlyForBorderInHistoricMassive.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnOnlyForBorderInHistoricMassive.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnOnlyForBorderInHistoricMassive.Name = "pnOnlyForBorderInHistoricMassive"
        Me.HelpProvider1.SetShowHelp(Me.pnOnlyForBorderInHistoricMassive, CType(resources.GetObject("pnOnlyForBorderInHistoricMassive.ShowHelp"), Boolean))
        '
        'pnSMSNormales
        '
        resources.ApplyResources(Me.pnSMSNormales, "pnSMSNormales")
        Me.pnSMSNormales.Controls.Add(Me.rbSortSMSDescendent)
        Me.pnSMSNormales.Controls.Add(Me.rbSortSMSAscendent)
        Me.pnSMSNormales.Controls.Add(Me.cbSortSMS)
        Me.pnSMSNormales.Controls.Add(Me.lblSortSMS)
        Me.pnSMSNormales.Controls.Add(Me.txFilterSMS)
        Me.pnSMSNormales.Controls.Add(Me.cbFilterSMS)
        Me.pnSMSNormales.Controls.Add(Me.lblContainSMS)
        Me.pnSMSNormales.Controls.Add(Me.lblHistoric)
        Me.pnSMSNormales.Controls.Add(Me.buLoadHistoric)
        Me.pnSMSNormales.Controls.Add(Me.buLastHistoric)
        Me.pnSMSNormales.Controls.Add(Me.buNextHistoric)
        Me.pnSMSNormales.Controls.Add(Me.buPreviousHistoric)
        Me.pnSMSNormales.Controls.Add(Me.buFirstHistoric)
        Me.pnSMSNormales.Controls.Add(Me.slvHistoric)
        Me.pnSMSNormales.Controls.Add(Me.pnOnlyForBorderInHistoric)
        Me.HelpProvider1.SetHelpKeyword(Me.pnSMSNormales, resources.GetString("pnSMSNormales.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.pnSMSNormales, CType(resources.GetObject("pnSMSNormales.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.pnSMSNormales.Name = "pnSMSNormales"
        Me.HelpProvider1.SetShowHelp(Me.pnSMSNormales, CType(resources.GetObject("pnSMSNormales.ShowHelp"), Boolean))
        '
        'rbSortSMSDescendent
        '
        resources.ApplyResources(Me.rbSortSMSDescendent, "rbSortSMSDescendent")
        Me.rbSortSMSDescendent.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.rbSortSMSDescendent.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.HelpProvider1.SetHelpKeyword(Me.rbSortSMSDescendent, resources.GetString("rbSortSMSDescendent.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbSortSMSDescendent, CType(resources.GetObject("rbSortSMSDescendent.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.rbSortSMSDescendent.Name = "rbSortSMSDescendent"
        Me.HelpProvider1.SetShowHelp(Me.rbSortSMSDescendent, CType(resources.GetObject("rbSortSMSDescendent.ShowHelp"), Boolean))
        Me.rbSortSMSDescendent.UseVisualStyleBackColor = False
        '
        'rbSortSMSAscendent
        '
        resources.ApplyResources(Me.rbSortSMSAscendent, "rbSortSMSAscendent")
        Me.rbSortSMSAscendent.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.rbSortSMSAscendent.Checked = True
        Me.rbSortSMSAscendent.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.HelpProvider1.SetHelpKeyword(Me.rbSortSMSAscendent, resources.GetString("rbSortSMSAscendent.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbSortSMSAscendent, CType(resources.GetObject("rbSortSMSAscendent.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.rbSortSMSAscendent.Name = "rbSortSMSAscendent"
        Me.HelpProvider1.SetShowHelp(Me.rbSortSMSAscendent, CType(resources.GetObject("rbSortSMSAscendent.ShowHelp"), Boolean))
        Me.rbSortSMSAscendent.TabStop = True
        Me.rbSortSMSAscendent.UseVisualStyleBackColor = False
        '
        'cbSortSMS
        '
        resources.ApplyResources(Me.cbSortSMS, "cbSortSMS")
        Me.cbSortSMS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSortSMS.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cbSortSMS, resources.GetString("cbSortSMS.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cbSortSMS, CType(resources.GetObject("cbSortSMS.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.cbSortSMS.Name = "cbSortSMS"
        Me.HelpProvider1.SetShowHelp(Me.cbSortSMS, CType(resources.GetObject("cbSortSMS.ShowHelp"), Boolean))
        '
        'lblSortSMS
        '
        resources.ApplyResources(Me.lblSortSMS, "lblSortSMS")
        Me.lblSortSMS.BackColor = System.Drawing.Color.Transparent
        Me.lblSortSMS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortSMS.Name = "lblSortSMS"
        Me.HelpProvider1.SetShowHelp(Me.lblSortSMS, CType(resources.GetObject("lblSortSMS.ShowHelp"), Boolean))
        '
        'txFilterSMS
        '
        resources.ApplyResources(Me.txFilterSMS, "txFilterSMS")
        Me.HelpProvider1.SetHelpKeyword(Me.txFilterSMS, resources.GetString("txFilterSMS.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txFilterSMS, CType(resources.GetObject("txFilterSMS.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.txFilterSMS.Name = "txFilterSMS"
        Me.HelpProvider1.SetShowHelp(Me.txFilterSMS, CType(resources.GetObject("txFilterSMS.ShowHelp"), Boolean))
        '
        'cbFilterSMS
        '
        Me.cbFilterSMS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilterSMS.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cbFilterSMS, resources.GetString("cbFilterSMS.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cbFilterSMS, CType(resources.GetObject("cbFilterSMS.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.cbFilterSMS, "cbFilterSMS")
        Me.cbFilterSMS.Name = "cbFilterSMS"
        Me.HelpProvider1.SetShowHelp(Me.cbFilterSMS, CType(resources.GetObject("cbFilterSMS.ShowHelp"), Boolean))
        '
        'lblContainSMS
        '
        resources.ApplyResources(Me.lblContainSMS, "lblContainSMS")
        Me.lblContainSMS.BackColor = System.Drawing.Color.Transparent
        Me.lblContainSMS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblContainSMS.Name = "lblContainSMS"
        Me.HelpProvider1.SetShowHelp(Me.lblContainSMS, CType(resources.GetObject("lblContainSMS.ShowHelp"), Boolean))
        '
        'lblHistoric
        '
        resources.ApplyResources(Me.lblHistoric, "lblHistoric")
        Me.lblHistoric.Name = "lblHistoric"
        Me.HelpProvider1.SetShowHelp(Me.lblHistoric, CType(resources.GetObject("lblHistoric.ShowHelp"), Boolean))
        '
        'buLoadHistoric
        '
        resources.ApplyResources(Me.buLoadHistoric, "buLoadHistoric")
        Me.buLoadHistoric.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buLoadHistoric.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buLoadHistoric, resources.GetString("buLoadHistoric.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buLoadHistoric, CType(resources.GetObject("buLoadHistoric.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buLoadHistoric.Image = My.Resources.Resources.LoadSombra
        Me.buLoadHistoric.Name = "buLoadHistoric"
        Me.HelpProvider1.SetShowHelp(Me.buLoadHistoric, CType(resources.GetObject("buLoadHistoric.ShowHelp"), Boolean))
        Me.buLoadHistoric.UseVisualStyleBackColor = True
        '
        'buLastHistoric
        '
        resources.ApplyResources(Me.buLastHistoric, "buLastHistoric")
        Me.buLastHistoric.BackgroundImage = My.Resources.Resources.Ultimo
        Me.buLastHistoric.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buLastHistoric.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buLastHistoric, resources.GetString("buLastHistoric.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buLastHistoric, CType(resources.GetObject("buLastHistoric.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buLastHistoric.Name = "buLastHistoric"
        Me.HelpProvider1.SetShowHelp(Me.buLastHistoric, CType(resources.GetObject("buLastHistoric.ShowHelp"), Boolean))
        Me.buLastHistoric.UseVisualStyleBackColor = True
        '
        'buNextHistoric
        '
        resources.ApplyResources(Me.buNextHistoric, "buNextHistoric")
        Me.buNextHistoric.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buNextHistoric.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buNextHistoric, resources.GetString("buNextHistoric.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buNextHistoric, CType(resources.GetObject("buNextHistoric.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buNextHistoric.Name = "buNextHistoric"
        Me.HelpProvider1.SetShowHelp(Me.buNextHistoric, CType(resources.GetObject("buNextHistoric.ShowHelp"), Boolean))
        Me.buNextHistoric.UseVisualStyleBackColor = True
        '
        'buPreviousHistoric
        '
        resources.ApplyResources(Me.buPreviousHistoric, "buPreviousHistoric")
        Me.buPreviousHistoric.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buPreviousHistoric.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buPreviousHistoric, resources.GetString("buPreviousHistoric.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buPreviousHistoric, CType(resources.GetObject("buPreviousHistoric.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buPreviousHistoric.Name = "buPreviousHistoric"
        Me.HelpProvider1.SetShowHelp(Me.buPreviousHistoric, CType(resources.GetObject("buPreviousHistoric.ShowHelp"), Boolean))
        Me.buPreviousHistoric.UseVisualStyleBackColor = True
        '
        'buFirstHistoric
        '
        resources.ApplyResources(Me.buFirstHistoric, "buFirstHistoric")
        Me.buFirstHistoric.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buFirstHistoric.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buFirstHistoric, resources.GetString("buFirstHistoric.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buFirstHistoric, CType(resources.GetObject("buFirstHistoric.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buFirstHistoric.Name = "buFirstHistoric"
        Me.HelpProvider1.SetShowHelp(Me.buFirstHistoric, CType(resources.GetObject("buFirstHistoric.ShowHelp"), Boolean))
        Me.buFirstHistoric.UseVisualStyleBackColor = True
        '
        'slvHistoric
        '
        resources.ApplyResources(Me.slvHistoric, "slvHistoric")
        Me.slvHistoric.BackColorToolTipImage = System.Drawing.SystemColors.Info
        Me.slvHistoric.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.slvHistoric.ForeColorToolTipImage = System.Drawing.SystemColors.InfoText
        Me.slvHistoric.GridLinesColor = System.Drawing.Color.Black
        Me.slvHistoric.GridLinesHeigth = 0
        Me.HelpProvider1.SetHelpKeyword(Me.slvHistoric, resources.GetString("slvHistoric.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.slvHistoric, CType(resources.GetObject("slvHistoric.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.slvHistoric.Name = "slvHistoric"
        Me.slvHistoric.SelectedColor = System.Drawing.Color.LightGray
        Me.HelpProvider1.SetShowHelp(Me.slvHistoric, CType(resources.GetObject("slvHistoric.ShowHelp"), Boolean))
        '
        'pnOnlyForBorderInHistoric
        '
        resources.ApplyResources(Me.pnOnlyForBorderInHistoric, "pnOnlyForBorderInHistoric")
        Me.pnOnlyForBorderInHistoric.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnOnlyForBorderInHistoric.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnOnlyForBorderInHistoric.Name = "pnOnlyForBorderInHistoric"
        Me.HelpProvider1.SetShowHelp(Me.pnOnlyForBorderInHistoric, CType(resources.GetObject("pnOnlyForBorderInHistoric.ShowHelp"), Boolean))
        '
        'tpContactos
        '
        Me.tpContactos.BackColor = System.Drawing.Color.White
        Me.tpContactos.Controls.Add(Me.rbListasDistribucion_NC)
        Me.tpContactos.Controls.Add(Me.rbContactos_NC)
        Me.tpContactos.Controls.Add(Me.pnGrayContactos)
        Me.tpContactos.Controls.Add(Me.pnListasDistribucion)
        Me.tpContactos.Controls.Add(Me.pnContactos)
        resources.ApplyResources(Me.tpContactos, "tpContactos")
        Me.tpContactos.Name = "tpContactos"
        Me.HelpProvider1.SetShowHelp(Me.tpContactos, CType(resources.GetObject("tpContactos.ShowHelp"), Boolean))
        Me.tpContactos.UseVisualStyleBackColor = True
        '
        'rbListasDistribucion_NC
        '
        resources.ApplyResources(Me.rbListasDistribucion_NC, "rbListasDistribucion_NC")
        Me.rbListasDistribucion_NC.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.rbListasDistribucion_NC.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.rbListasDistribucion_NC.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.rbListasDistribucion_NC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.HelpProvider1.SetHelpKeyword(Me.rbListasDistribucion_NC, resources.GetString("rbListasDistribucion_NC.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbListasDistribucion_NC, CType(resources.GetObject("rbListasDistribucion_NC.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.rbListasDistribucion_NC.Name = "rbListasDistribucion_NC"
        Me.HelpProvider1.SetShowHelp(Me.rbListasDistribucion_NC, CType(resources.GetObject("rbListasDistribucion_NC.ShowHelp"), Boolean))
        Me.rbListasDistribucion_NC.UseVisualStyleBackColor = False
        '
        'rbContactos_NC
        '
        resources.ApplyResources(Me.rbContactos_NC, "rbContactos_NC")
        Me.rbContactos_NC.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.rbContactos_NC.Checked = True
        Me.rbContactos_NC.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.rbContactos_NC.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.rbContactos_NC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.HelpProvider1.SetHelpKeyword(Me.rbContactos_NC, resources.GetString("rbContactos_NC.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbContactos_NC, CType(resources.GetObject("rbContactos_NC.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.rbContactos_NC.Name = "rbContactos_NC"
        Me.HelpProvider1.SetShowHelp(Me.rbContactos_NC, CType(resources.GetObject("rbContactos_NC.ShowHelp"), Boolean))
        Me.rbContactos_NC.TabStop = True
        Me.rbContactos_NC.UseVisualStyleBackColor = False
        '
        'pnGrayContactos
        '
        resources.ApplyResources(Me.pnGrayContactos, "pnGrayContactos")
        Me.pnGrayContactos.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.pnGrayContactos.Controls.Add(Me.pbHelpContactos)
        Me.pnGrayContactos.Name = "pnGrayContactos"
        Me.HelpProvider1.SetShowHelp(Me.pnGrayContactos, CType(resources.GetObject("pnGrayContactos.ShowHelp"), Boolean))
        '
        'pbHelpContactos
        '
        resources.ApplyResources(Me.pbHelpContactos, "pbHelpContactos")
        Me.pbHelpContactos.Name = "pbHelpContactos"
        Me.HelpProvider1.SetShowHelp(Me.pbHelpContactos, CType(resources.GetObject("pbHelpContactos.ShowHelp"), Boolean))
        Me.pbHelpContactos.TabStop = False
        '
        'pnListasDistribucion
        '
        resources.ApplyResources(Me.pnListasDistribucion, "pnListasDistribucion")
        Me.pnListasDistribucion.Controls.Add(Me.buLastList)
        Me.pnListasDistribucion.Controls.Add(Me.buNextList)
        Me.pnListasDistribucion.Controls.Add(Me.buPreviousList)
        Me.pnListasDistribucion.Controls.Add(Me.buFirstList)
        Me.pnListasDistribucion.Controls.Add(Me.lblList)
        Me.pnListasDistribucion.Controls.Add(Me.gbList)
        Me.pnListasDistribucion.Controls.Add(Me.buLoadList)
        Me.pnListasDistribucion.Controls.Add(Me.lvList)
        Me.HelpProvider1.SetHelpKeyword(Me.pnListasDistribucion, resources.GetString("pnListasDistribucion.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.pnListasDistribucion, CType(resources.GetObject("pnListasDistribucion.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.pnListasDistribucion.Name = "pnListasDistribucion"
        Me.HelpProvider1.SetShowHelp(Me.pnListasDistribucion, CType(resources.GetObject("pnListasDistribucion.ShowHelp"), Boolean))
        '
        'buLastList
        '
        resources.ApplyResources(Me.buLastList, "buLastList")
        Me.buLastList.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buLastList.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buLastList, resources.GetString("buLastList.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buLastList, CType(resources.GetObject("buLastList.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buLastList.Name = "buLastList"
        Me.HelpProvider1.SetShowHelp(Me.buLastList, CType(resources.GetObject("buLastList.ShowHelp"), Boolean))
        Me.buLastList.UseVisualStyleBackColor = True
        '
        'buNextList
        '
        resources.ApplyResources(Me.buNextList, "buNextList")
        Me.buNextList.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buNextList.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buNextList, resources.GetString("buNextList.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buNextList, CType(resources.GetObject("buNextList.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buNextList.Name = "buNextList"
        Me.HelpProvider1.SetShowHelp(Me.buNextList, CType(resources.GetObject("buNextList.ShowHelp"), Boolean))
        Me.buNextList.UseVisualStyleBackColor = True
        '
        'buPreviousList
        '
        resources.ApplyResources(Me.buPreviousList, "buPreviousList")
        Me.buPreviousList.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buPreviousList.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buPreviousList, resources.GetString("buPreviousList.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buPreviousList, CType(resources.GetObject("buPreviousList.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buPreviousList.Name = "buPreviousList"
        Me.HelpProvider1.SetShowHelp(Me.buPreviousList, CType(resources.GetObject("buPreviousList.ShowHelp"), Boolean))
        Me.buPreviousList.UseVisualStyleBackColor = True
        '
        'buFirstList
        '
        resources.ApplyResources(Me.buFirstList, "buFirstList")
        Me.buFirstList.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buFirstList.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buFirstList, resources.GetString("buFirstList.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buFirstList, CType(resources.GetObject("buFirstList.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buFirstList.Name = "buFirstList"
        Me.HelpProvider1.SetShowHelp(Me.buFirstList, CType(resources.GetObject("buFirstList.ShowHelp"), Boolean))
        Me.buFirstList.Tag = "0"
        Me.buFirstList.UseVisualStyleBackColor = True
        '
        'lblList
        '
        resources.ApplyResources(Me.lblList, "lblList")
        Me.lblList.Name = "lblList"
        Me.HelpProvider1.SetShowHelp(Me.lblList, CType(resources.GetObject("lblList.ShowHelp"), Boolean))
        '
        'gbList
        '
        resources.ApplyResources(Me.gbList, "gbList")
        Me.gbList.Controls.Add(Me.gbNoContidos)
        Me.gbList.Controls.Add(Me.gbContidos)
        Me.gbList.Controls.Add(Me.buAddList)
        Me.gbList.Controls.Add(Me.buSaveList)
        Me.gbList.Controls.Add(Me.buDelList)
        Me.gbList.Controls.Add(Me.txNameList)
        Me.gbList.Controls.Add(Me.lblNameList)
        Me.gbList.Controls.Add(Me.buAddAllAddr)
        Me.gbList.Controls.Add(Me.buAddAddr)
        Me.gbList.Controls.Add(Me.buDelAddr)
        Me.gbList.Controls.Add(Me.buDelAllAddr)
        Me.gbList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.gbList, resources.GetString("gbList.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.gbList, CType(resources.GetObject("gbList.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.gbList.Name = "gbList"
        Me.HelpProvider1.SetShowHelp(Me.gbList, CType(resources.GetObject("gbList.ShowHelp"), Boolean))
        Me.gbList.TabStop = False
        '
        'gbNoContidos
        '
        resources.ApplyResources(Me.gbNoContidos, "gbNoContidos")
        Me.gbNoContidos.Controls.Add(Me.lvBookNoContenidos)
        Me.gbNoContidos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.gbNoContidos, resources.GetString("gbNoContidos.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.gbNoContidos, CType(resources.GetObject("gbNoContidos.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.gbNoContidos.Name = "gbNoContidos"
        Me.HelpProvider1.SetShowHelp(Me.gbNoContidos, CType(resources.GetObject("gbNoContidos.ShowHelp"), Boolean))
        Me.gbNoContidos.TabStop = False
        '
        'lvBookNoContenidos
        '
        Me.lvBookNoContenidos.AllowResizeColumns = True
        resources.ApplyResources(Me.lvBookNoContenidos, "lvBookNoContenidos")
        Me.HelpProvider1.SetHelpKeyword(Me.lvBookNoContenidos, resources.GetString("lvBookNoContenidos.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lvBookNoContenidos, CType(resources.GetObject("lvBookNoContenidos.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.lvBookNoContenidos.Name = "lvBookNoContenidos"
        Me.lvBookNoContenidos.OwnerDraw = True
        Me.HelpProvider1.SetShowHelp(Me.lvBookNoContenidos, CType(resources.GetObject("lvBookNoContenidos.ShowHelp"), Boolean))
        Me.lvBookNoContenidos.UseCompatibleStateImageBehavior = False
        '
        'gbContidos
        '
        resources.ApplyResources(Me.gbContidos, "gbContidos")
        Me.gbContidos.Controls.Add(Me.lvBookContenidos)
        Me.gbContidos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.gbContidos, resources.GetString("gbContidos.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.gbContidos, CType(resources.GetObject("gbContidos.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.gbContidos.Name = "gbContidos"
        Me.HelpProvider1.SetShowHelp(Me.gbContidos, CType(resources.GetObject("gbContidos.ShowHelp"), Boolean))
        Me.gbContidos.TabStop = False
        '
        'lvBookContenidos
        '
        Me.lvBookContenidos.AllowResizeColumns = True
        resources.ApplyResources(Me.lvBookContenidos, "lvBookContenidos")
        Me.HelpProvider1.SetHelpKeyword(Me.lvBookContenidos, resources.GetString("lvBookContenidos.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lvBookContenidos, CType(resources.GetObject("lvBookContenidos.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.lvBookContenidos.Name = "lvBookContenidos"
        Me.lvBookContenidos.OwnerDraw = True
        Me.HelpProvider1.SetShowHelp(Me.lvBookContenidos, CType(resources.GetObject("lvBookContenidos.ShowHelp"), Boolean))
        Me.lvBookContenidos.ShowItemToolTips = True
        Me.lvBookContenidos.UseCompatibleStateImageBehavior = False
        '
        'buAddList
        '
        resources.ApplyResources(Me.buAddList, "buAddList")
        Me.buAddList.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buAddList.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buAddList, resources.GetString("buAddList.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buAddList, CType(resources.GetObject("buAddList.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buAddList.Name = "buAddList"
        Me.HelpProvider1.SetShowHelp(Me.buAddList, CType(resources.GetObject("buAddList.ShowHelp"), Boolean))
        Me.buAddList.UseVisualStyleBackColor = True
        '
        'buSaveList
        '
        resources.ApplyResources(Me.buSaveList, "buSaveList")
        Me.buSaveList.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buSaveList.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buSaveList, resources.GetString("buSaveList.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buSaveList, CType(resources.GetObject("buSaveList.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buSaveList.Name = "buSaveList"
        Me.HelpProvider1.SetShowHelp(Me.buSaveList, CType(resources.GetObject("buSaveList.ShowHelp"), Boolean))
        Me.buSaveList.UseVisualStyleBackColor = True
        '
        'buDelList
        '
        resources.ApplyResources(Me.buDelList, "buDelList")
        Me.buDelList.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buDelList.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buDelList, resources.GetString("buDelList.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buDelList, CType(resources.GetObject("buDelList.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buDelList.Name = "buDelList"
        Me.HelpProvider1.SetShowHelp(Me.buDelList, CType(resources.GetObject("buDelList.ShowHelp"), Boolean))
        Me.buDelList.UseVisualStyleBackColor = True
        '
        'txNameList
        '
        resources.ApplyResources(Me.txNameList, "txNameList")
        Me.HelpProvider1.SetHelpKeyword(Me.txNameList, resources.GetString("txNameList.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txNameList, CType(resources.GetObject("txNameList.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.txNameList.Name = "txNameList"
        Me.HelpProvider1.SetShowHelp(Me.txNameList, CType(resources.GetObject("txNameList.ShowHelp"), Boolean))
        '
        'lblNameList
        '
        resources.ApplyResources(Me.lblNameList, "lblNameList")
        Me.lblNameList.Name = "lblNameList"
        Me.HelpProvider1.SetShowHelp(Me.lblNameList, CType(resources.GetObject("lblNameList.ShowHelp"), Boolean))
        '
        'buAddAllAddr
        '
        resources.ApplyResources(Me.buAddAllAddr, "buAddAllAddr")
        Me.buAddAllAddr.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buAddAllAddr.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buAddAllAddr, resources.GetString("buAddAllAddr.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buAddAllAddr, CType(resources.GetObject("buAddAllAddr.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buAddAllAddr.Name = "buAddAllAddr"
        Me.HelpProvider1.SetShowHelp(Me.buAddAllAddr, CType(resources.GetObject("buAddAllAddr.ShowHelp"), Boolean))
        Me.buAddAllAddr.UseVisualStyleBackColor = True
        '
        'buAddAddr
        '
        resources.ApplyResources(Me.buAddAddr, "buAddAddr")
        Me.buAddAddr.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buAddAddr.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buAddAddr, resources.GetString("buAddAddr.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buAddAddr, CType(resources.GetObject("buAddAddr.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buAddAddr.Name = "buAddAddr"
        Me.HelpProvider1.SetShowHelp(Me.buAddAddr, CType(resources.GetObject("buAddAddr.ShowHelp"), Boolean))
        Me.buAddAddr.UseVisualStyleBackColor = True
        '
        'buDelAddr
        '
        resources.ApplyResources(Me.buDelAddr, "buDelAddr")
        Me.buDelAddr.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buDelAddr.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buDelAddr, resources.GetString("buDelAddr.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buDelAddr, CType(resources.GetObject("buDelAddr.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buDelAddr.Name = "buDelAddr"
        Me.HelpProvider1.SetShowHelp(Me.buDelAddr, CType(resources.GetObject("buDelAddr.ShowHelp"), Boolean))
        Me.buDelAddr.UseVisualStyleBackColor = True
        '
        'buDelAllAddr
        '
        resources.ApplyResources(Me.buDelAllAddr, "buDelAllAddr")
        Me.buDelAllAddr.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buDelAllAddr.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buDelAllAddr, resources.GetString("buDelAllAddr.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buDelAllAddr, CType(resources.GetObject("buDelAllAddr.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buDelAllAddr.Name = "buDelAllAddr"
        Me.HelpProvider1.SetShowHelp(Me.buDelAllAddr, CType(resources.GetObject("buDelAllAddr.ShowHelp"), Boolean))
        Me.buDelAllAddr.Tag = "0"
        Me.buDelAllAddr.UseVisualStyleBackColor = True
        '
        'buLoadList
        '
        resources.ApplyResources(Me.buLoadList, "buLoadList")
        Me.buLoadList.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buLoadList.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buLoadList, resources.GetString("buLoadList.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buLoadList, CType(resources.GetObject("buLoadList.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buLoadList.Image = My.Resources.Resources.LoadSombra
        Me.buLoadList.Name = "buLoadList"
        Me.HelpProvider1.SetShowHelp(Me.buLoadList, CType(resources.GetObject("buLoadList.ShowHelp"), Boolean))
        Me.buLoadList.UseVisualStyleBackColor = True
        '
        'lvList
        '
        Me.lvList.AllowResizeColumns = True
        resources.ApplyResources(Me.lvList, "lvList")
        Me.HelpProvider1.SetHelpKeyword(Me.lvList, resources.GetString("lvList.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lvList, CType(resources.GetObject("lvList.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.lvList.Name = "lvList"
        Me.lvList.OwnerDraw = True
        Me.HelpProvider1.SetShowHelp(Me.lvList, CType(resources.GetObject("lvList.ShowHelp"), Boolean))
        Me.lvList.UseCompatibleStateImageBehavior = False
        '
        'pnContactos
        '
        resources.ApplyResources(Me.pnContactos, "pnContactos")
        Me.pnContactos.Controls.Add(Me.buDelAllContacts)
        Me.pnContactos.Controls.Add(Me.buExportData)
        Me.pnContactos.Controls.Add(Me.buImportData)
        Me.pnContactos.Controls.Add(Me.gbBook)
        Me.pnContactos.Controls.Add(Me.buLastBook)
        Me.pnContactos.Controls.Add(Me.buLoadBookOutlookAsistente)
        Me.pnContactos.Controls.Add(Me.buNextBook)
        Me.pnContactos.Controls.Add(Me.buLoadBookExcelAsistente)
        Me.pnContactos.Controls.Add(Me.buPreviousBook)
        Me.pnContactos.Controls.Add(Me.buFirstBook)
        Me.pnContactos.Controls.Add(Me.lvBook)
        Me.pnContactos.Controls.Add(Me.lblBook)
        Me.pnContactos.Controls.Add(Me.buLoadBook)
        Me.HelpProvider1.SetHelpKeyword(Me.pnContactos, resources.GetString("pnContactos.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.pnContactos, CType(resources.GetObject("pnContactos.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.pnContactos.Name = "pnContactos"
        Me.HelpProvider1.SetShowHelp(Me.pnContactos, CType(resources.GetObject("pnContactos.ShowHelp"), Boolean))
        '
        'buDelAllContacts
        '
        resources.ApplyResources(Me.buDelAllContacts, "buDelAllContacts")
        Me.buDelAllContacts.BackColor = System.Drawing.Color.White
        Me.buDelAllContacts.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me.buDelAllContacts, resources.GetString("buDelAllContacts.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buDelAllContacts, CType(resources.GetObject("buDelAllContacts.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buDelAllContacts.Name = "buDelAllContacts"
        Me.HelpProvider1.SetShowHelp(Me.buDelAllContacts, CType(resources.GetObject("buDelAllContacts.ShowHelp"), Boolean))
        Me.buDelAllContacts.TabStop = False
        Me.buDelAllContacts.UseVisualStyleBackColor = False
        '
        'buExportData
        '
        resources.ApplyResources(Me.buExportData, "buExportData")
        Me.buExportData.BackColor = System.Drawing.Color.White
        Me.buExportData.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me.buExportData, resources.GetString("buExportData.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buExportData, CType(resources.GetObject("buExportData.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buExportData.Name = "buExportData"
        Me.HelpProvider1.SetShowHelp(Me.buExportData, CType(resources.GetObject("buExportData.ShowHelp"), Boolean))
        Me.buExportData.UseVisualStyleBackColor = False
        '
        'buImportData
        '
        resources.ApplyResources(Me.buImportData, "buImportData")
        Me.buImportData.BackColor = System.Drawing.Color.White
        Me.buImportData.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me.buImportData, resources.GetString("buImportData.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buImportData, CType(resources.GetObject("buImportData.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buImportData.Name = "buImportData"
        Me.HelpProvider1.SetShowHelp(Me.buImportData, CType(resources.GetObject("buImportData.ShowHelp"), Boolean))
        Me.buImportData.UseVisualStyleBackColor = False
        '
        'gbBook
        '
        resources.ApplyResources(Me.gbBook, "gbBook")
        Me.gbBook.BackColor = System.Drawing.Color.Transparent
        Me.gbBook.Controls.Add(Me.buAddBook)
        Me.gbBook.Controls.Add(Me.buSaveBook)
        Me.gbBook.Controls.Add(Me.buDelBook)
        Me.gbBook.Controls.Add(Me.txNumber)
        Me.gbBook.Controls.Add(Me.lblNumeroContacto)
        Me.gbBook.Controls.Add(Me.txName)
        Me.gbBook.Controls.Add(Me.lblNameContacto)
        Me.gbBook.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.gbBook, resources.GetString("gbBook.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.gbBook, CType(resources.GetObject("gbBook.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.gbBook.Name = "gbBook"
        Me.HelpProvider1.SetShowHelp(Me.gbBook, CType(resources.GetObject("gbBook.ShowHelp"), Boolean))
        Me.gbBook.TabStop = False
        '
        'buAddBook
        '
        resources.ApplyResources(Me.buAddBook, "buAddBook")
        Me.buAddBook.BackColor = System.Drawing.Color.Transparent
        Me.buAddBook.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buAddBook.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buAddBook, resources.GetString("buAddBook.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buAddBook, CType(resources.GetObject("buAddBook.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buAddBook.Name = "buAddBook"
        Me.HelpProvider1.SetShowHelp(Me.buAddBook, CType(resources.GetObject("buAddBook.ShowHelp"), Boolean))
        Me.buAddBook.UseVisualStyleBackColor = False
        '
        'buSaveBook
        '
        resources.ApplyResources(Me.buSaveBook, "buSaveBook")
        Me.buSaveBook.BackColor = System.Drawing.Color.Transparent
        Me.buSaveBook.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buSaveBook.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buSaveBook, resources.GetString("buSaveBook.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buSaveBook, CType(resources.GetObject("buSaveBook.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buSaveBook.Name = "buSaveBook"
        Me.HelpProvider1.SetShowHelp(Me.buSaveBook, CType(resources.GetObject("buSaveBook.ShowHelp"), Boolean))
        Me.buSaveBook.UseVisualStyleBackColor = False
        '
        'buDelBook
        '
        resources.ApplyResources(Me.buDelBook, "buDelBook")
        Me.buDelBook.BackColor = System.Drawing.Color.Transparent
        Me.buDelBook.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buDelBook.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buDelBook, resources.GetString("buDelBook.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buDelBook, CType(resources.GetObject("buDelBook.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buDelBook.Name = "buDelBook"
        Me.HelpProvider1.SetShowHelp(Me.buDelBook, CType(resources.GetObject("buDelBook.ShowHelp"), Boolean))
        Me.buDelBook.UseVisualStyleBackColor = False
        '
        'txNumber
        '
        resources.ApplyResources(Me.txNumber, "txNumber")
        Me.HelpProvider1.SetHelpKeyword(Me.txNumber, resources.GetString("txNumber.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txNumber, CType(resources.GetObject("txNumber.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.txNumber.Name = "txNumber"
        Me.HelpProvider1.SetShowHelp(Me.txNumber, CType(resources.GetObject("txNumber.ShowHelp"), Boolean))
        '
        'lblNumeroContacto
        '
        resources.ApplyResources(Me.lblNumeroContacto, "lblNumeroContacto")
        Me.lblNumeroContacto.Name = "lblNumeroContacto"
        Me.HelpProvider1.SetShowHelp(Me.lblNumeroContacto, CType(resources.GetObject("lblNumeroContacto.ShowHelp"), Boolean))
        '
        'txName
        '
        resources.ApplyResources(Me.txName, "txName")
        Me.HelpProvider1.SetHelpKeyword(Me.txName, resources.GetString("txName.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txName, CType(resources.GetObject("txName.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.txName.Name = "txName"
        Me.HelpProvider1.SetShowHelp(Me.txName, CType(resources.GetObject("txName.ShowHelp"), Boolean))
        '
        'lblNameContacto
        '
        resources.ApplyResources(Me.lblNameContacto, "lblNameContacto")
        Me.lblNameContacto.Name = "lblNameContacto"
        Me.HelpProvider1.SetShowHelp(Me.lblNameContacto, CType(resources.GetObject("lblNameContacto.ShowHelp"), Boolean))
        '
        'buLastBook
        '
        resources.ApplyResources(Me.buLastBook, "buLastBook")
        Me.buLastBook.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buLastBook.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buLastBook, resources.GetString("buLastBook.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buLastBook, CType(resources.GetObject("buLastBook.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buLastBook.Name = "buLastBook"
        Me.HelpProvider1.SetShowHelp(Me.buLastBook, CType(resources.GetObject("buLastBook.ShowHelp"), Boolean))
        Me.buLastBook.UseVisualStyleBackColor = True
        '
        'buLoadBookOutlookAsistente
        '
        resources.ApplyResources(Me.buLoadBookOutlookAsistente, "buLoadBookOutlookAsistente")
        Me.buLoadBookOutlookAsistente.BackColor = System.Drawing.Color.White
        Me.buLoadBookOutlookAsistente.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me.buLoadBookOutlookAsistente, resources.GetString("buLoadBookOutlookAsistente.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buLoadBookOutlookAsistente, CType(resources.GetObject("buLoadBookOutlookAsistente.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buLoadBookOutlookAsistente.Image = My.Resources.Resources.Outlook
        Me.buLoadBookOutlookAsistente.Name = "buLoadBookOutlookAsistente"
        Me.HelpProvider1.SetShowHelp(Me.buLoadBookOutlookAsistente, CType(resources.GetObject("buLoadBookOutlookAsistente.ShowHelp"), Boolean))
        Me.buLoadBookOutlookAsistente.UseVisualStyleBackColor = False
        '
        'buNextBook
        '
        resources.ApplyResources(Me.buNextBook, "buNextBook")
        Me.buNextBook.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buNextBook.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buNextBook, resources.GetString("buNextBook.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buNextBook, CType(resources.GetObject("buNextBook.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buNextBook.Name = "buNextBook"
        Me.HelpProvider1.SetShowHelp(Me.buNextBook, CType(resources.GetObject("buNextBook.ShowHelp"), Boolean))
        Me.buNextBook.UseVisualStyleBackColor = True
        '
        'buLoadBookExcelAsistente
        '
        resources.ApplyResources(Me.buLoadBookExcelAsistente, "buLoadBookExcelAsistente")
        Me.buLoadBookExcelAsistente.BackColor = System.Drawing.Color.White
        Me.buLoadBookExcelAsistente.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me.buLoadBookExcelAsistente, resources.GetString("buLoadBookExcelAsistente.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buLoadBookExcelAsistente, CType(resources.GetObject("buLoadBookExcelAsistente.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buLoadBookExcelAsistente.Image = My.Resources.Resources.Excel
        Me.buLoadBookExcelAsistente.Name = "buLoadBookExcelAsistente"
        Me.HelpProvider1.SetShowHelp(Me.buLoadBookExcelAsistente, CType(resources.GetObject("buLoadBookExcelAsistente.ShowHelp"), Boolean))
        Me.buLoadBookExcelAsistente.UseVisualStyleBackColor = False
        '
        'buPreviousBook
        '
        resources.ApplyResources(Me.buPreviousBook, "buPreviousBook")
        Me.buPreviousBook.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buPreviousBook.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buPreviousBook, resources.GetString("buPreviousBook.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buPreviousBook, CType(resources.GetObject("buPreviousBook.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buPreviousBook.Name = "buPreviousBook"
        Me.HelpProvider1.SetShowHelp(Me.buPreviousBook, CType(resources.GetObject("buPreviousBook.ShowHelp"), Boolean))
        Me.buPreviousBook.UseVisualStyleBackColor = True
        '
        'buFirstBook
        '
        resources.ApplyResources(Me.buFirstBook, "buFirstBook")
        Me.buFirstBook.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buFirstBook.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buFirstBook, resources.GetString("buFirstBook.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buFirstBook, CType(resources.GetObject("buFirstBook.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buFirstBook.Name = "buFirstBook"
        Me.HelpProvider1.SetShowHelp(Me.buFirstBook, CType(resources.GetObject("buFirstBook.ShowHelp"), Boolean))
        Me.buFirstBook.Tag = "0"
        Me.buFirstBook.UseVisualStyleBackColor = True
        '
        'lvBook
        '
        Me.lvBook.AllowResizeColumns = True
        resources.ApplyResources(Me.lvBook, "lvBook")
        Me.HelpProvider1.SetHelpKeyword(Me.lvBook, resources.GetString("lvBook.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.lvBook, CType(resources.GetObject("lvBook.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.lvBook.Name = "lvBook"
        Me.lvBook.OwnerDraw = True
        Me.HelpProvider1.SetShowHelp(Me.lvBook, CType(resources.GetObject("lvBook.ShowHelp"), Boolean))
        Me.lvBook.UseCompatibleStateImageBehavior = False
        '
        'lblBook
        '
        resources.ApplyResources(Me.lblBook, "lblBook")
        Me.lblBook.Name = "lblBook"
        Me.HelpProvider1.SetShowHelp(Me.lblBook, CType(resources.GetObject("lblBook.ShowHelp"), Boolean))
        '
        'buLoadBook
        '
        resources.ApplyResources(Me.buLoadBook, "buLoadBook")
        Me.buLoadBook.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buLoadBook.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buLoadBook, resources.GetString("buLoadBook.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buLoadBook, CType(resources.GetObject("buLoadBook.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buLoadBook.Image = My.Resources.Resources.LoadSombra
        Me.buLoadBook.Name = "buLoadBook"
        Me.HelpProvider1.SetShowHelp(Me.buLoadBook, CType(resources.GetObject("buLoadBook.ShowHelp"), Boolean))
        Me.buLoadBook.UseVisualStyleBackColor = True
        '
        'tpMultimedia
        '
        Me.tpMultimedia.BackColor = System.Drawing.Color.White
        Me.tpMultimedia.Controls.Add(Me.pnGrayMultimedia)
        Me.tpMultimedia.Controls.Add(Me.scMultimedia)
        resources.ApplyResources(Me.tpMultimedia, "tpMultimedia")
        Me.tpMultimedia.Name = "tpMultimedia"
        Me.HelpProvider1.SetShowHelp(Me.tpMultimedia, CType(resources.GetObject("tpMultimedia.ShowHelp"), Boolean))
        '
        'pnGrayMultimedia
        '
        resources.ApplyResources(Me.pnGrayMultimedia, "pnGrayMultimedia")
        Me.pnGrayMultimedia.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.pnGrayMultimedia.Controls.Add(Me.lblDestinatariosMultimedia)
        Me.pnGrayMultimedia.Controls.Add(Me.txCaracteresMultimedia)
        Me.pnGrayMultimedia.Controls.Add(Me.lblCarateresRestantesMultimedia)
        Me.pnGrayMultimedia.Controls.Add(Me.txTextMultimedia)
        Me.pnGrayMultimedia.Controls.Add(Me.lblTextoMultimedia)
        Me.pnGrayMultimedia.Controls.Add(Me.buSendMultimedia)
        Me.pnGrayMultimedia.Controls.Add(Me.gbAddressBookMultimedia)
        Me.pnGrayMultimedia.Controls.Add(Me.txRemiteMultimedia)
        Me.pnGrayMultimedia.Controls.Add(Me.lblRemiteMultimedia)
        Me.pnGrayMultimedia.Controls.Add(Me.rtxDestinatariosMultimedia)
        Me.pnGrayMultimedia.Name = "pnGrayMultimedia"
        Me.HelpProvider1.SetShowHelp(Me.pnGrayMultimedia, CType(resources.GetObject("pnGrayMultimedia.ShowHelp"), Boolean))
        '
        'lblDestinatariosMultimedia
        '
        resources.ApplyResources(Me.lblDestinatariosMultimedia, "lblDestinatariosMultimedia")
        Me.lblDestinatariosMultimedia.BackColor = System.Drawing.Color.Transparent
        Me.lblDestinatariosMultimedia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDestinatariosMultimedia.Name = "lblDestinatariosMultimedia"
        Me.HelpProvider1.SetShowHelp(Me.lblDestinatariosMultimedia, CType(resources.GetObject("lblDestinatariosMultimedia.ShowHelp"), Boolean))
        '
        'txCaracteresMultimedia
        '
        resources.ApplyResources(Me.txCaracteresMultimedia, "txCaracteresMultimedia")
        Me.txCaracteresMultimedia.BackColor = System.Drawing.Color.Gainsboro
        Me.txCaracteresMultimedia.Name = "txCaracteresMultimedia"
        Me.txCaracteresMultimedia.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txCaracteresMultimedia, CType(resources.GetObject("txCaracteresMultimedia.ShowHelp"), Boolean))
        '
        'lblCarateresRestantesMultimedia
        '
        resources.ApplyResources(Me.lblCarateresRestantesMultimedia, "lblCarateresRestantesMultimedia")
        Me.lblCarateresRestantesMultimedia.BackColor = System.Drawing.Color.Transparent
        Me.lblCarateresRestantesMultimedia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCarateresRestantesMultimedia.Name = "lblCarateresRestantesMultimedia"
        Me.HelpProvider1.SetShowHelp(Me.lblCarateresRestantesMultimedia, CType(resources.GetObject("lblCarateresRestantesMultimedia.ShowHelp"), Boolean))
        '
        'txTextMultimedia
        '
        resources.ApplyResources(Me.txTextMultimedia, "txTextMultimedia")
        Me.txTextMultimedia.BackColor = System.Drawing.Color.White
        Me.txTextMultimedia.Name = "txTextMultimedia"
        Me.HelpProvider1.SetShowHelp(Me.txTextMultimedia, CType(resources.GetObject("txTextMultimedia.ShowHelp"), Boolean))
        '
        'lblTextoMultimedia
        '
        resources.ApplyResources(Me.lblTextoMultimedia, "lblTextoMultimedia")
        Me.lblTextoMultimedia.BackColor = System.Drawing.Color.Transparent
        Me.lblTextoMultimedia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTextoMultimedia.Name = "lblTextoMultimedia"
        Me.HelpProvider1.SetShowHelp(Me.lblTextoMultimedia, CType(resources.GetObject("lblTextoMultimedia.ShowHelp"), Boolean))
        '
        'buSendMultimedia
        '
        resources.ApplyResources(Me.buSendMultimedia, "buSendMultimedia")
        Me.buSendMultimedia.BackColor = System.Drawing.Color.White
        Me.buSendMultimedia.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.buSendMultimedia.Name = "buSendMultimedia"
        Me.HelpProvider1.SetShowHelp(Me.buSendMultimedia, CType(resources.GetObject("buSendMultimedia.ShowHelp"), Boolean))
        Me.buSendMultimedia.UseVisualStyleBackColor = False
        '
        'gbAddressBookMultimedia
        '
        resources.ApplyResources(Me.gbAddressBookMultimedia, "gbAddressBookMultimedia")
        Me.gbAddressBookMultimedia.BackColor = System.Drawing.Color.Transparent
        Me.gbAddressBookMultimedia.Controls.Add(Me.buLoadBookMultimedia)
        Me.gbAddressBookMultimedia.Controls.Add(Me.buAddMultimedia)
        Me.gbAddressBookMultimedia.Controls.Add(Me.lvBookMultimedia)
        Me.gbAddressBookMultimedia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbAddressBookMultimedia.Name = "gbAddressBookMultimedia"
        Me.HelpProvider1.SetShowHelp(Me.gbAddressBookMultimedia, CType(resources.GetObject("gbAddressBookMultimedia.ShowHelp"), Boolean))
        Me.gbAddressBookMultimedia.TabStop = False
        '
        'buLoadBookMultimedia
        '
        resources.ApplyResources(Me.buLoadBookMultimedia, "buLoadBookMultimedia")
        Me.buLoadBookMultimedia.BackgroundImage = My.Resources.Resources.LoadSombra
        Me.buLoadBookMultimedia.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.buLoadBookMultimedia.FlatAppearance.BorderSize = 0
        Me.buLoadBookMultimedia.Name = "buLoadBookMultimedia"
        Me.HelpProvider1.SetShowHelp(Me.buLoadBookMultimedia, CType(resources.GetObject("buLoadBookMultimedia.ShowHelp"), Boolean))
        Me.buLoadBookMultimedia.UseVisualStyleBackColor = True
        '
        'buAddMultimedia
        '
        resources.ApplyResources(Me.buAddMultimedia, "buAddMultimedia")
        Me.buAddMultimedia.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.buAddMultimedia.FlatAppearance.BorderSize = 0
        Me.buAddMultimedia.Name = "buAddMultimedia"
        Me.HelpProvider1.SetShowHelp(Me.buAddMultimedia, CType(resources.GetObject("buAddMultimedia.ShowHelp"), Boolean))
        Me.buAddMultimedia.UseVisualStyleBackColor = True
        '
        'lvBookMultimedia
        '
        Me.lvBookMultimedia.AllowResizeColumns = True
        resources.ApplyResources(Me.lvBookMultimedia, "lvBookMultimedia")
        Me.lvBookMultimedia.BackColor = System.Drawing.Color.White
        Me.lvBookMultimedia.Name = "lvBookMultimedia"
        Me.lvBookMultimedia.OwnerDraw = True
        Me.HelpProvider1.SetShowHelp(Me.lvBookMultimedia, CType(resources.GetObject("lvBookMultimedia.ShowHelp"), Boolean))
        Me.lvBookMultimedia.UseCompatibleStateImageBehavior = False
        '
        'txRemiteMultimedia
        '
        resources.ApplyResources(Me.txRemiteMultimedia, "txRemiteMultimedia")
        Me.txRemiteMultimedia.BackColor = System.Drawing.Color.White
        Me.txRemiteMultimedia.Name = "txRemiteMultimedia"
        Me.HelpProvider1.SetShowHelp(Me.txRemiteMultimedia, CType(resources.GetObject("txRemiteMultimedia.ShowHelp"), Boolean))
        '
        'lblRemiteMultimedia
        '
        resources.ApplyResources(Me.lblRemiteMultimedia, "lblRemiteMultimedia")
        Me.lblRemiteMultimedia.BackColor = System.Drawing.Color.Transparent
        Me.lblRemiteMultimedia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRemiteMultimedia.Name = "lblRemiteMultimedia"
        Me.HelpProvider1.SetShowHelp(Me.lblRemiteMultimedia, CType(resources.GetObject("lblRemiteMultimedia.ShowHelp"), Boolean))
        '
        'rtxDestinatariosMultimedia
        '
        resources.ApplyResources(Me.rtxDestinatariosMultimedia, "rtxDestinatariosMultimedia")
        Me.rtxDestinatariosMultimedia.Name = "rtxDestinatariosMultimedia"
        Me.HelpProvider1.SetShowHelp(Me.rtxDestinatariosMultimedia, CType(resources.GetObject("rtxDestinatariosMultimedia.ShowHelp"), Boolean))
        '
        'tpIntegracionWeb
        '
        Me.tpIntegracionWeb.BackColor = System.Drawing.Color.White
        Me.tpIntegracionWeb.Controls.Add(Me.wbIntegracionWEB)
        resources.ApplyResources(Me.tpIntegracionWeb, "tpIntegracionWeb")
        Me.tpIntegracionWeb.Name = "tpIntegracionWeb"
        Me.HelpProvider1.SetShowHelp(Me.tpIntegracionWeb, CType(resources.GetObject("tpIntegracionWeb.ShowHelp"), Boolean))
        Me.tpIntegracionWeb.UseVisualStyleBackColor = True
        '
        'wbIntegracionWEB
        '
        resources.ApplyResources(Me.wbIntegracionWEB, "wbIntegracionWEB")
        Me.HelpProvider1.SetHelpKeyword(Me.wbIntegracionWEB, resources.GetString("wbIntegracionWEB.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.wbIntegracionWEB, CType(resources.GetObject("wbIntegracionWEB.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.wbIntegracionWEB.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbIntegracionWEB.Name = "wbIntegracionWEB"
        Me.HelpProvider1.SetShowHelp(Me.wbIntegracionWEB, CType(resources.GetObject("wbIntegracionWEB.ShowHelp"), Boolean))
        '
        'tpPreferencias
        '
        Me.tpPreferencias.BackColor = System.Drawing.Color.White
        Me.tpPreferencias.Controls.Add(Me.gbImages)
        Me.tpPreferencias.Controls.Add(Me.gbPreferencesApp)
        Me.tpPreferencias.Controls.Add(Me.gbPreferencesEnviarSMS)
        Me.tpPreferencias.Controls.Add(Me.pnGrayPreferencias)
        Me.tpPreferencias.Controls.Add(Me.gbRemitente)
        Me.tpPreferencias.Controls.Add(Me.gbPassword)
        resources.ApplyResources(Me.tpPreferencias, "tpPreferencias")
        Me.tpPreferencias.Name = "tpPreferencias"
        Me.HelpProvider1.SetShowHelp(Me.tpPreferencias, CType(resources.GetObject("tpPreferencias.ShowHelp"), Boolean))
        Me.tpPreferencias.UseVisualStyleBackColor = True
        '
        'gbImages
        '
        Me.gbImages.BackColor = System.Drawing.Color.White
        Me.gbImages.Controls.Add(Me.pnPreferencesImages)
        Me.gbImages.Controls.Add(Me.rbImageReDimensions)
        Me.gbImages.Controls.Add(Me.rbImageOriginal)
        resources.ApplyResources(Me.gbImages, "gbImages")
        Me.gbImages.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.gbImages, resources.GetString("gbImages.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.gbImages, CType(resources.GetObject("gbImages.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.gbImages.Name = "gbImages"
        Me.HelpProvider1.SetShowHelp(Me.gbImages, CType(resources.GetObject("gbImages.ShowHelp"), Boolean))
        Me.gbImages.TabStop = False
        '
        'pnPreferencesImages
        '
        Me.pnPreferencesImages.BackColor = System.Drawing.Color.White
        Me.pnPreferencesImages.Controls.Add(Me.lblMaxCalidadImage)
        Me.pnPreferencesImages.Controls.Add(Me.lblMinCalidadImage)
        Me.pnPreferencesImages.Controls.Add(Me.lblDimensions)
        Me.pnPreferencesImages.Controls.Add(Me.cbImageDimensions)
        Me.pnPreferencesImages.Controls.Add(Me.txImageWidth)
        Me.pnPreferencesImages.Controls.Add(Me.tbImageQuality)
        Me.pnPreferencesImages.Controls.Add(Me.txImageHeight)
        Me.pnPreferencesImages.Controls.Add(Me.lblCalidadImage)
        Me.pnPreferencesImages.Controls.Add(Me.lblXImages)
        Me.pnPreferencesImages.Controls.Add(Me.cbImageFormat)
        Me.pnPreferencesImages.Controls.Add(Me.lblPixeles)
        Me.pnPreferencesImages.Controls.Add(Me.lblFormatImage)
        resources.ApplyResources(Me.pnPreferencesImages, "pnPreferencesImages")
        Me.HelpProvider1.SetHelpKeyword(Me.pnPreferencesImages, resources.GetString("pnPreferencesImages.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.pnPreferencesImages, CType(resources.GetObject("pnPreferencesImages.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.pnPreferencesImages.Name = "pnPreferencesImages"
        Me.HelpProvider1.SetShowHelp(Me.pnPreferencesImages, CType(resources.GetObject("pnPreferencesImages.ShowHelp"), Boolean))
        '
        'lblMaxCalidadImage
        '
        Me.lblMaxCalidadImage.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lblMaxCalidadImage, "lblMaxCalidadImage")
        Me.lblMaxCalidadImage.Name = "lblMaxCalidadImage"
        Me.HelpProvider1.SetShowHelp(Me.lblMaxCalidadImage, CType(resources.GetObject("lblMaxCalidadImage.ShowHelp"), Boolean))
        '
        'lblMinCalidadImage
        '
        Me.lblMinCalidadImage.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lblMinCalidadImage, "lblMinCalidadImage")
        Me.lblMinCalidadImage.Name = "lblMinCalidadImage"
        Me.HelpProvider1.SetShowHelp(Me.lblMinCalidadImage, CType(resources.GetObject("lblMinCalidadImage.ShowHelp"), Boolean))
        '
        'lblDimensions
        '
        resources.ApplyResources(Me.lblDimensions, "lblDimensions")
        Me.lblDimensions.Name = "lblDimensions"
        Me.HelpProvider1.SetShowHelp(Me.lblDimensions, CType(resources.GetObject("lblDimensions.ShowHelp"), Boolean))
        '
        'cbImageDimensions
        '
        Me.cbImageDimensions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbImageDimensions.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cbImageDimensions, resources.GetString("cbImageDimensions.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cbImageDimensions, CType(resources.GetObject("cbImageDimensions.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.cbImageDimensions.Items.AddRange(New Object() {resources.GetString("cbImageDimensions.Items"), resources.GetString("cbImageDimensions.Items1"), resources.GetString("cbImageDimensions.Items2"), resources.GetString("cbImageDimensions.Items3")})
        resources.ApplyResources(Me.cbImageDimensions, "cbImageDimensions")
        Me.cbImageDimensions.Name = "cbImageDimensions"
        Me.HelpProvider1.SetShowHelp(Me.cbImageDimensions, CType(resources.GetObject("cbImageDimensions.ShowHelp"), Boolean))
        '
        'txImageWidth
        '
        resources.ApplyResources(Me.txImageWidth, "txImageWidth")
        Me.HelpProvider1.SetHelpKeyword(Me.txImageWidth, resources.GetString("txImageWidth.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txImageWidth, CType(resources.GetObject("txImageWidth.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.txImageWidth.Name = "txImageWidth"
        Me.HelpProvider1.SetShowHelp(Me.txImageWidth, CType(resources.GetObject("txImageWidth.ShowHelp"), Boolean))
        '
        'tbImageQuality
        '
        Me.tbImageQuality.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.tbImageQuality, "tbImageQuality")
        Me.HelpProvider1.SetHelpKeyword(Me.tbImageQuality, resources.GetString("tbImageQuality.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.tbImageQuality, CType(resources.GetObject("tbImageQuality.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.tbImageQuality.Name = "tbImageQuality"
        Me.HelpProvider1.SetShowHelp(Me.tbImageQuality, CType(resources.GetObject("tbImageQuality.ShowHelp"), Boolean))
        Me.tbImageQuality.Value = 8
        '
        'txImageHeight
        '
        resources.ApplyResources(Me.txImageHeight, "txImageHeight")
        Me.HelpProvider1.SetHelpKeyword(Me.txImageHeight, resources.GetString("txImageHeight.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txImageHeight, CType(resources.GetObject("txImageHeight.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.txImageHeight.Name = "txImageHeight"
        Me.HelpProvider1.SetShowHelp(Me.txImageHeight, CType(resources.GetObject("txImageHeight.ShowHelp"), Boolean))
        '
        'lblCalidadImage
        '
        resources.ApplyResources(Me.lblCalidadImage, "lblCalidadImage")
        Me.lblCalidadImage.Name = "lblCalidadImage"
        Me.HelpProvider1.SetShowHelp(Me.lblCalidadImage, CType(resources.GetObject("lblCalidadImage.ShowHelp"), Boolean))
        '
        'lblXImages
        '
        resources.ApplyResources(Me.lblXImages, "lblXImages")
        Me.lblXImages.Name = "lblXImages"
        Me.HelpProvider1.SetShowHelp(Me.lblXImages, CType(resources.GetObject("lblXImages.ShowHelp"), Boolean))
        '
        'cbImageFormat
        '
        Me.cbImageFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbImageFormat.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cbImageFormat, resources.GetString("cbImageFormat.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cbImageFormat, CType(resources.GetObject("cbImageFormat.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.cbImageFormat.Items.AddRange(New Object() {resources.GetString("cbImageFormat.Items"), resources.GetString("cbImageFormat.Items1"), resources.GetString("cbImageFormat.Items2"), resources.GetString("cbImageFormat.Items3")})
        resources.ApplyResources(Me.cbImageFormat, "cbImageFormat")
        Me.cbImageFormat.Name = "cbImageFormat"
        Me.HelpProvider1.SetShowHelp(Me.cbImageFormat, CType(resources.GetObject("cbImageFormat.ShowHelp"), Boolean))
        '
        'lblPixeles
        '
        resources.ApplyResources(Me.lblPixeles, "lblPixeles")
        Me.lblPixeles.Name = "lblPixeles"
        Me.HelpProvider1.SetShowHelp(Me.lblPixeles, CType(resources.GetObject("lblPixeles.ShowHelp"), Boolean))
        '
        'lblFormatImage
        '
        resources.ApplyResources(Me.lblFormatImage, "lblFormatImage")
        Me.lblFormatImage.Name = "lblFormatImage"
        Me.HelpProvider1.SetShowHelp(Me.lblFormatImage, CType(resources.GetObject("lblFormatImage.ShowHelp"), Boolean))
        '
        'rbImageReDimensions
        '
        resources.ApplyResources(Me.rbImageReDimensions, "rbImageReDimensions")
        Me.HelpProvider1.SetHelpKeyword(Me.rbImageReDimensions, resources.GetString("rbImageReDimensions.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbImageReDimensions, CType(resources.GetObject("rbImageReDimensions.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.rbImageReDimensions.Name = "rbImageReDimensions"
        Me.HelpProvider1.SetShowHelp(Me.rbImageReDimensions, CType(resources.GetObject("rbImageReDimensions.ShowHelp"), Boolean))
        Me.rbImageReDimensions.UseVisualStyleBackColor = True
        '
        'rbImageOriginal
        '
        resources.ApplyResources(Me.rbImageOriginal, "rbImageOriginal")
        Me.rbImageOriginal.Checked = True
        Me.HelpProvider1.SetHelpKeyword(Me.rbImageOriginal, resources.GetString("rbImageOriginal.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbImageOriginal, CType(resources.GetObject("rbImageOriginal.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.rbImageOriginal.Name = "rbImageOriginal"
        Me.HelpProvider1.SetShowHelp(Me.rbImageOriginal, CType(resources.GetObject("rbImageOriginal.ShowHelp"), Boolean))
        Me.rbImageOriginal.TabStop = True
        Me.rbImageOriginal.UseVisualStyleBackColor = True
        '
        'gbPreferencesApp
        '
        Me.gbPreferencesApp.BackColor = System.Drawing.Color.White
        Me.gbPreferencesApp.Controls.Add(Me.chkSaveUnknownContact)
        Me.gbPreferencesApp.Controls.Add(Me.chkWorkInLocal)
        Me.gbPreferencesApp.Controls.Add(Me.lblNumSMSHistorics)
        Me.gbPreferencesApp.Controls.Add(Me.nupSMSHistorics)
        Me.gbPreferencesApp.Controls.Add(Me.cbIdioma)
        Me.gbPreferencesApp.Controls.Add(Me.lblIdioma)
        resources.ApplyResources(Me.gbPreferencesApp, "gbPreferencesApp")
        Me.gbPreferencesApp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.gbPreferencesApp, resources.GetString("gbPreferencesApp.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.gbPreferencesApp, CType(resources.GetObject("gbPreferencesApp.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.gbPreferencesApp.Name = "gbPreferencesApp"
        Me.HelpProvider1.SetShowHelp(Me.gbPreferencesApp, CType(resources.GetObject("gbPreferencesApp.ShowHelp"), Boolean))
        Me.gbPreferencesApp.TabStop = False
        '
        'chkSaveUnknownContact
        '
        resources.ApplyResources(Me.chkSaveUnknownContact, "chkSaveUnknownContact")
        Me.HelpProvider1.SetHelpKeyword(Me.chkSaveUnknownContact, resources.GetString("chkSaveUnknownContact.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.chkSaveUnknownContact, CType(resources.GetObject("chkSaveUnknownContact.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.chkSaveUnknownContact.Name = "chkSaveUnknownContact"
        Me.HelpProvider1.SetShowHelp(Me.chkSaveUnknownContact, CType(resources.GetObject("chkSaveUnknownContact.ShowHelp"), Boolean))
        Me.chkSaveUnknownContact.UseVisualStyleBackColor = True
        '
        'chkWorkInLocal
        '
        resources.ApplyResources(Me.chkWorkInLocal, "chkWorkInLocal")
        Me.HelpProvider1.SetHelpKeyword(Me.chkWorkInLocal, resources.GetString("chkWorkInLocal.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.chkWorkInLocal, CType(resources.GetObject("chkWorkInLocal.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.chkWorkInLocal.Name = "chkWorkInLocal"
        Me.HelpProvider1.SetShowHelp(Me.chkWorkInLocal, CType(resources.GetObject("chkWorkInLocal.ShowHelp"), Boolean))
        Me.chkWorkInLocal.UseVisualStyleBackColor = True
        '
        'lblNumSMSHistorics
        '
        resources.ApplyResources(Me.lblNumSMSHistorics, "lblNumSMSHistorics")
        Me.lblNumSMSHistorics.Name = "lblNumSMSHistorics"
        Me.HelpProvider1.SetShowHelp(Me.lblNumSMSHistorics, CType(resources.GetObject("lblNumSMSHistorics.ShowHelp"), Boolean))
        '
        'nupSMSHistorics
        '
        resources.ApplyResources(Me.nupSMSHistorics, "nupSMSHistorics")
        Me.HelpProvider1.SetHelpKeyword(Me.nupSMSHistorics, resources.GetString("nupSMSHistorics.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.nupSMSHistorics, CType(resources.GetObject("nupSMSHistorics.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.nupSMSHistorics.Name = "nupSMSHistorics"
        Me.HelpProvider1.SetShowHelp(Me.nupSMSHistorics, CType(resources.GetObject("nupSMSHistorics.ShowHelp"), Boolean))
        Me.nupSMSHistorics.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'cbIdioma
        '
        Me.cbIdioma.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbIdioma, "cbIdioma")
        Me.cbIdioma.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cbIdioma, resources.GetString("cbIdioma.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cbIdioma, CType(resources.GetObject("cbIdioma.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.cbIdioma.Items.AddRange(New Object() {resources.GetString("cbIdioma.Items"), resources.GetString("cbIdioma.Items1")})
        Me.cbIdioma.Name = "cbIdioma"
        Me.HelpProvider1.SetShowHelp(Me.cbIdioma, CType(resources.GetObject("cbIdioma.ShowHelp"), Boolean))
        '
        'lblIdioma
        '
        resources.ApplyResources(Me.lblIdioma, "lblIdioma")
        Me.lblIdioma.Name = "lblIdioma"
        Me.HelpProvider1.SetShowHelp(Me.lblIdioma, CType(resources.GetObject("lblIdioma.ShowHelp"), Boolean))
        '
        'gbPreferencesEnviarSMS
        '
        Me.gbPreferencesEnviarSMS.BackColor = System.Drawing.Color.White
        Me.gbPreferencesEnviarSMS.Controls.Add(Me.chkShowNext)
        Me.gbPreferencesEnviarSMS.Controls.Add(Me.chkDividePalabras)
        Me.gbPreferencesEnviarSMS.Controls.Add(Me.pnPreferencesWhenShowNext)
        resources.ApplyResources(Me.gbPreferencesEnviarSMS, "gbPreferencesEnviarSMS")
        Me.gbPreferencesEnviarSMS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.gbPreferencesEnviarSMS, resources.GetString("gbPreferencesEnviarSMS.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.gbPreferencesEnviarSMS, CType(resources.GetObject("gbPreferencesEnviarSMS.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.gbPreferencesEnviarSMS.Name = "gbPreferencesEnviarSMS"
        Me.HelpProvider1.SetShowHelp(Me.gbPreferencesEnviarSMS, CType(resources.GetObject("gbPreferencesEnviarSMS.ShowHelp"), Boolean))
        Me.gbPreferencesEnviarSMS.TabStop = False
        '
        'chkShowNext
        '
        resources.ApplyResources(Me.chkShowNext, "chkShowNext")
        Me.HelpProvider1.SetHelpKeyword(Me.chkShowNext, resources.GetString("chkShowNext.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.chkShowNext, CType(resources.GetObject("chkShowNext.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.chkShowNext.Name = "chkShowNext"
        Me.HelpProvider1.SetShowHelp(Me.chkShowNext, CType(resources.GetObject("chkShowNext.ShowHelp"), Boolean))
        Me.chkShowNext.UseVisualStyleBackColor = True
        '
        'chkDividePalabras
        '
        resources.ApplyResources(Me.chkDividePalabras, "chkDividePalabras")
        Me.HelpProvider1.SetHelpKeyword(Me.chkDividePalabras, resources.GetString("chkDividePalabras.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.chkDividePalabras, CType(resources.GetObject("chkDividePalabras.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.chkDividePalabras.Name = "chkDividePalabras"
        Me.HelpProvider1.SetShowHelp(Me.chkDividePalabras, CType(resources.GetObject("chkDividePalabras.ShowHelp"), Boolean))
        Me.chkDividePalabras.UseVisualStyleBackColor = True
        '
        'pnPreferencesWhenShowNext
        '
        Me.pnPreferencesWhenShowNext.Controls.Add(Me.cbWhenShowNextOther)
        Me.pnPreferencesWhenShowNext.Controls.Add(Me.rbWhenShowNextOther)
        Me.pnPreferencesWhenShowNext.Controls.Add(Me.rbWhenShowNextEnumerate)
        Me.pnPreferencesWhenShowNext.Controls.Add(Me.pnWhenShowNextEnumerate)
        Me.HelpProvider1.SetHelpKeyword(Me.pnPreferencesWhenShowNext, resources.GetString("pnPreferencesWhenShowNext.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.pnPreferencesWhenShowNext, CType(resources.GetObject("pnPreferencesWhenShowNext.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.pnPreferencesWhenShowNext, "pnPreferencesWhenShowNext")
        Me.pnPreferencesWhenShowNext.Name = "pnPreferencesWhenShowNext"
        Me.pnPreferencesWhenShowNext.Enabled = False
        Me.HelpProvider1.SetShowHelp(Me.pnPreferencesWhenShowNext, CType(resources.GetObject("pnPreferencesWhenShowNext.ShowHelp"), Boolean))
        '
        'cbWhenShowNextOther
        '
        resources.ApplyResources(Me.cbWhenShowNextOther, "cbWhenShowNextOther")
        Me.cbWhenShowNextOther.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cbWhenShowNextOther, resources.GetString("cbWhenShowNextOther.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cbWhenShowNextOther, CType(resources.GetObject("cbWhenShowNextOther.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.cbWhenShowNextOther.Items.AddRange(New Object() {resources.GetString("cbWhenShowNextOther.Items"), resources.GetString("cbWhenShowNextOther.Items1")})
        Me.cbWhenShowNextOther.Name = "cbWhenShowNextOther"
        Me.cbWhenShowNextOther.Enabled = False
        Me.HelpProvider1.SetShowHelp(Me.cbWhenShowNextOther, CType(resources.GetObject("cbWhenShowNextOther.ShowHelp"), Boolean))
        '
        'rbWhenShowNextOther
        '
        resources.ApplyResources(Me.rbWhenShowNextOther, "rbWhenShowNextOther")
        Me.HelpProvider1.SetHelpKeyword(Me.rbWhenShowNextOther, resources.GetString("rbWhenShowNextOther.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbWhenShowNextOther, CType(resources.GetObject("rbWhenShowNextOther.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.rbWhenShowNextOther.Name = "rbWhenShowNextOther"
        Me.HelpProvider1.SetShowHelp(Me.rbWhenShowNextOther, CType(resources.GetObject("rbWhenShowNextOther.ShowHelp"), Boolean))
        Me.rbWhenShowNextOther.TabStop = True
        Me.rbWhenShowNextOther.UseVisualStyleBackColor = True
        '
        'rbWhenShowNextEnumerate
        '
        resources.ApplyResources(Me.rbWhenShowNextEnumerate, "rbWhenShowNextEnumerate")
        Me.HelpProvider1.SetHelpKeyword(Me.rbWhenShowNextEnumerate, resources.GetString("rbWhenShowNextEnumerate.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbWhenShowNextEnumerate, CType(resources.GetObject("rbWhenShowNextEnumerate.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.rbWhenShowNextEnumerate.Name = "rbWhenShowNextEnumerate"
        Me.HelpProvider1.SetShowHelp(Me.rbWhenShowNextEnumerate, CType(resources.GetObject("rbWhenShowNextEnumerate.ShowHelp"), Boolean))
        Me.rbWhenShowNextEnumerate.TabStop = True
        Me.rbWhenShowNextEnumerate.UseVisualStyleBackColor = True
        '
        'pnWhenShowNextEnumerate
        '
        Me.pnWhenShowNextEnumerate.Controls.Add(Me.rbWhenShowNextEnumerateBegin)
        Me.pnWhenShowNextEnumerate.Controls.Add(Me.rbWhenShowNextEnumerateEnd)
        Me.pnWhenShowNextEnumerate.Controls.Add(Me.cbWhenShowNextEnumerateBegin)
        Me.pnWhenShowNextEnumerate.Controls.Add(Me.lblWhenShowNextEnumerateSMS)
        Me.pnWhenShowNextEnumerate.Controls.Add(Me.cbWhenShowNextEnumerateEnd)
        Me.pnWhenShowNextEnumerate.Controls.Add(Me.lblWhenShowNextEnumerateSMSs)
        Me.pnWhenShowNextEnumerate.Controls.Add(Me.cbWhenShowNextEnumerateSeparator)
        resources.ApplyResources(Me.pnWhenShowNextEnumerate, "pnWhenShowNextEnumerate")
        Me.pnWhenShowNextEnumerate.Name = "pnWhenShowNextEnumerate"
        Me.pnWhenShowNextEnumerate.Enabled = False
        Me.HelpProvider1.SetShowHelp(Me.pnWhenShowNextEnumerate, CType(resources.GetObject("pnWhenShowNextEnumerate.ShowHelp"), Boolean))
        '
        'rbWhenShowNextEnumerateBegin
        '
        resources.ApplyResources(Me.rbWhenShowNextEnumerateBegin, "rbWhenShowNextEnumerateBegin")
        Me.HelpProvider1.SetHelpKeyword(Me.rbWhenShowNextEnumerateBegin, resources.GetString("rbWhenShowNextEnumerateBegin.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbWhenShowNextEnumerateBegin, CType(resources.GetObject("rbWhenShowNextEnumerateBegin.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.rbWhenShowNextEnumerateBegin.Name = "rbWhenShowNextEnumerateBegin"
        Me.HelpProvider1.SetShowHelp(Me.rbWhenShowNextEnumerateBegin, CType(resources.GetObject("rbWhenShowNextEnumerateBegin.ShowHelp"), Boolean))
        Me.rbWhenShowNextEnumerateBegin.TabStop = True
        Me.rbWhenShowNextEnumerateBegin.UseVisualStyleBackColor = True
        '
        'rbWhenShowNextEnumerateEnd
        '
        resources.ApplyResources(Me.rbWhenShowNextEnumerateEnd, "rbWhenShowNextEnumerateEnd")
        Me.HelpProvider1.SetHelpKeyword(Me.rbWhenShowNextEnumerateEnd, resources.GetString("rbWhenShowNextEnumerateEnd.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.rbWhenShowNextEnumerateEnd, CType(resources.GetObject("rbWhenShowNextEnumerateEnd.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.rbWhenShowNextEnumerateEnd.Name = "rbWhenShowNextEnumerateEnd"
        Me.HelpProvider1.SetShowHelp(Me.rbWhenShowNextEnumerateEnd, CType(resources.GetObject("rbWhenShowNextEnumerateEnd.ShowHelp"), Boolean))
        Me.rbWhenShowNextEnumerateEnd.TabStop = True
        Me.rbWhenShowNextEnumerateEnd.UseVisualStyleBackColor = True
        '
        'cbWhenShowNextEnumerateBegin
        '
        resources.ApplyResources(Me.cbWhenShowNextEnumerateBegin, "cbWhenShowNextEnumerateBegin")
        Me.cbWhenShowNextEnumerateBegin.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cbWhenShowNextEnumerateBegin, resources.GetString("cbWhenShowNextEnumerateBegin.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cbWhenShowNextEnumerateBegin, CType(resources.GetObject("cbWhenShowNextEnumerateBegin.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.cbWhenShowNextEnumerateBegin.Items.AddRange(New Object() {resources.GetString("cbWhenShowNextEnumerateBegin.Items"), resources.GetString("cbWhenShowNextEnumerateBegin.Items1"), resources.GetString("cbWhenShowNextEnumerateBegin.Items2"), resources.GetString("cbWhenShowNextEnumerateBegin.Items3")})
        Me.cbWhenShowNextEnumerateBegin.Name = "cbWhenShowNextEnumerateBegin"
        Me.HelpProvider1.SetShowHelp(Me.cbWhenShowNextEnumerateBegin, CType(resources.GetObject("cbWhenShowNextEnumerateBegin.ShowHelp"), Boolean))
        '
        'lblWhenShowNextEnumerateSMS
        '
        resources.ApplyResources(Me.lblWhenShowNextEnumerateSMS, "lblWhenShowNextEnumerateSMS")
        Me.lblWhenShowNextEnumerateSMS.Name = "lblWhenShowNextEnumerateSMS"
        Me.HelpProvider1.SetShowHelp(Me.lblWhenShowNextEnumerateSMS, CType(resources.GetObject("lblWhenShowNextEnumerateSMS.ShowHelp"), Boolean))
        '
        'cbWhenShowNextEnumerateEnd
        '
        resources.ApplyResources(Me.cbWhenShowNextEnumerateEnd, "cbWhenShowNextEnumerateEnd")
        Me.cbWhenShowNextEnumerateEnd.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cbWhenShowNextEnumerateEnd, resources.GetString("cbWhenShowNextEnumerateEnd.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cbWhenShowNextEnumerateEnd, CType(resources.GetObject("cbWhenShowNextEnumerateEnd.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.cbWhenShowNextEnumerateEnd.Items.AddRange(New Object() {resources.GetString("cbWhenShowNextEnumerateEnd.Items"), resources.GetString("cbWhenShowNextEnumerateEnd.Items1"), resources.GetString("cbWhenShowNextEnumerateEnd.Items2"), resources.GetString("cbWhenShowNextEnumerateEnd.Items3")})
        Me.cbWhenShowNextEnumerateEnd.Name = "cbWhenShowNextEnumerateEnd"
        Me.HelpProvider1.SetShowHelp(Me.cbWhenShowNextEnumerateEnd, CType(resources.GetObject("cbWhenShowNextEnumerateEnd.ShowHelp"), Boolean))
        '
        'lblWhenShowNextEnumerateSMSs
        '
        resources.ApplyResources(Me.lblWhenShowNextEnumerateSMSs, "lblWhenShowNextEnumerateSMSs")
        Me.lblWhenShowNextEnumerateSMSs.Name = "lblWhenShowNextEnumerateSMSs"
        Me.HelpProvider1.SetShowHelp(Me.lblWhenShowNextEnumerateSMSs, CType(resources.GetObject("lblWhenShowNextEnumerateSMSs.ShowHelp"), Boolean))
        '
        'cbWhenShowNextEnumerateSeparator
        '
        resources.ApplyResources(Me.cbWhenShowNextEnumerateSeparator, "cbWhenShowNextEnumerateSeparator")
        Me.cbWhenShowNextEnumerateSeparator.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cbWhenShowNextEnumerateSeparator, resources.GetString("cbWhenShowNextEnumerateSeparator.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cbWhenShowNextEnumerateSeparator, CType(resources.GetObject("cbWhenShowNextEnumerateSeparator.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.cbWhenShowNextEnumerateSeparator.Items.AddRange(New Object() {resources.GetString("cbWhenShowNextEnumerateSeparator.Items"), resources.GetString("cbWhenShowNextEnumerateSeparator.Items1"), resources.GetString("cbWhenShowNextEnumerateSeparator.Items2")})
        Me.cbWhenShowNextEnumerateSeparator.Name = "cbWhenShowNextEnumerateSeparator"
        Me.HelpProvider1.SetShowHelp(Me.cbWhenShowNextEnumerateSeparator, CType(resources.GetObject("cbWhenShowNextEnumerateSeparator.ShowHelp"), Boolean))
        '
        'pnGrayPreferencias
        '
        resources.ApplyResources(Me.pnGrayPreferencias, "pnGrayPreferencias")
        Me.pnGrayPreferencias.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.pnGrayPreferencias.Controls.Add(Me.pbHelpPreferencias)
        Me.pnGrayPreferencias.Name = "pnGrayPreferencias"
        Me.HelpProvider1.SetShowHelp(Me.pnGrayPreferencias, CType(resources.GetObject("pnGrayPreferencias.ShowHelp"), Boolean))
        '
        'pbHelpPreferencias
        '
        resources.ApplyResources(Me.pbHelpPreferencias, "pbHelpPreferencias")
        Me.pbHelpPreferencias.Name = "pbHelpPreferencias"
        Me.HelpProvider1.SetShowHelp(Me.pbHelpPreferencias, CType(resources.GetObject("pbHelpPreferencias.ShowHelp"), Boolean))
        Me.pbHelpPreferencias.TabStop = False
        '
        'gbRemitente
        '
        Me.gbRemitente.BackColor = System.Drawing.Color.White
        Me.gbRemitente.Controls.Add(Me.lblNewDefaultFrom)
        Me.gbRemitente.Controls.Add(Me.txNewDefaultFrom)
        Me.gbRemitente.Controls.Add(Me.txDefaultFrom)
        Me.gbRemitente.Controls.Add(Me.buChangeDefaultFrom)
        Me.gbRemitente.Controls.Add(Me.lblDefaultFrom)
        resources.ApplyResources(Me.gbRemitente, "gbRemitente")
        Me.gbRemitente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.gbRemitente, resources.GetString("gbRemitente.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.gbRemitente, CType(resources.GetObject("gbRemitente.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.gbRemitente.Name = "gbRemitente"
        Me.HelpProvider1.SetShowHelp(Me.gbRemitente, CType(resources.GetObject("gbRemitente.ShowHelp"), Boolean))
        Me.gbRemitente.TabStop = False
        '
        'lblNewDefaultFrom
        '
        resources.ApplyResources(Me.lblNewDefaultFrom, "lblNewDefaultFrom")
        Me.lblNewDefaultFrom.Name = "lblNewDefaultFrom"
        Me.HelpProvider1.SetShowHelp(Me.lblNewDefaultFrom, CType(resources.GetObject("lblNewDefaultFrom.ShowHelp"), Boolean))
        '
        'txNewDefaultFrom
        '
        resources.ApplyResources(Me.txNewDefaultFrom, "txNewDefaultFrom")
        Me.HelpProvider1.SetHelpKeyword(Me.txNewDefaultFrom, resources.GetString("txNewDefaultFrom.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txNewDefaultFrom, CType(resources.GetObject("txNewDefaultFrom.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.txNewDefaultFrom.Name = "txNewDefaultFrom"
        Me.HelpProvider1.SetShowHelp(Me.txNewDefaultFrom, CType(resources.GetObject("txNewDefaultFrom.ShowHelp"), Boolean))
        '
        'txDefaultFrom
        '
        Me.txDefaultFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        resources.ApplyResources(Me.txDefaultFrom, "txDefaultFrom")
        Me.HelpProvider1.SetHelpKeyword(Me.txDefaultFrom, resources.GetString("txDefaultFrom.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txDefaultFrom, CType(resources.GetObject("txDefaultFrom.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.txDefaultFrom.Name = "txDefaultFrom"
        Me.txDefaultFrom.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txDefaultFrom, CType(resources.GetObject("txDefaultFrom.ShowHelp"), Boolean))
        '
        'buChangeDefaultFrom
        '
        resources.ApplyResources(Me.buChangeDefaultFrom, "buChangeDefaultFrom")
        Me.buChangeDefaultFrom.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me.buChangeDefaultFrom, resources.GetString("buChangeDefaultFrom.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buChangeDefaultFrom, CType(resources.GetObject("buChangeDefaultFrom.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buChangeDefaultFrom.Name = "buChangeDefaultFrom"
        Me.HelpProvider1.SetShowHelp(Me.buChangeDefaultFrom, CType(resources.GetObject("buChangeDefaultFrom.ShowHelp"), Boolean))
        Me.buChangeDefaultFrom.UseVisualStyleBackColor = True
        '
        'lblDefaultFrom
        '
        resources.ApplyResources(Me.lblDefaultFrom, "lblDefaultFrom")
        Me.lblDefaultFrom.Name = "lblDefaultFrom"
        Me.HelpProvider1.SetShowHelp(Me.lblDefaultFrom, CType(resources.GetObject("lblDefaultFrom.ShowHelp"), Boolean))
        '
        'gbPassword
        '
        Me.gbPassword.BackColor = System.Drawing.Color.White
        Me.gbPassword.Controls.Add(Me.lblReNewPass)
        Me.gbPassword.Controls.Add(Me.txReNewPass)
        Me.gbPassword.Controls.Add(Me.lblNewPass)
        Me.gbPassword.Controls.Add(Me.txNewPass)
        Me.gbPassword.Controls.Add(Me.lblActualPass)
        Me.gbPassword.Controls.Add(Me.txActualPass)
        Me.gbPassword.Controls.Add(Me.buChangePwd)
        resources.ApplyResources(Me.gbPassword, "gbPassword")
        Me.gbPassword.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.gbPassword, resources.GetString("gbPassword.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.gbPassword, CType(resources.GetObject("gbPassword.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.gbPassword.Name = "gbPassword"
        Me.HelpProvider1.SetShowHelp(Me.gbPassword, CType(resources.GetObject("gbPassword.ShowHelp"), Boolean))
        Me.gbPassword.TabStop = False
        '
        'lblReNewPass
        '
        resources.ApplyResources(Me.lblReNewPass, "lblReNewPass")
        Me.lblReNewPass.Name = "lblReNewPass"
        Me.HelpProvider1.SetShowHelp(Me.lblReNewPass, CType(resources.GetObject("lblReNewPass.ShowHelp"), Boolean))
        '
        'txReNewPass
        '
        resources.ApplyResources(Me.txReNewPass, "txReNewPass")
        Me.HelpProvider1.SetHelpKeyword(Me.txReNewPass, resources.GetString("txReNewPass.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txReNewPass, CType(resources.GetObject("txReNewPass.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.txReNewPass.Name = "txReNewPass"
        Me.HelpProvider1.SetShowHelp(Me.txReNewPass, CType(resources.GetObject("txReNewPass.ShowHelp"), Boolean))
        '
        'lblNewPass
        '
        resources.ApplyResources(Me.lblNewPass, "lblNewPass")
        Me.lblNewPass.Name = "lblNewPass"
        Me.HelpProvider1.SetShowHelp(Me.lblNewPass, CType(resources.GetObject("lblNewPass.ShowHelp"), Boolean))
        '
        'txNewPass
        '
        resources.ApplyResources(Me.txNewPass, "txNewPass")
        Me.HelpProvider1.SetHelpKeyword(Me.txNewPass, resources.GetString("txNewPass.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txNewPass, CType(resources.GetObject("txNewPass.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.txNewPass.Name = "txNewPass"
        Me.HelpProvider1.SetShowHelp(Me.txNewPass, CType(resources.GetObject("txNewPass.ShowHelp"), Boolean))
        '
        'lblActualPass
        '
        resources.ApplyResources(Me.lblActualPass, "lblActualPass")
        Me.lblActualPass.Name = "lblActualPass"
        Me.HelpProvider1.SetShowHelp(Me.lblActualPass, CType(resources.GetObject("lblActualPass.ShowHelp"), Boolean))
        '
        'txActualPass
        '
        resources.ApplyResources(Me.txActualPass, "txActualPass")
        Me.HelpProvider1.SetHelpKeyword(Me.txActualPass, resources.GetString("txActualPass.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txActualPass, CType(resources.GetObject("txActualPass.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.txActualPass.Name = "txActualPass"
        Me.HelpProvider1.SetShowHelp(Me.txActualPass, CType(resources.GetObject("txActualPass.ShowHelp"), Boolean))
        '
        'buChangePwd
        '
        resources.ApplyResources(Me.buChangePwd, "buChangePwd")
        Me.buChangePwd.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me.buChangePwd, resources.GetString("buChangePwd.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buChangePwd, CType(resources.GetObject("buChangePwd.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buChangePwd.Name = "buChangePwd"
        Me.HelpProvider1.SetShowHelp(Me.buChangePwd, CType(resources.GetObject("buChangePwd.ShowHelp"), Boolean))
        Me.buChangePwd.UseVisualStyleBackColor = True
        '
        'prbExportSMS
        '
        resources.ApplyResources(Me.prbExportSMS, "prbExportSMS")
        Me.prbExportSMS.BackColor = System.Drawing.Color.WhiteSmoke
        Me.prbExportSMS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.prbExportSMS.Maximum = 0
        Me.prbExportSMS.Name = "prbExportSMS"
        Me.HelpProvider1.SetShowHelp(Me.prbExportSMS, CType(resources.GetObject("prbExportSMS.ShowHelp"), Boolean))
        '
        'pnCredito
        '
        Me.pnCredito.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        resources.ApplyResources(Me.pnCredito, "pnCredito")
        Me.pnCredito.Name = "pnCredito"
        Me.HelpProvider1.SetShowHelp(Me.pnCredito, CType(resources.GetObject("pnCredito.ShowHelp"), Boolean))
        '
        'pbDisponesDe
        '
        resources.ApplyResources(Me.pbDisponesDe, "pbDisponesDe")
        Me.pbDisponesDe.BackColor = System.Drawing.Color.Transparent
        Me.pbDisponesDe.Image = My.Resources.Resources.Dispones_De
        Me.pbDisponesDe.Name = "pbDisponesDe"
        Me.HelpProvider1.SetShowHelp(Me.pbDisponesDe, CType(resources.GetObject("pbDisponesDe.ShowHelp"), Boolean))
        Me.pbDisponesDe.TabStop = False
        '
        'pbSMS
        '
        Me.pbSMS.BackColor = System.Drawing.Color.Transparent
        Me.pbSMS.Image = My.Resources.Resources.SMS
        resources.ApplyResources(Me.pbSMS, "pbSMS")
        Me.pbSMS.Name = "pbSMS"
        Me.HelpProvider1.SetShowHelp(Me.pbSMS, CType(resources.GetObject("pbSMS.ShowHelp"), Boolean))
        Me.pbSMS.TabStop = False
        '
        'pbMaximizar
        '
        resources.ApplyResources(Me.pbMaximizar, "pbMaximizar")
        Me.pbMaximizar.BackColor = System.Drawing.Color.Transparent
        Me.pbMaximizar.Image = My.Resources.Resources.Maximizar
        Me.pbMaximizar.Name = "pbMaximizar"
        Me.HelpProvider1.SetShowHelp(Me.pbMaximizar, CType(resources.GetObject("pbMaximizar.ShowHelp"), Boolean))
        Me.pbMaximizar.TabStop = False
        '
        'pbMinimizar
        '
        resources.ApplyResources(Me.pbMinimizar, "pbMinimizar")
        Me.pbMinimizar.BackColor = System.Drawing.Color.Transparent
        Me.pbMinimizar.Image = My.Resources.Resources.Minimizar
        Me.pbMinimizar.Name = "pbMinimizar"
        Me.HelpProvider1.SetShowHelp(Me.pbMinimizar, CType(resources.GetObject("pbMinimizar.ShowHelp"), Boolean))
        Me.pbMinimizar.TabStop = False
        '
        'pbCerrar
        '
        resources.ApplyResources(Me.pbCerrar, "pbCerrar")
        Me.pbCerrar.BackColor = System.Drawing.Color.Transparent
        Me.pbCerrar.Image = My.Resources.Resources.Cerrar
        Me.pbCerrar.Name = "pbCerrar"
        Me.HelpProvider1.SetShowHelp(Me.pbCerrar, CType(resources.GetObject("pbCerrar.ShowHelp"), Boolean))
        Me.pbCerrar.TabStop = False
        '
        'pbEnviarSMS
        '
        Me.pbEnviarSMS.Image = My.Resources.Resources.Enviar_SMS
        resources.ApplyResources(Me.pbEnviarSMS, "pbEnviarSMS")
        Me.pbEnviarSMS.Name = "pbEnviarSMS"
        Me.HelpProvider1.SetShowHelp(Me.pbEnviarSMS, CType(resources.GetObject("pbEnviarSMS.ShowHelp"), Boolean))
        Me.pbEnviarSMS.TabStop = False
        '
        'pbPreferencias
        '
        Me.pbPreferencias.Image = My.Resources.Resources.Preferencias
        resources.ApplyResources(Me.pbPreferencias, "pbPreferencias")
        Me.pbPreferencias.Name = "pbPreferencias"
        Me.HelpProvider1.SetShowHelp(Me.pbPreferencias, CType(resources.GetObject("pbPreferencias.ShowHelp"), Boolean))
        Me.pbPreferencias.TabStop = False
        '
        'pbContactos
        '
        Me.pbContactos.Image = My.Resources.Resources.Contactos
        resources.ApplyResources(Me.pbContactos, "pbContactos")
        Me.pbContactos.Name = "pbContactos"
        Me.HelpProvider1.SetShowHelp(Me.pbContactos, CType(resources.GetObject("pbContactos.ShowHelp"), Boolean))
        Me.pbContactos.TabStop = False
        '
        'pbIntegracionWeb
        '
        Me.pbIntegracionWeb.Image = My.Resources.Resources.Integracion_Web
        resources.ApplyResources(Me.pbIntegracionWeb, "pbIntegracionWeb")
        Me.pbIntegracionWeb.Name = "pbIntegracionWeb"
        Me.HelpProvider1.SetShowHelp(Me.pbIntegracionWeb, CType(resources.GetObject("pbIntegracionWeb.ShowHelp"), Boolean))
        Me.pbIntegracionWeb.TabStop = False
        '
        'pbSalir
        '
        Me.pbSalir.Image = My.Resources.Resources.Salir
        resources.ApplyResources(Me.pbSalir, "pbSalir")
        Me.pbSalir.Name = "pbSalir"
        Me.HelpProvider1.SetShowHelp(Me.pbSalir, CType(resources.GetObject("pbSalir.ShowHelp"), Boolean))
        Me.pbSalir.TabStop = False
        '
        'pbConexion
        '
        resources.ApplyResources(Me.pbConexion, "pbConexion")
        Me.pbConexion.BackColor = System.Drawing.Color.Transparent
        Me.pbConexion.Image = My.Resources.Resources.Estas_Conectado
        Me.pbConexion.Name = "pbConexion"
        Me.HelpProvider1.SetShowHelp(Me.pbConexion, CType(resources.GetObject("pbConexion.ShowHelp"), Boolean))
        Me.pbConexion.TabStop = False
        '
        'pbPe
        '
        resources.ApplyResources(Me.pbPe, "pbPe")
        Me.pbPe.Image = My.Resources.Resources.Pe
        Me.pbPe.Name = "pbPe"
        Me.HelpProvider1.SetShowHelp(Me.pbPe, CType(resources.GetObject("pbPe.ShowHelp"), Boolean))
        Me.pbPe.TabStop = False
        '
        'pbEsquinaDereita
        '
        resources.ApplyResources(Me.pbEsquinaDereita, "pbEsquinaDereita")
        Me.pbEsquinaDereita.Image = My.Resources.Resources.Esquina_Dereita
        Me.pbEsquinaDereita.Name = "pbEsquinaDereita"
        Me.HelpProvider1.SetShowHelp(Me.pbEsquinaDereita, CType(resources.GetObject("pbEsquinaDereita.ShowHelp"), Boolean))
        Me.pbEsquinaDereita.TabStop = False
        '
        'pbEsquinaEsquerda
        '
        resources.ApplyResources(Me.pbEsquinaEsquerda, "pbEsquinaEsquerda")
        Me.pbEsquinaEsquerda.Image = My.Resources.Resources.Esquina_Esquerda
        Me.pbEsquinaEsquerda.Name = "pbEsquinaEsquerda"
        Me.HelpProvider1.SetShowHelp(Me.pbEsquinaEsquerda, CType(resources.GetObject("pbEsquinaEsquerda.ShowHelp"), Boolean))
        Me.pbEsquinaEsquerda.TabStop = False
        '
        'pbCabeceira
        '
        resources.ApplyResources(Me.pbCabeceira, "pbCabeceira")
        Me.pbCabeceira.Image = My.Resources.Resources.Cabeceira
        Me.pbCabeceira.Name = "pbCabeceira"
        Me.HelpProvider1.SetShowHelp(Me.pbCabeceira, CType(resources.GetObject("pbCabeceira.ShowHelp"), Boolean))
        Me.pbCabeceira.TabStop = False
        '
        'sfdExportData
        '
        Me.sfdExportData.OverwritePrompt = False
        resources.ApplyResources(Me.sfdExportData, "sfdExportData")
        '
        'pbAbout
        '
        resources.ApplyResources(Me.pbAbout, "pbAbout")
        Me.pbAbout.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.pbAbout.Name = "pbAbout"
        Me.HelpProvider1.SetShowHelp(Me.pbAbout, CType(resources.GetObject("pbAbout.ShowHelp"), Boolean))
        Me.pbAbout.TabStop = False
        '
        'pbReport
        '
        resources.ApplyResources(Me.pbReport, "pbReport")
        Me.pbReport.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.pbReport.Name = "pbReport"
        Me.HelpProvider1.SetShowHelp(Me.pbReport, CType(resources.GetObject("pbReport.ShowHelp"), Boolean))
        Me.pbReport.TabStop = False
        '
        'pbStatusSMSs
        '
        resources.ApplyResources(Me.pbStatusSMSs, "pbStatusSMSs")
        Me.pbStatusSMSs.Image = My.Resources.Resources.ShowPanel
        Me.pbStatusSMSs.Name = "pbStatusSMSs"
        Me.HelpProvider1.SetShowHelp(Me.pbStatusSMSs, CType(resources.GetObject("pbStatusSMSs.ShowHelp"), Boolean))
        Me.pbStatusSMSs.TabStop = False
        Me.pbStatusSMSs.Tag = "False"
        '
        'lblTitulo
        '
        Me.lblTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        resources.ApplyResources(Me.lblTitulo, "lblTitulo")
        Me.lblTitulo.ForeColor = System.Drawing.Color.GhostWhite
        Me.lblTitulo.Name = "lblTitulo"
        Me.HelpProvider1.SetShowHelp(Me.lblTitulo, CType(resources.GetObject("lblTitulo.ShowHelp"), Boolean))
        '
        'pnStatusSMSs
        '
        resources.ApplyResources(Me.pnStatusSMSs, "pnStatusSMSs")
        Me.pnStatusSMSs.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.pnStatusSMSs.Controls.Add(Me.pbStatusSMSs)
        Me.pnStatusSMSs.Controls.Add(Me.lvStatusSMSs)
        Me.pnStatusSMSs.Name = "pnStatusSMSs"
        Me.HelpProvider1.SetShowHelp(Me.pnStatusSMSs, CType(resources.GetObject("pnStatusSMSs.ShowHelp"), Boolean))
        '
        'lvStatusSMSs
        '
        Me.lvStatusSMSs.AllowResizeColumns = True
        resources.ApplyResources(Me.lvStatusSMSs, "lvStatusSMSs")
        Me.lvStatusSMSs.ContextMenuStrip = Me.cmsStatusSMSs
        Me.lvStatusSMSs.Name = "lvStatusSMSs"
        Me.lvStatusSMSs.OwnerDraw = True
        Me.HelpProvider1.SetShowHelp(Me.lvStatusSMSs, CType(resources.GetObject("lvStatusSMSs.ShowHelp"), Boolean))
        Me.lvStatusSMSs.UseCompatibleStateImageBehavior = False
        Me.lvStatusSMSs.View = System.Windows.Forms.View.Details
        '
        'cmsStatusSMSs
        '
        Me.cmsStatusSMSs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiReintentar, Me.tsmiEdit, Me.tssSep, Me.tsmiBorrar})
        Me.cmsStatusSMSs.Name = "cmsStatusSMSs"
        Me.HelpProvider1.SetShowHelp(Me.cmsStatusSMSs, CType(resources.GetObject("cmsStatusSMSs.ShowHelp"), Boolean))
        Me.cmsStatusSMSs.ShowImageMargin = False
        resources.ApplyResources(Me.cmsStatusSMSs, "cmsStatusSMSs")
        '
        'tsmiReintentar
        '
        Me.tsmiReintentar.Name = "tsmiReintentar"
        resources.ApplyResources(Me.tsmiReintentar, "tsmiReintentar")
        '
        'tsmiEdit
        '
        Me.tsmiEdit.Name = "tsmiEdit"
        resources.ApplyResources(Me.tsmiEdit, "tsmiEdit")
        '
        'tssSep
        '
        Me.tssSep.Name = "tssSep"
        resources.ApplyResources(Me.tssSep, "tssSep")
        '
        'tsmiBorrar
        '
        Me.tsmiBorrar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiTodos, Me.tsmiEnviados, Me.tsmiErrores})
        Me.tsmiBorrar.Name = "tsmiBorrar"
        resources.ApplyResources(Me.tsmiBorrar, "tsmiBorrar")
        '
        'tsmiTodos
        '
        Me.tsmiTodos.Name = "tsmiTodos"
        resources.ApplyResources(Me.tsmiTodos, "tsmiTodos")
        Me.tsmiTodos.Tag = "-1"
        '
        'tsmiEnviados
        '
        Me.tsmiEnviados.Name = "tsmiEnviados"
        resources.ApplyResources(Me.tsmiEnviados, "tsmiEnviados")
        Me.tsmiEnviados.Tag = "1"
        '
        'tsmiErrores
        '
        Me.tsmiErrores.Name = "tsmiErrores"
        resources.ApplyResources(Me.tsmiErrores, "tsmiErrores")
        Me.tsmiErrores.Tag = "2"
        '
        'pnPe
        '
        resources.ApplyResources(Me.pnPe, "pnPe")
        Me.pnPe.Controls.Add(Me.pbActualizar)
        Me.pnPe.Controls.Add(Me.pbAbout)
        Me.pnPe.Controls.Add(Me.pbReport)
        Me.pnPe.Controls.Add(Me.pbConexion)
        Me.pnPe.Controls.Add(Me.prbExportSMS)
        Me.pnPe.Controls.Add(Me.pbSMS)
        Me.pnPe.Controls.Add(Me.pnCredito)
        Me.pnPe.Controls.Add(Me.pbDisponesDe)
        Me.pnPe.Controls.Add(Me.pbPe)
        Me.pnPe.Name = "pnPe"
        Me.HelpProvider1.SetShowHelp(Me.pnPe, CType(resources.GetObject("pnPe.ShowHelp"), Boolean))
        '
        'pbActualizar
        '
        resources.ApplyResources(Me.pbActualizar, "pbActualizar")
        Me.pbActualizar.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.pbActualizar.Name = "pbActualizar"
        Me.HelpProvider1.SetShowHelp(Me.pbActualizar, CType(resources.GetObject("pbActualizar.ShowHelp"), Boolean))
        Me.pbActualizar.TabStop = False
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'pbMultimedia
        '
        Me.pbMultimedia.Image = My.Resources.Resources.Multimedia
        resources.ApplyResources(Me.pbMultimedia, "pbMultimedia")
        Me.pbMultimedia.Name = "pbMultimedia"
        Me.HelpProvider1.SetShowHelp(Me.pbMultimedia, CType(resources.GetObject("pbMultimedia.ShowHelp"), Boolean))
        Me.pbMultimedia.TabStop = False
        '
        'pbCombrar
        '
        Me.pbCombrar.Image = My.Resources.Resources.Comprar
        resources.ApplyResources(Me.pbCombrar, "pbCombrar")
        Me.pbCombrar.Name = "pbCombrar"
        Me.HelpProvider1.SetShowHelp(Me.pbCombrar, CType(resources.GetObject("pbCombrar.ShowHelp"), Boolean))
        Me.pbCombrar.TabStop = False
        '
        'pbAyuda
        '
        Me.pbAyuda.Image = My.Resources.Resources.Ayuda
        resources.ApplyResources(Me.pbAyuda, "pbAyuda")
        Me.pbAyuda.Name = "pbAyuda"
        Me.HelpProvider1.SetShowHelp(Me.pbAyuda, CType(resources.GetObject("pbAyuda.ShowHelp"), Boolean))
        Me.pbAyuda.TabStop = False
        '
        'niStatusSMSs
        '
        resources.ApplyResources(Me.niStatusSMSs, "niStatusSMSs")
        '
        'frmMain
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Controls.Add(Me.pbEsquinaEsquerda)
        Me.Controls.Add(Me.lblTitulo)
        Me.Controls.Add(Me.pbSalir)
        Me.Controls.Add(Me.pbAyuda)
        Me.Controls.Add(Me.pbCombrar)
        Me.Controls.Add(Me.pbMultimedia)
        Me.Controls.Add(Me.pnPe)
        Me.Controls.Add(Me.pnStatusSMSs)
        Me.Controls.Add(Me.pbEsquinaDereita)
        Me.Controls.Add(Me.pbMaximizar)
        Me.Controls.Add(Me.pbMinimizar)
        Me.Controls.Add(Me.pbCerrar)
        Me.Controls.Add(Me.pbEnviarSMS)
        Me.Controls.Add(Me.pbContactos)
        Me.Controls.Add(Me.pbPreferencias)
        Me.Controls.Add(Me.pnFondoBlanco)
        Me.Controls.Add(Me.pbIntegracionWeb)
        Me.Controls.Add(Me.pbCabeceira)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMain"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.scMultimedia.Panel1.ResumeLayout(False)
        Me.scMultimedia.Panel2.ResumeLayout(False)
        Me.scMultimedia.ResumeLayout(False)
        Me.scFoldersAndOtherContent.Panel1.ResumeLayout(False)
        Me.scFoldersAndOtherContent.Panel2.ResumeLayout(False)
        Me.scFoldersAndOtherContent.ResumeLayout(False)
        CType(Me.pbSoundToSend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbImageToSend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnOptionsMultimedia.ResumeLayout(False)
        CType(Me.pbImagenes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbJuegos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPolitonos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnFondoBlanco.ResumeLayout(False)
        Me.tcMain.ResumeLayout(False)
        Me.tpEnviarSMS.ResumeLayout(False)
        Me.pnGrayEnviarSMS.ResumeLayout(False)
        CType(Me.pbHelpEnviarSMS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcPageSendSMS.ResumeLayout(False)
        Me.tpSendSMS.ResumeLayout(False)
        Me.tpSendSMS.PerformLayout()
        Me.gbProgramarEnvio.ResumeLayout(False)
        Me.gbProgramarEnvio.PerformLayout()
        Me.gbListToSendGr.ResumeLayout(False)
        Me.gbAddressBookToSendGr.ResumeLayout(False)
        Me.tpHistoricSMS.ResumeLayout(False)
        Me.tpHistoricSMS.PerformLayout()
        Me.pnSMSMasivos.ResumeLayout(False)
        Me.pnSMSMasivos.PerformLayout()
        Me.pnSMSNormales.ResumeLayout(False)
        Me.pnSMSNormales.PerformLayout()
        Me.tpContactos.ResumeLayout(False)
        Me.tpContactos.PerformLayout()
        Me.pnGrayContactos.ResumeLayout(False)
        CType(Me.pbHelpContactos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnListasDistribucion.ResumeLayout(False)
        Me.pnListasDistribucion.PerformLayout()
        Me.gbList.ResumeLayout(False)
        Me.gbList.PerformLayout()
        Me.gbNoContidos.ResumeLayout(False)
        Me.gbNoContidos.PerformLayout()
        Me.gbContidos.ResumeLayout(False)
        Me.gbContidos.PerformLayout()
        Me.pnContactos.ResumeLayout(False)
        Me.pnContactos.PerformLayout()
        Me.gbBook.ResumeLayout(False)
        Me.gbBook.PerformLayout()
        Me.tpMultimedia.ResumeLayout(False)
        Me.pnGrayMultimedia.ResumeLayout(False)
        Me.pnGrayMultimedia.PerformLayout()
        Me.gbAddressBookMultimedia.ResumeLayout(False)
        Me.tpIntegracionWeb.ResumeLayout(False)
        Me.tpPreferencias.ResumeLayout(False)
        Me.gbImages.ResumeLayout(False)
        Me.gbImages.PerformLayout()
        Me.pnPreferencesImages.ResumeLayout(False)
        Me.pnPreferencesImages.PerformLayout()
        CType(Me.tbImageQuality, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbPreferencesApp.ResumeLayout(False)
        Me.gbPreferencesApp.PerformLayout()
        CType(Me.nupSMSHistorics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbPreferencesEnviarSMS.ResumeLayout(False)
        Me.gbPreferencesEnviarSMS.PerformLayout()
        Me.pnPreferencesWhenShowNext.ResumeLayout(False)
        Me.pnPreferencesWhenShowNext.PerformLayout()
        Me.pnWhenShowNextEnumerate.ResumeLayout(False)
        Me.pnWhenShowNextEnumerate.PerformLayout()
        Me.pnGrayPreferencias.ResumeLayout(False)
        CType(Me.pbHelpPreferencias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbRemitente.ResumeLayout(False)
        Me.gbRemitente.PerformLayout()
        Me.gbPassword.ResumeLayout(False)
        Me.gbPassword.PerformLayout()
        CType(Me.pbDisponesDe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbSMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbMaximizar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbMinimizar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCerrar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbEnviarSMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPreferencias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbContactos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbIntegracionWeb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbSalir, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbConexion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbEsquinaDereita, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbEsquinaEsquerda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCabeceira, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbAbout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbStatusSMSs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnStatusSMSs.ResumeLayout(False)
        Me.cmsStatusSMSs.ResumeLayout(False)
        Me.pnPe.ResumeLayout(False)
        Me.pnPe.PerformLayout()
        CType(Me.pbActualizar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbMultimedia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCombrar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbAyuda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
