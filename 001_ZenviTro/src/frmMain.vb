' Declares the fields that the partial frmMain form uses from its other parts. The controls are
' Friend WithEvents fields, so Handles clauses in the class attach to whatever instance is
' currently assigned, and code in the same assembly can reach them. The private fields below the
' controls hold state for the form's lifetime: the last size and positions, thread references,
' delegate instances and a late-bound Object. None is assigned here, so each reference field
' starts as Nothing and each value-type field starts at its default.
Imports TorsaNix
Imports System.Globalization.CultureInfo
Imports ZenviTro.UiUtils.Numbers
Imports System.Threading
Imports ZenviTro.UiUtils.Images
Imports ZenviTro.UiUtils.Sounds

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Reassigning a WithEvents field detaches its handlers from the old instance and attaches them
    ''' to the new one, so a control can be swapped without rewiring its events by hand.
    ''' </summary>
    Friend WithEvents lblRemiteMultimedia As System.Windows.Forms.Label
    Friend WithEvents rtxDestinatariosMultimedia As System.Windows.Forms.RichTextBox
    Friend WithEvents scMultimedia As System.Windows.Forms.SplitContainer
    Friend WithEvents scFoldersAndOtherContent As SplitContainer
    Friend WithEvents tvFoldersMultimedia As System.Windows.Forms.TreeView
    Friend WithEvents buNextSnd As System.Windows.Forms.Button
    Friend WithEvents buPlaySnd As System.Windows.Forms.Button
    Friend WithEvents buPreviousSnd As System.Windows.Forms.Button
    Friend WithEvents buStopSnd As System.Windows.Forms.Button
    Friend WithEvents pbSoundToSend As System.Windows.Forms.PictureBox
    Friend WithEvents lvFilesGames As ZenviTro.ListViewDrawed
    Friend WithEvents lvFilesSounds As ZenviTro.ListViewDrawed
    Friend WithEvents pbImageToSend As System.Windows.Forms.PictureBox
    Friend WithEvents lvFilesImages As ZenviTro.ListViewDrawed
    Friend WithEvents chkSaveUnknownContact As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents pbStatusSMSs As System.Windows.Forms.PictureBox
    Friend WithEvents lvStatusSMSs As ZenviTro.ListViewDrawed
    Friend WithEvents pnStatusSMSs As System.Windows.Forms.Panel
    Friend WithEvents pnPe As System.Windows.Forms.Panel
    Friend WithEvents pbReport As System.Windows.Forms.PictureBox
    Friend WithEvents pbAbout As System.Windows.Forms.PictureBox
    Friend WithEvents cmsStatusSMSs As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiReintentar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssSep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiBorrar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTodos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEnviados As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiErrores As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents niStatusSMSs As System.Windows.Forms.NotifyIcon
    Friend WithEvents buDelAllContacts As System.Windows.Forms.Button
    ''' <summary>
    ''' This field is Private and not WithEvents, so no Handles clause can target it, and its events
    ''' must be subscribed with AddHandler.
    ''' </summary>
    Private tooltip As frmTransToolTip
    Friend WithEvents pbMultimedia As System.Windows.Forms.PictureBox
    Friend WithEvents pbCombrar As System.Windows.Forms.PictureBox
    Friend WithEvents pbActualizar As System.Windows.Forms.PictureBox
    Friend WithEvents pbAyuda As System.Windows.Forms.PictureBox
    Friend WithEvents pnOptionsMultimedia As System.Windows.Forms.Panel
    Friend WithEvents pbImagenes As System.Windows.Forms.PictureBox
    Friend WithEvents pbJuegos As System.Windows.Forms.PictureBox
    Friend WithEvents pbPolitonos As System.Windows.Forms.PictureBox
    Friend WithEvents pnSeparatorMultimedia2 As System.Windows.Forms.Panel
    Friend WithEvents pnSeparatorMultimedia1 As System.Windows.Forms.Panel
    Friend WithEvents gbProgramarEnvio As System.Windows.Forms.GroupBox
    Friend WithEvents lblAtHour As System.Windows.Forms.Label
    Friend WithEvents chkProgramarEnvio As System.Windows.Forms.CheckBox
    Friend WithEvents dtpHoraRetardado As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDataRetardado As ZenviTro.MyDateTimeLbl
    Friend WithEvents chkUnicode As System.Windows.Forms.CheckBox
    Friend WithEvents lblCaracteresEspeciales1 As System.Windows.Forms.Label
    Friend WithEvents lblCaracteresEspeciales2 As System.Windows.Forms.Label

#Region "Atrributes"

    ''' <summary>
    ''' Drawing.Size and Drawing.Point are structures, so before the first assignment they read as
    ''' zero width and height and as the origin, never as Nothing.
    ''' </summary>
    Private sizeFrmLast As Drawing.Size
    Private ptFrmLast As Drawing.Point
    Private valid As sms_Login
    Private snd As Sound
    ''' <summary>
    ''' A class-level Dim declares a Private field, so this flag has the same visibility as its
    ''' neighbours and starts as False.
    ''' </summary>
    Dim bKeysInDestinatarios As Boolean
    Private frmShowProgress As frmProgress
    ''' <summary>
    ''' A Thread object cannot be started again once it has run, so each new run needs a fresh
    ''' Thread assigned here.
    ''' </summary>
    Private prProgress As Threading.Thread
    Private prExecution As Threading.Thread

    ''' <summary>
    ''' Delegate fields start as Nothing, and invoking one before it is assigned raises a
    ''' NullReferenceException.
    ''' </summary>
    Private dlgAddProgressBarValue As AddProgressBarValue
    ''' <summary>
    ''' Because this field is typed as Object, calls on it are late-bound, are checked only at run
    ''' time, and compile only with Option Strict Off.
    ''' </summary>
    Private xlExportApp As Object
    Private workingWith As eWith

    Private ptLast As Drawing.Point
    Private dlgPutCredito As PutCreditoBackground

    Private iLastHeight As Integer
    Private dlgAddSmsToLV As AddSmsToLV

    Private dlgChangeDataSms As ChangeDataSms

    Private bFindEnter As Boolean
    Private iLastPosition As Integer

    Private dlgChangesAtTvFolders As ChangesAtTvFolders

    Private dlgChangesAtlvFiles As ChangesAtlvFiles

    ''' <summary>
    ''' Each thread has its own field, so starting one does not overwrite the reference held for
    ''' another.
    ''' </summary>
    Private thFoldersSounds As Thread
    Private thFilesSounds As Thread
    Private thFilesGames As Thread
    Private thFolders As Thread
    Private thFilesImages As Thread


#End Region

End Class
