Imports TorsaNix

Partial Public Class frmMain

#Region "Atributos"

    ''' <summary>
    ''' True while ReadOptions puts the stored options into the controls: their handlers then keep
    ''' nothing, since the values are half set.
    ''' </summary>
    Private bReadingOptions As Boolean

#End Region

#Region "Contraseña y remitente"

    Private Sub buChangePwd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buChangePwd.Click
        If txActualPass.Text = Nothing Then
            Utils.ShowExclamation(My.Resources.Messages.Actual_pass_needed)
        ElseIf txNewPass.Text = Nothing Then
            Utils.ShowExclamation(My.Resources.Messages.New_pass_needed)
        ElseIf txReNewPass.Text = Nothing Then
            Utils.ShowExclamation(My.Resources.Messages.Re_new_pass_needed)
        ElseIf txNewPass.Text <> txReNewPass.Text Then
            Utils.ShowExclamation(My.Resources.Messages.Distinct_new_password)
        Else
            Utils.SetCursorWait()
            Try
                Call New sms_changePassword().Execute(txActualPass.Text, txNewPass.Text)
                ' A password the login remembers becomes the new one; the rest of the login data stays.
                Dim strPwd As String = Nothing
                Dim strLanguage As String = Nothing
                Dim bAutoVerifyNewVersion As Boolean
                Utils.ReadLoginRegistry(valid.Cuenta, strPwd, strLanguage, bAutoVerifyNewVersion)
                If strPwd <> Nothing Then Utils.UpdateLoginRegistry(valid.Cuenta, txNewPass.Text, Utils.WhoAutoConnect = Utils.Encripta(valid.Cuenta), strLanguage, bAutoVerifyNewVersion)
                Utils.ClearContainer(gbPassword)
                Utils.ShowInformation(My.Resources.Messages.Change_password_all_right)
            Catch ex As Exception
                Utils.ShowCritical(ex.Message)
            Finally
                Utils.SetCursorDefault()
            End Try
        End If
    End Sub

    Private Sub buChangeDefaultFrom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buChangeDefaultFrom.Click
        Utils.SetCursorWait()
        Try
            Call New sms_changeFrom().Execute(txNewDefaultFrom.Text)
            txDefaultFrom.Text = txNewDefaultFrom.Text
            txNewDefaultFrom.Text = Nothing
            Utils.ShowInformation(My.Resources.Messages.Change_remite_all_right)
        Catch ex As Exception
            Utils.ShowCritical(ex.Message)
        Finally
            Utils.SetCursorDefault()
        End Try
    End Sub

    Private Sub txDefaultFrom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txDefaultFrom.TextChanged
        txRemiteToSend.Text = txDefaultFrom.Text
        txRemiteMultimedia.Text = txDefaultFrom.Text
    End Sub

#End Region

#Region "Opciones"

    Private Sub cbIdioma_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbIdioma.SelectedIndexChanged
        ' The texts bring back the designer's bounds of the controls, and the anchors count from the
        ' sizes of their parents: meanwhile the window takes its designer size and is laid out (Mono
        ' lays a window out only once it shows), then gets its bounds back, as do the credit and the
        ' status panel.
        Dim rcBounds As Rectangle = Bounds
        Dim rcCredito As Rectangle = pnCredito.Bounds
        ClientSize = CType(New ComponentModel.ComponentResourceManager(GetType(frmMain)).GetObject("$this.ClientSize"), Size)
        For Each ctrl As Control In Controls
            ctrl.PerformLayout()
        Next
        ' The items are in frmLogin's order: 0 is Galician, 1 is Spanish.
        UiUtils.Form.SetUICulture(IIf(cbIdioma.SelectedIndex = 0, "gl", "es"), Me)
        Bounds = rcBounds
        pnCredito.Bounds = rcCredito
        ShowStatusPanel(CBool(pbStatusSMSs.Tag))
        ' The account keeps the language where frmLogin reads it at the next login.
        If Not bReadingOptions Then Utils.UpdateOptionRegistry(valid.Cuenta, "Language", cbIdioma.Text)
    End Sub

    Private Sub chkSaveUnknownContact_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSaveUnknownContact.CheckedChanged
        If Not bReadingOptions Then Utils.UpdateOptionRegistry(valid.Cuenta, "SaveUnknownContact", chkSaveUnknownContact.Checked)
    End Sub

    ''' <summary>
    ''' Enables the choices of the mark of long texts and keeps the send options: CharsShowNext is
    ''' empty without a mark, the text of the end, or Begin #1# Separator #2# End to number the parts.
    ''' </summary>
    Private Sub SendOptions_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDividePalabras.CheckedChanged, chkShowNext.CheckedChanged,
            rbWhenShowNextEnumerate.CheckedChanged, rbWhenShowNextEnumerateBegin.CheckedChanged, rbWhenShowNextEnumerateEnd.CheckedChanged, rbWhenShowNextOther.CheckedChanged,
            cbWhenShowNextEnumerateBegin.SelectedIndexChanged, cbWhenShowNextEnumerateBegin.TextChanged, cbWhenShowNextEnumerateEnd.SelectedIndexChanged, cbWhenShowNextEnumerateEnd.TextChanged,
            cbWhenShowNextEnumerateSeparator.SelectedIndexChanged, cbWhenShowNextEnumerateSeparator.TextChanged, cbWhenShowNextOther.SelectedIndexChanged, cbWhenShowNextOther.TextChanged
        pnPreferencesWhenShowNext.Enabled = chkShowNext.Checked
        pnWhenShowNextEnumerate.Enabled = rbWhenShowNextEnumerate.Checked
        cbWhenShowNextOther.Enabled = rbWhenShowNextOther.Checked
        If bReadingOptions Then Return

        Dim strCharsShowNext As String = ""
        If chkShowNext.Checked AndAlso rbWhenShowNextEnumerate.Checked Then
            strCharsShowNext = cbWhenShowNextEnumerateBegin.Text & "#1#" & cbWhenShowNextEnumerateSeparator.Text & "#2#" & cbWhenShowNextEnumerateEnd.Text
        ElseIf chkShowNext.Checked AndAlso rbWhenShowNextOther.Checked Then
            strCharsShowNext = cbWhenShowNextOther.Text
        End If
        Utils.UpdateOptionRegistry(valid.Cuenta, "SplitWords", chkDividePalabras.Checked)
        Utils.UpdateOptionRegistry(valid.Cuenta, "CharsShowNext", strCharsShowNext)
        Utils.UpdateOptionRegistry(valid.Cuenta, "CharsShowNextAtBegin", rbWhenShowNextEnumerateBegin.Checked)
    End Sub

#End Region

End Class
