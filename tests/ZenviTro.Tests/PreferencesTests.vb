''' <summary>The preferences: password, sender, language and the send options of the account.</summary>
Public Class PreferencesTests

    ''' <summary>Opens frmMain again as a new start does: frmLogin auto-connects with what the registry remembers.</summary>
    Private Function LoginAgain(ByVal frm As frmMain) As frmMain
        ' The old window is disposed, so callers must keep the window that comes back.
        frm.Dispose()
        Dim frmNew As New frmMain
        ' A failed login cancels the login window instead of waiting on it; a login the auto-connect
        ' took (OK) may still show a moment under Mono, and is left to close.
        Using log = Ui.AnswerDialogs(Function(f) If(f.DialogResult = DialogResult.OK, DialogResult.None, DialogResult.Cancel))
            frmNew.Show()
        End Using
        Return frmNew
    End Function

    <Fact>
    Public Sub ChangePasswordTakesTheNewOneAtTheNextLogin()
        Ui.Run(Sub()
                   Dim frm As frmMain = Ui.OpenMain("prefs1")
                   Using log = Ui.AnswerDialogs()
                       frm.txActualPass.Text = "clave"
                       frm.txNewPass.Text = "nueva"
                       frm.txReNewPass.Text = "nueva"
                       Ui.Raise(frm.buChangePwd, "Click")
                       ' The change shows one success message.
                       Assert.Equal(Global.ZenviTro.My.Resources.Messages.Change_password_all_right, log.Single)
                   End Using
                   ' A direct gateway login with the old password now throws.
                   Assert.ThrowsAny(Of Exception)(Sub() Call New TorsaNix.sms_Login().Execute("prefs1", "clave", "1.0.0.0"))
                   frm = LoginAgain(frm)
                   ' A set valid field means the auto-connect logged in with the remembered
                   ' password, which is now "nueva".
                   Assert.NotNull(Ui.Field(frm, "valid"))
                   Assert.Equal("nueva", TorsaNix.Globals.g_strPassword)
                   frm.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub PasswordMismatchSendsNothing()
        Ui.Run(Sub()
                   Dim frm As frmMain = Ui.OpenMain("prefs2")
                   Using log = Ui.AnswerDialogs()
                       frm.txActualPass.Text = "clave"
                       frm.txNewPass.Text = "nueva"
                       frm.txReNewPass.Text = "otra"
                       Ui.Raise(frm.buChangePwd, "Click")
                       ' A repeat that differs from the new password gives only this message, and
                       ' the gateway keeps "clave", the current password given above.
                       Assert.Equal(Global.ZenviTro.My.Resources.Messages.Distinct_new_password, log.Single)
                   End Using
                   Assert.Equal("clave", Ui.Gateway.Accounts("prefs2").strPassword)
                   frm.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub ChangeSenderShowsItOnTheSendPages()
        Ui.Run(Sub()
                   Dim frm As frmMain = Ui.OpenMain("prefs3")
                   Using log = Ui.AnswerDialogs()
                       frm.txNewDefaultFrom.Text = "Panaderia"
                       Ui.Raise(frm.buChangeDefaultFrom, "Click")
                       Assert.Equal(Global.ZenviTro.My.Resources.Messages.Change_remite_all_right, log.Single)
                   End Using
                   ' The new sender is stored at the gateway and copied into the sender boxes of
                   ' both send pages.
                   Assert.Equal("Panaderia", Ui.Gateway.Accounts("prefs3").strDefaultFrom)
                   Assert.Equal("Panaderia", frm.txRemiteToSend.Text)
                   Assert.Equal("Panaderia", frm.txRemiteMultimedia.Text)
                   frm.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub SwitchToGalegoAndBack()
        Ui.Run(Sub()
                   Dim frm As frmMain = Ui.OpenMain("prefs4")
                   Try
                       Using log = Ui.AnswerDialogs()
                           ' Index 0 switches the texts to Galego at once and index 1 back to
                           ' Spanish. Clicking buChangePwd with no current password shows its
                           ' message in whichever language is active, so the log holds one message
                           ' of each.
                           frm.cbIdioma.SelectedIndex = 0
                           Assert.Equal("Marcar a continuación dos textos longos", frm.chkShowNext.Text)
                           Ui.Raise(frm.buChangePwd, "Click")
                           frm.cbIdioma.SelectedIndex = 1
                           Assert.Equal("Marcar la continuación de los textos largos", frm.chkShowNext.Text)
                           Ui.Raise(frm.buChangePwd, "Click")
                           Assert.Equal({"Introduza o contrasinal actual.", "Introduzca la contraseña actual."}, log.ToArray)
                       End Using
                   Finally
                       ' Finally puts the UI culture back to "es" whatever failed, so later tests
                       ' see Spanish.
                       My.Application.ChangeUICulture("es")
                       frm.Dispose()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub GalegoComesBackAtTheNextLogin()
        Ui.Run(Sub()
                   Dim frm As frmMain = Ui.OpenMain("prefs5")
                   Try
                       frm.cbIdioma.SelectedIndex = 0
                       ' The culture is reset before logging in again, so the Galego texts
                       ' afterwards can only come from the choice the login remembers.
                       My.Application.ChangeUICulture("es")
                       frm = LoginAgain(frm)
                       Assert.Equal("Galego", frm.cbIdioma.Text)
                       Assert.Equal("Marcar a continuación dos textos longos", frm.chkShowNext.Text)
                       ' Put at the login, the texts keep the controls inside their pages.
                       Assert.InRange(frm.pbHelpPreferencias.Right, 0, frm.tpPreferencias.Width)
                   Finally
                       My.Application.ChangeUICulture("es")
                       frm.Dispose()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SendOptionsComeBackAtTheNextLogin()
        Ui.Run(Sub()
                   Dim frm As frmMain = Ui.OpenMain("prefs6")
                   ' The panel stays disabled until chkShowNext is checked.
                   Assert.False(frm.pnPreferencesWhenShowNext.Enabled)
                   frm.chkDividePalabras.Checked = True
                   frm.chkShowNext.Checked = True
                   frm.rbWhenShowNextEnumerate.Checked = True
                   ' Index 1 of the begin and end boxes gives "[" and "]", as the check after the
                   ' login shows.
                   frm.cbWhenShowNextEnumerateBegin.SelectedIndex = 1
                   frm.cbWhenShowNextEnumerateSeparator.Text = " de "
                   frm.cbWhenShowNextEnumerateEnd.SelectedIndex = 1
                   frm.rbWhenShowNextEnumerateEnd.Checked = True
                   frm.chkSaveUnknownContact.Checked = True
                   ' Choosing to enumerate enables its panel and disables the other text.
                   Assert.True(frm.pnWhenShowNextEnumerate.Enabled)
                   Assert.False(frm.cbWhenShowNextOther.Enabled)
                   frm = LoginAgain(frm)
                   Assert.True(frm.chkDividePalabras.Checked AndAlso frm.chkShowNext.Checked AndAlso frm.rbWhenShowNextEnumerate.Checked AndAlso frm.rbWhenShowNextEnumerateEnd.Checked AndAlso frm.chkSaveUnknownContact.Checked)
                   Assert.Equal({"[", " de ", "]"}, {frm.cbWhenShowNextEnumerateBegin.Text, frm.cbWhenShowNextEnumerateSeparator.Text, frm.cbWhenShowNextEnumerateEnd.Text})
                   Assert.True(frm.pnPreferencesWhenShowNext.Enabled AndAlso frm.pnWhenShowNextEnumerate.Enabled)

                   ' Switching to the other text persists too, and turns the enabling around: its
                   ' box on, the enumerate panel off.
                   frm.rbWhenShowNextOther.Checked = True
                   frm.cbWhenShowNextOther.Text = "(sigue)"
                   frm = LoginAgain(frm)
                   Assert.True(frm.rbWhenShowNextOther.Checked AndAlso frm.cbWhenShowNextOther.Enabled AndAlso Not frm.pnWhenShowNextEnumerate.Enabled)
                   Assert.Equal("(sigue)", frm.cbWhenShowNextOther.Text)
                   frm.Dispose()
               End Sub)
    End Sub

End Class
