''' <summary>The start: login through frmLogin, the main window and its navigation.</summary>
Public Class StartTests

    <Fact>
    Public Sub AutoConnectOpensMainWithSenderAndCredit()
        Ui.Run(Sub()
                   ' OpenMain stores the login with auto-connect and gives the account the sender
                   ' "Tienda", so no login window needs answering.
                   Dim frm As frmMain = Ui.OpenMain("start1", 57)
                   Assert.True(frm.Visible)
                   Assert.Equal("Tienda", frm.txRemiteToSend.Text)
                   Assert.Equal("Tienda", frm.txDefaultFrom.Text)
                   ' The credit panel's Tags, joined, read the 57 credits given.
                   Assert.Equal("57", String.Concat(frm.pnCredito.Controls.Cast(Of Control).Select(Function(c) c.Tag)))
                   frm.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub WrongPasswordKeepsTheLoginWindowAndNoLogin()
        Ui.Run(Sub()
                   Dim bLoginStayed As Boolean = False
                   Using log = Ui.AnswerDialogs(Function(f)
                                                    ' Other windows are left to the log: a message box,
                                                    ' answered None, still gets OK and has its text
                                                    ' kept.
                                                    If TypeOf f IsNot frmLogin Then Return DialogResult.None
                                                    bLoginStayed = True
                                                    ' Cancel closes the login window that stays open
                                                    ' after the refused auto-connect.
                                                    Return DialogResult.Cancel
                                                End Function)
                       ' "mala" is not the account's "clave", so the auto-connect is refused.
                       Dim frm As frmMain = Ui.OpenMain("start2", strPassword:="mala")
                       Assert.True(bLoginStayed)
                       Assert.Contains(log, Function(s) s.StartsWith(TorsaNix.My.Translates.Messages.Validation_not_all_right))
                       ' Without a login, valid stays Nothing and the main window is not shown.
                       Assert.Null(Ui.Field(frm, "valid"))
                       Assert.False(frm.Visible)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub RefusedAttemptsKeepTheLoginWindowUntilAGoodOne()
        Ui.Run(Sub()
                   Dim iAttempt As Integer = 0
                   Dim bClicking As Boolean = False
                   Dim strUserKept As String = Nothing
                   ' Each attempt is typed and clicked on the login window that is still open; the click
                   ' runs outside the poll, which then answers its message box.
                   Using log = Ui.AnswerDialogs(Function(f)
                                                    Dim frmL As frmLogin = TryCast(f, frmLogin)
                                                    ' bClicking keeps later ticks, every 30 ms, from
                                                    ' queuing a second attempt while one is pending.
                                                    If frmL Is Nothing OrElse bClicking Then Return DialogResult.None
                                                    bClicking = True
                                                    frmL.BeginInvoke(New MethodInvoker(Sub()
                                                                                           ' Attempt 0 has no user, 1 has no password, 2 has a
                                                                                           ' wrong one, and 3 has the account's password, which
                                                                                           ' logs in.
                                                                                           Select Case iAttempt
                                                                                               Case 0 : frmL.cbUsers.Text = ""
                                                                                               Case 1 : frmL.cbUsers.Text = "start3" : frmL.txPass.Text = ""
                                                                                               ' The user typed in attempt 1 must still be in the
                                                                                               ' box after its refusal.
                                                                                               Case 2 : strUserKept = frmL.cbUsers.Text : frmL.txPass.Text = "mala"
                                                                                               Case 3 : frmL.txPass.Text = "clave"
                                                                                           End Select
                                                                                           iAttempt += 1
                                                                                           frmL.buOK.PerformClick()
                                                                                           ' PerformClick returns only once its message box is
                                                                                           ' closed, so the next tick may start the next
                                                                                           ' attempt.
                                                                                           bClicking = False
                                                                                       End Sub))
                                                    Return DialogResult.None
                                                End Function)
                       ' Without auto-connect and with no stored password, the login window opens
                       ' and waits for the attempts.
                       Dim frm As frmMain = Ui.OpenMain("start3", strPassword:="", bAutoConnect:=False)
                       Assert.Equal(4, iAttempt)
                       Assert.Equal("start3", strUserKept)
                       ' The fourth, good attempt shows no message box.
                       Assert.Equal(3, log.Count)
                       Assert.Equal(Global.ZenviTro.My.Resources.Messages.User_needed, log(0))
                       Assert.Equal(Global.ZenviTro.My.Resources.Messages.Password_needed, log(1))
                       Assert.StartsWith(TorsaNix.My.Translates.Messages.Validation_not_all_right, log(2))
                       Assert.True(frm.Visible)
                       ' After the good attempt valid is set and the main window is shown.
                       Assert.NotNull(Ui.Field(frm, "valid"))
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub TopBarSelectsEachTab()
        Ui.Run(Sub()
                   Dim frm As frmMain = Ui.OpenMain("start4")
                   ' Each picture of the top bar selects its tab; the last pair brings back the
                   ' send tab.
                   For Each pair In {Tuple.Create(frm.pbContactos, frm.tpContactos), Tuple.Create(frm.pbMultimedia, frm.tpMultimedia),
                                     Tuple.Create(frm.pbIntegracionWeb, frm.tpIntegracionWeb), Tuple.Create(frm.pbPreferencias, frm.tpPreferencias),
                                     Tuple.Create(frm.pbEnviarSMS, frm.tpEnviarSMS)}
                       Ui.Raise(pair.Item1, "Click")
                       Assert.Same(pair.Item2, frm.tcMain.SelectedTab)
                   Next
                   frm.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub DisconnectCancelsTheLogin()
        Ui.Run(Sub()
                   Dim frm As frmMain = Ui.OpenMain("start5")
                   ' Message boxes get Yes; the login window that opens after disconnecting gets
                   ' Cancel.
                   Using log = Ui.AnswerDialogs(Function(f) If(TypeOf f Is frmLogin, DialogResult.Cancel, DialogResult.Yes))
                       Ui.Raise(frm.pbConexion, "Click")
                       ' Ask_disconnect is the only message box shown.
                       Assert.Equal(Global.ZenviTro.My.Resources.Messages.Ask_disconnect, log.Single)
                   End Using
                   ' The cancelled login leaves no login name and no valid.
                   Assert.Null(TorsaNix.Globals.g_strLogin)
                   Assert.Null(Ui.Field(frm, "valid"))
                   frm.Dispose()
               End Sub)
    End Sub

End Class
