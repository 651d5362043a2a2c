Imports TorsaNix

''' <summary>The history of sent and bulk SMS, its options and its export.</summary>
Public Class HistoricTests

    ''' <summary>Opens the main window of a new account and sends it the texts, one a sender ("Rem1", "Rem2" ...).</summary>
    Private Shared Function OpenAfterSends(ByVal strUser As String, ByVal ParamArray strTexts() As String) As frmMain
        Dim frm As frmMain = Ui.OpenMain(strUser)
        ' The shared SMS cache is cleared, so a history cached by an earlier test is not shown for
        ' this account.
        ZenviTro.Globals.lColSMS = Nothing
        For i As Integer = 0 To strTexts.Length - 1
            ' Senders count from 1 and numbers from 0, so the second send is "Rem2" to 600111221.
            Call New sms_send().Execute("Rem" & (i + 1), "60011122" & i, strTexts(i), "127.0.0.1")
        Next
        Return frm
    End Function

    ''' <summary>The element of each listed SMS at the position (0 date, 1 time, 2 state, 3 sender, 4 recipients, 5 text).</summary>
    Private Shared Function Listed(ByVal slv As SpecialListView, ByVal iElement As Integer) As String()
        ' Each child panel of the list carries its SpecialItem in Tag.
        Return slv.Controls.Cast(Of Control).Select(Function(pn) CType(pn.Tag, SpecialItem).Elements(iElement).Text).ToArray
    End Function

    <Fact>
    Public Sub HistoryPagesFiltersSortsAndScrolls()
        Ui.Run(Sub()
                   Dim frm As frmMain = OpenAfterSends("hist1", "uno", "dos", "tres", "cuatro", "cinco", "seis", "siete")
                   frm.rbShowHistoricSMS_NC.Checked = True
                   ' With three per page, the seven sends fall into 1–3, 4–6 and 7.
                   frm.nupSMSHistorics.Value = 3
                   For Each pair In {Tuple.Create(frm.buLoadHistoric, "SMS 1 a 3 de 7"), Tuple.Create(frm.buNextHistoric, "SMS 4 a 6 de 7"),
                                     Tuple.Create(frm.buLastHistoric, "SMS 7 a 7 de 7"), Tuple.Create(frm.buPreviousHistoric, "SMS 4 a 6 de 7")}
                       Ui.Raise(pair.Item1, "Click")
                       Assert.Equal(pair.Item2, frm.lblHistoric.Text)
                   Next
                   ' The order within a page is not asserted, so the texts are sorted before
                   ' comparing. Page two holds the fourth to sixth sends.
                   Assert.Equal({"cinco", "cuatro", "seis"}, Listed(frm.slvHistoric, 5).OrderBy(Function(s) s))
                   Ui.Raise(frm.buFirstHistoric, "Click")
                   Assert.Equal({"dos", "tres", "uno"}, Listed(frm.slvHistoric, 5).OrderBy(Function(s) s))
                   Assert.Equal({"Enviado", "Enviado", "Enviado"}, Listed(frm.slvHistoric, 2))

                   frm.cbFilterSMS.SelectedIndex = UtilsSMS.eTypeFilterSMS.Text
                   frm.txFilterSMS.Text = "ci"
                   Ui.Raise(frm.buLoadHistoric, "Click")
                   ' Only "cinco" contains "ci", and the counter shows the filtered total.
                   Assert.Equal({"cinco"}, Listed(frm.slvHistoric, 5))
                   Assert.Equal("SMS 1 a 1 de 1", frm.lblHistoric.Text)

                   frm.txFilterSMS.Text = ""
                   frm.cbSortSMS.SelectedIndex = TorsaNix.Globals.eSortType.From
                   frm.rbSortSMSDescendent.Checked = True
                   ' Seven per page puts the whole history on one page, ordered by sender from
                   ' Rem7 down.
                   frm.nupSMSHistorics.Value = 7
                   ' The first panel of the old page is kept to check that the reload disposed of
                   ' it.
                   Dim pnOld As Control = frm.slvHistoric.Controls(0)
                   Ui.Raise(frm.buLoadHistoric, "Click")
                   Assert.Equal({"Rem7", "Rem6", "Rem5", "Rem4", "Rem3", "Rem2", "Rem1"}, Listed(frm.slvHistoric, 3))
                   ' The page before is let go; the scrollbar the seven bring leaves the items beside it.
                   Assert.True(pnOld.IsDisposed)
                   Assert.True(frm.slvHistoric.VerticalScroll.Visible)
                   Assert.All(frm.slvHistoric.Controls.Cast(Of Control), Sub(pn) Assert.True(pn.Right <= frm.slvHistoric.DisplayRectangle.Width))

                   ' The wheel over an item's text scrolls the list by its delta, and not past the top.
                   For Each pair In {Tuple.Create(-60, -60), Tuple.Create(120, 0)}
                       ' The wheel is raised on a child of the second item. A delta of -60 scrolls
                       ' down 60, and the +120 that follows stops at 0 rather than going to +60.
                       Ui.Raise(frm.slvHistoric.Controls(1).Controls(1), "MouseWheel", New MouseEventArgs(MouseButtons.None, 0, 0, 0, pair.Item1))
                       Assert.Equal(pair.Item2, frm.slvHistoric.AutoScrollPosition.Y)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub LocalModeAnswersFromTheCacheAndTheOptionsAreKept()
        Ui.Run(Sub()
                   Dim frm As frmMain = OpenAfterSends("hist2", "uno", "dos")
                   frm.chkWorkInLocal.Checked = True
                   frm.nupSMSHistorics.Value = 4
                   Ui.Raise(frm.buLoadHistoric, "Click")
                   ' This send reaches the gateway after the load, so local mode, answering from
                   ' the cache, still counts two.
                   Call New sms_send().Execute("", "600111229", "tres", "127.0.0.1")
                   Ui.Raise(frm.buLoadHistoric, "Click")
                   Assert.Equal("SMS 1 a 2 de 2", frm.lblHistoric.Text)
                   frm.chkWorkInLocal.Checked = False
                   Ui.Raise(frm.buLoadHistoric, "Click")
                   Assert.Equal("SMS 1 a 3 de 3", frm.lblHistoric.Text)
                   ' The options are stored per user: the check box as the string "False" and the
                   ' page size as the number 4.
                   Assert.Equal(New Object() {"False", 4}, {Utils.ReadOptionRegistry("hist2", "WorkInLocal"), Utils.ReadOptionRegistry("hist2", "SMSInHistorics")})

                   ' Fetched again in local mode by date (after another order), descending is ascending reversed.
                   frm.chkWorkInLocal.Checked = True
                   Dim lOrders As New List(Of String())
                   ' Each pass first loads sorted by sender, so the date load starts from a
                   ' different order.
                   For Each bDescending As Boolean In {False, True}
                       frm.cbSortSMS.SelectedIndex = TorsaNix.Globals.eSortType.From
                       Ui.Raise(frm.buLoadHistoric, "Click")
                       frm.cbSortSMS.SelectedIndex = TorsaNix.Globals.eSortType.DateTime
                       frm.rbSortSMSDescendent.Checked = bDescending
                       frm.rbSortSMSAscendent.Checked = Not bDescending
                       Ui.Raise(frm.buLoadHistoric, "Click")
                       lOrders.Add(Listed(frm.slvHistoric, 5))
                   Next
                   Assert.Equal(lOrders(0).Reverse, lOrders(1))
               End Sub)
    End Sub

    <Fact>
    Public Sub BulkHistoryListsABulkSend()
        Ui.Run(Sub()
                   Dim frm As frmMain = OpenAfterSends("hist3", "suelto")
                   ' Two numbers in one string make a single bulk send, and the list joins them
                   ' with ", ".
                   Call New sms_sendBulk().Execute("Tienda", "600111223,600111224", 2, "Oferta", "127.0.0.1")
                   frm.rbSMSMasivos_NC.Checked = True
                   Ui.Raise(frm.buLoadHistoricMassive, "Click")
                   Assert.Equal("SMS 1 a 1 de 1", frm.lblHistoricMassive.Text)
                   Assert.Equal({"600111223, 600111224"}, Listed(frm.slvHistoricMassive, 4))
               End Sub)
    End Sub

    ''' <summary>Exports what the history shows to the file through the file dialog (type 1 txt, 2 csv, 3 xls).</summary>
    Private Shared Sub Export(ByVal frm As frmMain, ByVal iType As Integer, ByVal strFile As String)
        ' frmDialog is answered OK, and any other window is handled as the file dialog. WaitFor
        ' polls for the OK message instead of assuming it is logged when Raise returns.
        Using log = Ui.AnswerDialogs(Function(f) If(TypeOf f Is frmDialog, DialogResult.OK, Ui.AnswerFileDialog(f, strFile, iType)))
            Ui.Raise(frm.buExportarSMS, "Click")
            Assert.True(Ui.WaitFor(Function() log.Contains(Global.ZenviTro.My.Resources.Messages.Export_data_OK)))
        End Using
    End Sub

    <Fact>
    Public Sub ExportWritesTheHeaderAndOneLinePerSMS()
        Ui.Run(Sub()
                   Dim frm As frmMain = OpenAfterSends("hist4", "uno", "dos")
                   Ui.Raise(frm.buLoadHistoric, "Click")
                   ' In the tests' home (test.sh makes one a run): the file dialog opens where it was left last.
                   Dim strDir As String = IO.Directory.CreateDirectory(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "hist4")).FullName
                   Export(frm, 1, IO.Path.Combine(strDir, "h.txt"))
                   Dim strTxt() As String = IO.File.ReadAllLines(IO.Path.Combine(strDir, "h.txt"))
                   Assert.Equal("Fecha" & vbTab & "Hora" & vbTab & "Remitente" & vbTab & "Destinatarios" & vbTab & "Texto" & vbTab & "Estado", strTxt(0))
                   ' The first two columns, date and time, are dropped before comparing, and the
                   ' lines are sorted since their order is not asserted.
                   Assert.Equal({"Rem1" & vbTab & "600111220" & vbTab & "uno" & vbTab & "Enviado", "Rem2" & vbTab & "600111221" & vbTab & "dos" & vbTab & "Enviado"},
                                strTxt.Skip(1).Select(Function(s) String.Join(vbTab, s.Split(vbTab).Skip(2))).OrderBy(Function(s) s))
                   Export(frm, 2, IO.Path.Combine(strDir, "h.csv"))
                   ' The csv file must be the txt file with semicolons in place of tabs.
                   Assert.Equal(strTxt.Select(Function(s) s.Replace(vbTab, ";")), IO.File.ReadAllLines(IO.Path.Combine(strDir, "h.csv")))

                   ' The Excel stand-in writes the workbook's cells to Book1.txt in the current directory when it shows it.
                   Dim strCurrent As String = Environment.CurrentDirectory
                   ' The workbook file is written to the current directory, so that directory is
                   ' pointed at strDir for the export and then restored.
                   Environment.CurrentDirectory = strDir
                   Export(frm, 3, IO.Path.Combine(strDir, "h.xls"))
                   Environment.CurrentDirectory = strCurrent
                   ' Book1.txt lines carry one more leading field than the text export, so both
                   ' are compared from the time column on.
                   Assert.Equal(strTxt.Select(Function(s) String.Join(vbTab, s.Split(vbTab).Skip(1))),
                                IO.File.ReadAllLines(IO.Path.Combine(strDir, "Book1.txt")).Select(Function(s) String.Join(vbTab, s.Split(vbTab).Skip(2))))
               End Sub)
    End Sub

End Class
