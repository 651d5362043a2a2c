Imports TorsaNix

Partial Public Class frmMain

#Region "Atributos del histórico"

    ''' <summary>
    ''' The page each history shows: where it starts, the total the last load gave and its SMS (what the
    ''' export takes).
    ''' </summary>
    Private iStartHistoric, iTotalHistoric, iStartHistoricMassive, iTotalHistoricMassive As Integer
    Private lSMSHistoric As New List(Of SMS)
    Private lSMSHistoricMassive As New List(Of SMS)
    ''' <summary>
    ''' The fonts of the listed SMS, made once: under Mono, fonts dropped page after page are freed by
    ''' the finalizer while other threads make fonts, which libgdiplus does not bear.
    ''' </summary>
    Private fntHistoric, fntHistoricBold As Font

#End Region

#Region "Histórico"

    Private Sub frmMain_LoadHistoric(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The filters in UtilsSMS.eTypeFilterSMS order, the sorts in TorsaNix.Globals.eSortType order.
        cbFilterSMS.Items.AddRange(New Object() {My.Resources.Forms.Find_From, My.Resources.Forms.Find_Name_To, My.Resources.Forms.Find_Number_To, My.Resources.Forms.Find_Text, My.Resources.Forms.Find_Date})
        cbFilterSMS.SelectedIndex = UtilsSMS.eTypeFilterSMS.Text
        cbSortSMS.Items.AddRange(New Object() {My.Resources.Forms.None, My.Resources.Forms.Column_Date_and_Time, My.Resources.Forms.Column_From, My.Resources.Forms.Column_Recipients, My.Resources.Forms.Column_Text})
        cbSortSMS.SelectedIndex = TorsaNix.Globals.eSortType.DateTime
        fntHistoric = slvHistoric.Font
        fntHistoricBold = New Font(fntHistoric, FontStyle.Bold)
        ' The lists start empty, without the designer's sample items.
        slvHistoric.ClearItems()
        slvHistoricMassive.ClearItems()
    End Sub

    Private Sub buHistoric_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buLoadHistoric.Click, buFirstHistoric.Click, buPreviousHistoric.Click, buNextHistoric.Click, buLastHistoric.Click
        Dim iStart As Integer = GetPageStart(sender, iStartHistoric, nupSMSHistorics.Value, iTotalHistoric)
        lblHistoric.Text = My.Resources.Messages.Loading_historic
        lblHistoric.Refresh()
        Utils.SetCursorWait()
        Try
            ' GetSMS starts again at 0 when the filter or the sort changed, and gives the total.
            lSMSHistoric = UtilsSMS.GetSMS(chkWorkInLocal.Checked, iStart, nupSMSHistorics.Value, cbFilterSMS.SelectedIndex, txFilterSMS.Text, cbSortSMS.SelectedIndex, iTotalHistoric, rbSortSMSDescendent.Checked)
            iStartHistoric = iStart
        Catch ex As Exception
            Utils.ShowCritical(ex.Message)
        End Try
        ShowSMS(slvHistoric, lblHistoric, lSMSHistoric, iStartHistoric, iTotalHistoric)
        Utils.SetCursorDefault()
    End Sub

    Private Sub buHistoricMassive_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buLoadHistoricMassive.Click, buFirstHistoricMassive.Click, buPreviousHistoricMassive.Click, buNextHistoricMassive.Click, buLastHistoricMassive.Click
        Dim iStart As Integer = GetPageStart(sender, iStartHistoricMassive, nupSMSHistorics.Value, iTotalHistoricMassive)
        lblHistoricMassive.Text = My.Resources.Messages.Loading_massive_historic
        lblHistoricMassive.Refresh()
        Utils.SetCursorWait()
        Try
            Dim prtSMS As New sms_getMassiveSMS
            prtSMS.Execute(iStart, nupSMSHistorics.Value, iStart + nupSMSHistorics.Value - 1)
            lSMSHistoricMassive = prtSMS.SMSs
            iStartHistoricMassive = iStart
            iTotalHistoricMassive = prtSMS.nMsgs
        Catch ex As Exception
            Utils.ShowCritical(ex.Message)
        End Try
        ShowSMS(slvHistoricMassive, lblHistoricMassive, lSMSHistoricMassive, iStartHistoricMassive, iTotalHistoricMassive)
        Utils.SetCursorDefault()
    End Sub

    ''' <summary>
    ''' The start of the page a paging button asks for, pages being iPage long within iTotal: Load and
    ''' First the first page, Previous and Next the page before or after iStart, Last the last page.
    ''' </summary>
    Private Function GetPageStart(ByVal bu As Button, ByVal iStart As Integer, ByVal iPage As Integer, ByVal iTotal As Integer) As Integer
        Dim iLast As Integer = Math.Max(0, ((iTotal - 1) \ iPage) * iPage)
        If bu.Name.StartsWith("buPrevious") Then Return Math.Max(0, iStart - iPage)
        If bu.Name.StartsWith("buNext") Then Return Math.Min(iLast, iStart + iPage)
        If bu.Name.StartsWith("buLast") Then Return iLast
        Return 0
    End Function

    ''' <summary>
    ''' Fills the list with the SMS of a page: the image of its state, date and time, sender,
    ''' recipients, text and state; the label tells which of the total they are.
    ''' </summary>
    Private Sub ShowSMS(ByVal slv As SpecialListView, ByVal lbl As Label, ByVal lSMS As List(Of SMS), ByVal iStart As Integer, ByVal iTotal As Integer)
        slv.ClearItems()
        For Each sms As SMS In lSMS
            ' As in the export: a scheduled SMS tells its status, otherwise no status means sent.
            Dim bProgrammed As Boolean = sms.DateTimeProgrammed <> Date.MinValue
            Dim strStatus As String = IIf(bProgrammed, sms.Status, IIf(sms.Status = Nothing, My.Resources.Messages.Sent, My.Resources.Messages.Err & " (" & sms.Status & ")"))
            Dim it As New SpecialItem With {.ImageToolTip = strStatus,
                                            .Image = IIf(bProgrammed, My.Resources.Programmed, IIf(sms.Status = Nothing, My.Resources.OK, My.Resources.Cancel))}
            it.Elements.Add(New SpecialItemElement(0, Utils.TranslateDate(sms.DateSend, True), fntHistoricBold))
            it.Elements.Add(New SpecialItemElement(1, sms.TimeSend.ToString, fntHistoric))
            it.Elements.Add(New SpecialItemElement(2, strStatus, fntHistoric, False, False, HorizontalAlignment.Right, HorizontalAlignment.Right))
            it.Elements.Add(New SpecialItemElement(0, sms.From, fntHistoricBold))
            it.Elements.Add(New SpecialItemElement(1, sms.Destinatario.ToString, fntHistoric))
            it.Elements.Add(New SpecialItemElement(0, sms.Text, fntHistoric, True))
            slv.AddItem(it)
        Next
        lbl.Text = IIf(lSMS.Count = 0, My.Resources.Messages.There_are_not_SMSs, Utils.ReplaceTokens(My.Resources.Messages.SMS_de_x_a_y_de_total, iStart + 1, iStart + lSMS.Count, iTotal))
    End Sub

    Private Sub nupSMSHistorics_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nupSMSHistorics.ValueChanged
        If valid IsNot Nothing Then Utils.UpdateOptionRegistry(valid.Cuenta, "SMSInHistorics", CInt(nupSMSHistorics.Value))
    End Sub

    Private Sub chkWorkInLocal_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWorkInLocal.CheckedChanged
        If valid IsNot Nothing Then Utils.UpdateOptionRegistry(valid.Cuenta, "WorkInLocal", chkWorkInLocal.Checked)
    End Sub

#End Region

#Region "Exportar SMSs"

    ''' <summary>
    ''' Exports the SMS the history shows (the bulk ones when their page is open) to the file and type
    ''' asked, on prExecution.
    ''' </summary>
    Private Sub buExportarSMS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buExportarSMS.Click
        sfdExportData.Title = My.Resources.Forms.Type_file_export
        sfdExportData.Filter = My.Resources.Forms.Type_file_tabs & "|" & My.Resources.Forms.Type_file_CSV & "|" & My.Resources.Forms.Type_file_Excel
        If sfdExportData.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Return

        dlgAddProgressBarValue = New AddProgressBarValue(AddressOf AddAtFrmProgressValue)
        ' In the background, as the sends: a thread still waiting keeps no closing program alive.
        prProgress = New Threading.Thread(AddressOf ShowProgress) With {.IsBackground = True}
        prExecution = New Threading.Thread(AddressOf ExportSMSTo) With {.IsBackground = True}
        prExecution.Start(New Object() {New String() {"txt", "csv", "xls"}(sfdExportData.FilterIndex - 1),
                                        IIf(pnSMSMasivos.Visible, lSMSHistoricMassive, lSMSHistoric), sfdExportData.FileName})
    End Sub

    ''' <summary>
    ''' prProgress's work, params {text, maximum}: frmShowProgress shows until the thread is aborted.
    ''' Under Mono, aborting a thread that runs a window stalls the other windows, so the window runs on
    ''' this form's thread and prProgress only waits.
    ''' </summary>
    Private Sub ShowProgress(ByVal params As Object)
        Try
            Me.Invoke(New MethodInvoker(Sub()
                                            frmShowProgress = New frmProgress(params(0), params(1))
                                            frmShowProgress.Show(Me)
                                        End Sub))
            Threading.Thread.Sleep(Threading.Timeout.Infinite)
        Finally
            Me.BeginInvoke(New MethodInvoker(Sub() If frmShowProgress IsNot Nothing Then frmShowProgress.Dispose()))
        End Try
    End Sub

    ''' <summary>
    ''' Adds iAdd to the bar of frmShowProgress; a maximum or value of -1 leaves it as it is. From
    ''' another thread it goes through dlgAddProgressBarValue on this form's thread.
    ''' </summary>
    Private Sub AddAtFrmProgressValue(ByVal iAdd As Integer, ByVal iMaximum As Integer, ByVal iValue As Integer)
        If Me.InvokeRequired Then
            Me.Invoke(dlgAddProgressBarValue, iAdd, iMaximum, iValue)
        ElseIf frmShowProgress IsNot Nothing AndAlso Not frmShowProgress.IsDisposed Then
            With frmShowProgress.prbProgress
                If iMaximum >= 0 Then .Maximum = iMaximum
                If iValue >= 0 Then .Value = Math.Min(iValue, .Maximum)
                .Value = Math.Min(.Value + iAdd, .Maximum)
            End With
        End If
    End Sub

#End Region

End Class
