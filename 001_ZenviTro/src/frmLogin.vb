' Login dialog that fills a user list from the registry, validates the typed credentials through
' the sms_Login object, can check for a new version, and stores the chosen login options. The
' caller uses Show, which picks a language and opens the form modally. buOK_Click sets
' DialogResult to Ignore first and switches it to OK only on success. FormClosing blocks closing
' while the result is Ignore, so the dialog stays open after a rejected or failed login. The valid
' object is returned only when the dialog closes with OK.
Option Explicit On

Imports ZenviTro.My.Resources


Public Class frmLogin
    Dim valid As New TorsaNix.sms_Login
    Dim bAllowAutoConnect As Boolean
    Dim bGoToShop As Boolean = True

    Public Sub New()
        InitializeComponent()
        ShowIcon = True
    End Sub

#Region "Eventos do formulario"

    Private Sub frmLogin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' buOK_Click sets Ignore before its checks, so any early Return or exception keeps the
        ' dialog open for another try.
        e.Cancel = (DialogResult = Windows.Forms.DialogResult.Ignore)
    End Sub

    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sUser As String

        ' cargo lista de usuarios na combobox
        For Each sUser In Utils.ReadUsersRegistry
            ' Inserting before the last item keeps the existing final entry last;
            ' cbUsers_SelectedIndexChanged treats that last index as the shop link.
            cbUsers.Items.Insert(cbUsers.Items.Count - 1, sUser)
        Next
        ' coloco o ultimo que entrou o primeiro 
        cbUsers.Text = Utils.Desencripta(Utils.WhoWasLastLogin)
        ' si estou executando, colocolle a variable o usuario de conexion automatica
        If cbUsers.Text = Nothing Then cbUsers.Text = Utils.Desencripta(Utils.WhoAutoConnect)

        ' executo conexion automatica
        If chkAutoConnect.Checked And bAllowAutoConnect Then
            ' The checkbox state comes from cbUsers_TextChanged, which runs when cbUsers.Text is
            ' assigned above, and bAllowAutoConnect comes from Show.
            buOK_Click(buOK, New System.EventArgs)
        End If
        '' axuda
        HelpProvider1.HelpNamespace = Resources.ManualPath
    End Sub

#End Region

#Region "Eventos dos Botons"

    Private Sub buOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buOK.Click
        ' poño o resultado como correcto inicial
        Me.DialogResult = Windows.Forms.DialogResult.Ignore

        ' comprobacions
        If cbUsers.Text = Nothing Then
            ' The result is still Ignore here, so the form does not close.
            Utils.ShowExclamation(Messages.User_needed)
            Return
        End If
        If txPass.Text = Nothing Then
            Utils.ShowExclamation(Messages.Password_needed)
            Return
        End If

        Utils.SetCursorWait()
        ' valido usuario
        Try
            ' An exception here or in the version check skips setting OK, so Finally saves
            ' nothing.
            valid.Execute(cbUsers.Text, txPass.Text, Application.ProductVersion)
            ' miro se hai nova versión da aplicacion
            If chkVerifyNewVerion.Checked Then
                Utils.DoGetNewVersionApplication(valid)
            End If

            ' marco o estado como conectado
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Utils.ShowCritical(ex.Message)

        Finally
            ' gardo nos datos do usuario para dentro
            If DialogResult = Windows.Forms.DialogResult.OK Then
                If chkSaveData.Checked Then
                    ' The password is stored only when Remember is checked; otherwise an empty
                    ' string is written.
                    Utils.UpdateLoginRegistry(cbUsers.Text, IIf(chkRemember.Checked, txPass.Text, ""), chkAutoConnect.Checked, cbIdioma.Text, chkVerifyNewVerion.Checked, False)
                Else
                    ' Without Save Data, only the user and language are kept; password,
                    ' auto-connect and version check are written as empty or False.
                    Utils.UpdateLoginRegistry(cbUsers.Text, "", False, cbIdioma.Text, False, True)
                End If
            End If
            Utils.SetCursorDefault()

        End Try

    End Sub

    Private Sub buCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Returns the validated login object on OK and Nothing on Cancel. UI cultures other than gl or
    ''' es leave cbIdioma as it was.
    ''' </summary>
    Public Overloads Function Show(ByVal bAllowAutoConnectValue As Boolean) As TorsaNix.sms_Login
        bAllowAutoConnect = bAllowAutoConnectValue

        Select Case System.Globalization.CultureInfo.CurrentUICulture.TwoLetterISOLanguageName
            Case "gl"
                cbIdioma.Text = "Galego"
            Case "es"
                cbIdioma.Text = "Castellano"
        End Select

        If ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Return valid
        Else
            Return Nothing
        End If
    End Function

#End Region

#Region "Eventos dos checkbox"

    Private Sub chkAutoConnect_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoConnect.CheckedChanged
        ' Auto-connect needs a remembered password, so checking it also checks Remember.
        If sender.checked Then chkRemember.Checked = True
    End Sub

    Private Sub chkRemember_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRemember.CheckedChanged
        ' The reverse rule: dropping Remember turns off auto-connect.
        If Not sender.checked Then chkAutoConnect.Checked = False
    End Sub

#End Region

#Region "Eventos do combobox"

    Private Sub cbIdioma_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbIdioma.SelectedIndexChanged
        Dim sLangCode As String = Nothing

        ' Index 0 maps to gl and 1 to es; any other index passes Nothing to SetUICulture.
        Select Case cbIdioma.SelectedIndex
            Case 0
                sLangCode = "gl"
            Case 1
                sLangCode = "es"
        End Select

        ' cambia o idioma aqui e nas ventas que estan abertas
        UiUtils.Form.SetUICulture(sLangCode, Me)

        '' axuda
        HelpProvider1.HelpNamespace = Resources.ManualPath

    End Sub

    Private Sub cbUsers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUsers.SelectedIndexChanged
        Dim fbsInfo As Process

        ' Choosing the last entry opens the shop address once and clears bGoToShop. The next
        ' selection change goes to the Else branch, which sets the flag again. A failure to start
        ' the process is ignored.
        If cbUsers.SelectedIndex = cbUsers.Items.Count - 1 AndAlso bGoToShop Then
            Try
                fbsInfo = New Process
                fbsInfo.StartInfo.FileName = Resources.URL_Compra_SMS
                fbsInfo.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                fbsInfo.Start()

                bGoToShop = False

            Catch ex As Exception

            End Try

        Else
            bGoToShop = True
            cbUsers_TextChanged(sender, Nothing)
        End If

    End Sub

    Private Sub cbUsers_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbUsers.TextChanged
        Dim sLanguage As String = Nothing

        ' Reads the registry values stored for the typed user.
        Utils.ReadLoginRegistry(cbUsers.Text, txPass.Text, sLanguage, chkVerifyNewVerion.Checked)
        ' Falls back to Castellano when no language is stored.
        cbIdioma.Text = CStr(IIf(sLanguage = Nothing, "Castellano", sLanguage))
        chkAutoConnect.Checked = (Utils.Desencripta(Utils.WhoAutoConnect) = cbUsers.Text)
        ' Remember is checked exactly when a password was loaded, and Save Data whenever a user
        ' name is present.
        chkRemember.Checked = (txPass.Text <> Nothing)
        chkSaveData.Checked = (cbUsers.Text <> Nothing)

    End Sub

#End Region

#Region "Eventos do checkbox para gardar o login"

    Private Sub chkSaveData_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSaveData.CheckedChanged
        ' The option checkboxes can only be changed while Save Data is checked.
        gbChecks.Enabled = chkSaveData.Checked
    End Sub

#End Region

End Class
