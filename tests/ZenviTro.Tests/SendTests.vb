Imports M = ZenviTro.My.Resources.Messages

''' <summary>The send page and the sending queue, driven as a user does, against the gateway stand-in.</summary>
Public Class SendTests

    ''' <summary>Clicks buSend answering the dialogs (Yes by default) and waits for the sending to end; returns the texts shown.</summary>
    Private Function Send(ByVal frm As frmMain, Optional ByVal answer As Func(Of Form, DialogResult) = Nothing) As String()
        ' The log keeps the text of each message box opened during the click; with no answer
        ' given, every modal window gets Yes, so the confirmations go ahead.
        Using log = Ui.AnswerDialogs(If(answer, Function(f) DialogResult.Yes))
            frm.buSend.PerformClick()
            ' The sending runs on the thread kept in prExecution, so the wait ends when there is
            ' none or it has finished; WaitFor keeps the message loop working meanwhile and gives
            ' up after 20 seconds.
            Assert.True(Ui.WaitFor(Function() Ui.Field(frm, "prExecution") Is Nothing OrElse Not CType(Ui.Field(frm, "prExecution"), Threading.Thread).IsAlive))
            ' The log is read before Using disposes it; disposing stops its poll timer, so windows
            ' opened later are not answered.
            Return log.ToArray
        End Using
    End Function

    ''' <summary>Disposes the window with its tooltip, whose timer would otherwise still select the disposed window.</summary>
    Private Sub Close(ByVal frm As frmMain)
        CType(Ui.Field(frm, "tooltip"), Form).Dispose()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Column 3 of each status row holds the state text, either M.Sent or a text starting with
    ''' M.Err, in the order of the rows.
    ''' </summary>
    Private Function States(ByVal frm As frmMain) As String()
        Return frm.lvStatusSMSs.Items.Cast(Of ListViewItem).Select(Function(lvi) lvi.SubItems(3).Text).ToArray
    End Function

    <Fact>
    Public Sub SendToNumberContactAndListReachesTheGatewayAndTurnsSent()
        Ui.Run(Sub()
                   Dim frm As frmMain = Ui.OpenMain("send1", 20)
                   Dim acc As SmsGateway.Account = Ui.Gateway.Accounts("send1")
                   ' Ana's number has spaces; the destinations box shows it as stored, while the
                   ' gateway receives it without them.
                   acc.lBook.AddRange({New SmsGateway.Contact With {.iId = 1, .strName = "Ana", .strNumber = "611 222 333"},
                                       New SmsGateway.Contact With {.iId = 2, .strName = "Bea", .strNumber = "622333444"}})
                   acc.iLastId = 2
                   ' The list names its members by contact id, so 1 and 2 are Ana and Bea.
                   acc.lLists.Add(New SmsGateway.DistList With {.strName = "Amigos", .liIds = New List(Of Integer) From {1, 2}})

                   frm.rtxDestinatariosToSend.Text = "600111222"
                   frm.buLoadBookToSend.PerformClick()
                   frm.lvBookToSend.Items(0).Selected = True
                   frm.buAddAddrToSend.PerformClick()
                   frm.buLoadListToSend.PerformClick()
                   frm.lvListToSend.Items(0).Selected = True
                   ' Double-clicking the list adds its members; Ana, already added from the book,
                   ' still appears once in the destinations.
                   Ui.Raise(frm.lvListToSend, "MouseDoubleClick")
                   Assert.Equal("600111222, Ana (611 222 333), Bea (622333444)", frm.rtxDestinatariosToSend.Text)
                   frm.txTextToSend.Text = "Hola"
                   ' With this box checked, the number not in the book brings a second question,
                   ' asking to add it as a contact.
                   frm.chkSaveUnknownContact.Checked = True

                   ' Two message boxes, in this order: the confirmation, then the question about
                   ' the unknown number, both answered Yes.
                   Assert.Equal({M.Sure_send_SMSs, Utils.ReplaceTokens(M.Ask_for_add_unknown_contact, "600111222")}, Send(frm))
                   ' The bulk send to three numbers takes a single status row.
                   Assert.Equal({M.Sent}, States(frm))
                   Dim msg As SmsGateway.Message = acc.lMsgs.Single
                   Assert.True(msg.bBulk)
                   Assert.Equal({"600111222", "611222333", "622333444"}, msg.lstrTo)
                   Assert.Contains(acc.lBook, Function(c) c.strNumber = "600111222")
                   ' Joined, the Tags of the credit panel's controls read the credit: 20 less one
                   ' for each of the three numbers gives 17.
                   Assert.Equal("17", String.Concat(frm.pnCredito.Controls.Cast(Of Control).Select(Function(c) c.Tag)))
                   Close(frm)
               End Sub)
    End Sub

    <Fact>
    Public Sub ChecksWarnAndSendNothing()
        Ui.Run(Sub()
                   Dim frm As frmMain = Ui.OpenMain("send2", 1)
                   ' Yesterday's date matters only to the last case, the only one with scheduling
                   ' checked.
                   frm.dtpDataRetardado.DateValue = Now.AddDays(-1)
                   ' Each tuple holds destinations, text, scheduling and the one expected message:
                   ' "Pepe" is not in the book, and two numbers need more than the single credit.
                   For Each c In {Tuple.Create("600111222", "", False, M.EnvioSMS_Falta_texto),
                                  Tuple.Create("", "Hola", False, M.EnvioSMS_Falta_destinatario),
                                  Tuple.Create("Pepe", "Hola", False, Utils.ReplaceTokens(M.Number_unknown, "Pepe")),
                                  Tuple.Create("600111222, 611222333", "Hola", False, M.Not_enough_credit),
                                  Tuple.Create("600111222", "Hola", True, M.Programmed_be_after)}
                       frm.rtxDestinatariosToSend.Text = c.Item1
                       frm.txTextToSend.Text = c.Item2
                       frm.chkProgramarEnvio.Checked = c.Item3
                       ' Only one message box each time, so every check stops the sending before
                       ' the confirmation a valid send shows first.
                       Assert.Equal({c.Item4}, Send(frm))
                   Next
                   Assert.Empty(Ui.Gateway.Accounts("send2").lMsgs)
                   Assert.Empty(States(frm))
                   Close(frm)
               End Sub)
    End Sub

    <Fact>
    Public Sub ScheduledSendIsListedByGetProgrammed()
        Ui.Run(Sub()
                   Dim frm As frmMain = Ui.OpenMain("send3")
                   frm.rtxDestinatariosToSend.Text = "600111222"
                   frm.txTextToSend.Text = "Mañana"
                   frm.chkProgramarEnvio.Checked = True
                   ' Checking scheduling enables the group holding the date and time pickers.
                   Assert.True(frm.gbProgramarEnvio.Enabled)
                   frm.dtpDataRetardado.DateValue = Today.AddDays(1)
                   ' The due moment is tomorrow's date with this 10:00 time, as the gateway's dDue
                   ' shows.
                   frm.dtpHoraRetardado.Value = Today.AddHours(10)

                   Send(frm)
                   ' A scheduled message also turns Sent once the gateway accepts it.
                   Assert.Equal({M.Sent}, States(frm))
                   Dim oProgrammed As New TorsaNix.sms_getProgrammed
                   ' The library's own call reads the scheduled messages back, and finds just this
                   ' one.
                   oProgrammed.Execute(0, 10, 9)
                   Assert.Equal("Mañana", oProgrammed.SMSs.Single.Text)
                   Dim msg As SmsGateway.Message = Ui.Gateway.Accounts("send3").lMsgs.Single
                   Assert.False(msg.bBulk)
                   ' A minute above 10:00 is allowed.
                   Assert.InRange(msg.dDue, Today.AddDays(1).AddHours(10), Today.AddDays(1).AddHours(10).AddMinutes(1))
                   Close(frm)
               End Sub)
    End Sub

    <Fact>
    Public Sub LongTextGoesAsThreeSmsEnumeratedAtTheStartBetweenWords()
        Ui.Run(Sub()
                   Dim frm As frmMain = Ui.OpenMain("send4")
                   frm.chkShowNext.Checked = True
                   frm.rbWhenShowNextEnumerate.Checked = True
                   frm.cbWhenShowNextEnumerateBegin.Text = "("
                   frm.cbWhenShowNextEnumerateSeparator.Text = "/"
                   frm.cbWhenShowNextEnumerateEnd.Text = ")"
                   ' With these settings each part begins with "(n/total)", five characters for
                   ' fewer than ten parts.
                   frm.rbWhenShowNextEnumerateBegin.Checked = True
                   frm.chkDividePalabras.Checked = True
                   ' Fifty seven-letter words and 49 spaces make 399 characters.
                   Dim strText As String = String.Join(" ", Enumerable.Repeat("palabra", 50))
                   frm.rtxDestinatariosToSend.Text = "600111222"
                   frm.txTextToSend.Text = strText
                   ' With a five-character prefix a part carries at most 155 characters: two parts
                   ' hold 310, too few for 399, and three hold 465.
                   Assert.Equal("3", frm.txNumberSMSToSend.Text)

                   Send(frm)
                   Assert.Equal({M.Sent, M.Sent, M.Sent}, States(frm))
                   ' Ordering by gateway id puts the parts in sending order.
                   Dim lTexts As List(Of String) = Ui.Gateway.Accounts("send4").lMsgs.OrderBy(Function(m) m.iId).Select(Function(m) m.strText).ToList
                   Assert.Equal({"(1/3)", "(2/3)", "(3/3)"}, lTexts.Select(Function(s) s.Substring(0, 5)))
                   Assert.All(lTexts, Sub(s) Assert.InRange(s.Length, 1, 160))
                   ' Cutting the prefixes and joining with single spaces rebuilds the text, so
                   ' each split fell on a space, which was dropped.
                   Assert.Equal(strText, String.Join(" ", lTexts.Select(Function(s) s.Substring(5))))
                   ' One credit per part: 100 less 3 gives 97.
                   Assert.Equal(97, Ui.Gateway.Accounts("send4").iCredit)
                   Close(frm)
               End Sub)
    End Sub

    <Fact>
    Public Sub CountersForPlainDoubleCountedAndNonGsmText()
        Ui.Run(Sub()
                   Dim frm As frmMain = Ui.OpenMain("send5")
                   ' Text, characters left, SMS, double-counted label, non-GSM label, Unicode.
                   For Each c In {Tuple.Create("Hola", "156", "1", False, False, False),
                                  Tuple.Create("Hola €", "153", "1", True, False, False),
                                  Tuple.Create("Hola á", "64", "1", False, True, True),
                                  Tuple.Create(New String("a"c, 200), "106", "2", False, False, False)}
                       frm.txTextToSend.Text = c.Item1
                       Assert.Equal({c.Item2, c.Item3}, {frm.txCaracteresToSend.Text, frm.txNumberSMSToSend.Text})
                       Assert.Equal({c.Item4, c.Item5, c.Item6}, {frm.lblCaracteresEspeciales1.Visible, frm.lblCaracteresEspeciales2.Visible, frm.chkUnicode.Checked})
                   Next
                   Close(frm)
               End Sub)
    End Sub

    <Fact>
    Public Sub FailedRowIsSentAgainOnRetry()
        Ui.Run(Sub()
                   ' Ten credits are enough for the check made before sending.
                   Dim frm As frmMain = Ui.OpenMain("send6", 10)
                   Dim acc As SmsGateway.Account = Ui.Gateway.Accounts("send6")
                   frm.rtxDestinatariosToSend.Text = "600111222"
                   frm.txTextToSend.Text = "Hola"
                   ' The credit goes before the gateway gets the SMS.
                   Send(frm, Function(f)
                                 acc.iCredit = 0
                                 Return DialogResult.Yes
                             End Function)
                   ' Only the start of the failed state is checked.
                   Assert.StartsWith(M.Err, States(frm).Single)
                   Assert.Empty(acc.lMsgs)

                   acc.iCredit = 10
                   frm.lvStatusSMSs.Items(0).Selected = True
                   ' Retry sends the selected failed row again, now with credit at the gateway.
                   Ui.Raise(frm.tsmiReintentar, "Click")
                   Assert.True(Ui.WaitFor(Function() Not CType(Ui.Field(frm, "prExecution"), Threading.Thread).IsAlive))
                   ' The same row now reads Sent, and the gateway holds one message.
                   Assert.Equal({M.Sent}, States(frm))
                   Assert.Single(acc.lMsgs)
                   Ui.Raise(frm.tsmiEnviados, "Click")
                   ' Clicking tsmiEnviados leaves no row, since the only row is Sent.
                   Assert.Empty(States(frm))
                   Close(frm)
               End Sub)
    End Sub

End Class
