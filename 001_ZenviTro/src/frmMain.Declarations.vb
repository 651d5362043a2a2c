Imports TorsaNix

Partial Public Class frmMain

#Region "Delegates"

    ''' <summary>
    ''' A delegate type lets a method with this signature be passed to Control.Invoke, which runs it
    ''' on the thread that owns the form.
    ''' </summary>
    Private Delegate Sub AddProgressBarValue(ByVal iAdd As Integer, ByVal iMaximum As Integer, ByVal iValue As Integer)
    Private Delegate Sub PutCreditoBackground(ByVal iCredit As Integer)
    Private Delegate Sub AddSmsToLV(ByVal sms As SmsInfo)
    Private Delegate Sub ChangeDataSms(ByVal sms As SmsInfo, ByVal strStatus As String)
    Private Delegate Sub ChangesAtTvFolders(ByVal tnParent As TreeNode, ByVal tnChild As TreeNode)
    Private Delegate Sub ChangesAtlvFiles(ByVal lvFiles As ListViewDrawed, ByVal lviFile As ListViewItem, ByVal imThumb As Image)

#End Region

#Region "Enums"

    ''' <summary>
    ''' Members without values take 0, 1 and 2 in order: Images is 0, Sounds 1 and Games 2.
    ''' </summary>
    Private Enum eWith
        Images
        Sounds
        Games
    End Enum

#End Region

End Class
