Imports TorsaNix

Partial Public Class frmMain

#Region "Conexion"

    ''' <summary>
    ''' The delegate to PutCredito is built before the login, which can already put the credit. If
    ''' the login gives nothing, the form closes and returns at once, so no tooltip is made for a
    ''' form that is closing.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dlgPutCredito = New PutCreditoBackground(AddressOf PutCredito)
        If Not DoLogin(True) Then
            Me.Close()
            Return
        End If
        tooltip = New frmTransToolTip With {.TextFont = Me.Font, .ForeBrush = Brushes.Black, .BackBrush = Brushes.LightYellow, .BorderColor = Globals.k_ColorFondoGris,
                                            .ShadowColor = Color.DimGray, .WeightBorder = 1, .WeightShadow = 2, .MaxWidth = 300, .InitialDelay = 700, .DelayHide = 5000}
        tooltip.AddToolTipToControlsInForm(Me)
    End Sub

    ''' <summary>
    ''' Shows the login window; with a valid login, fills the sender, the account's options and the credit.
    ''' </summary>
    Private Function DoLogin(ByVal bAllowAutoConnect As Boolean) As Boolean
        ' The field valid is overwritten even when the login fails, so after a failed login it is
        ' Nothing. pbConexion_Click relies on this, because with valid at Nothing it skips the
        ' disconnect question and goes straight to a new login.
        valid = New frmLogin().Show(bAllowAutoConnect)
        If valid Is Nothing Then Return False

        txRemiteToSend.Text = valid.DefaultFrom
        txRemiteMultimedia.Text = valid.DefaultFrom
        txDefaultFrom.Text = valid.DefaultFrom
        ' ReadOptions reads the registry under valid.Cuenta, so it must come after valid has been
        ' set above.
        ReadOptions()
        PutCredito(TorsaNix.Utils.GetCredit)
        Return True
    End Function

    Private Sub ReadOptions()
        ' The controls' current values seed the variables given to ReadOptionsRegistry, and the
        ' same variables are written back to the controls below. strCharsShowNext starts as
        ' Nothing and oShowStatusSMS as the Integer -1, so the status panel opens only if
        ' ReadOptionsRegistry puts a String in oShowStatusSMS.
        Dim iSMSInHistorics As Integer = nupSMSHistorics.Value
        Dim bAlterDimensionsImage As Boolean = rbImageReDimensions.Checked
        Dim strNewDimensionsImage As String = cbImageDimensions.Text
        Dim strFormatImage As String = cbImageFormat.Text
        Dim iQualityImageJPG As Integer = tbImageQuality.Value
        Dim bSplitWords As Boolean = chkDividePalabras.Checked
        Dim strCharsShowNext As String = Nothing
        Dim bCharsShowNextAtBegin As Boolean = rbWhenShowNextEnumerateBegin.Checked
        Dim bWorkInLocal As Boolean = chkWorkInLocal.Checked
        Dim bSaveUnknownContact As Boolean = chkSaveUnknownContact.Checked
        Dim oShowStatusSMS As Object = -1

        Utils.ReadOptionsRegistry(valid.Cuenta, iSMSInHistorics, bAlterDimensionsImage, strNewDimensionsImage, strFormatImage, iQualityImageJPG, bSplitWords, strCharsShowNext, bCharsShowNextAtBegin, bWorkInLocal, bSaveUnknownContact, oShowStatusSMS)

        ' bReadingOptions is True only while the controls below are being set.
        bReadingOptions = True
        ' A UI culture of "gl" selects index 0 and any other language selects index 1.
        cbIdioma.SelectedIndex = IIf(My.Application.UICulture.TwoLetterISOLanguageName = "gl", 0, 1)
        ' The stored count is clamped to the control's range. For example, with a Maximum of 100 a
        ' stored 250 becomes 100, and a value under Minimum becomes Minimum.
        nupSMSHistorics.Value = Math.Max(nupSMSHistorics.Minimum, Math.Min(nupSMSHistorics.Maximum, iSMSInHistorics))
        rbImageReDimensions.Checked = bAlterDimensionsImage
        ' Both radio buttons are set explicitly, so the pair matches the stored flag whatever
        ' container they sit in.
        rbImageOriginal.Checked = Not bAlterDimensionsImage
        cbImageDimensions.Text = strNewDimensionsImage
        PutImageDimensions(strNewDimensionsImage)
        cbImageFormat.Text = strFormatImage
        tbImageQuality.Value = Math.Max(tbImageQuality.Minimum, Math.Min(tbImageQuality.Maximum, iQualityImageJPG))
        chkDividePalabras.Checked = bSplitWords
        chkWorkInLocal.Checked = bWorkInLocal
        chkSaveUnknownContact.Checked = bSaveUnknownContact

        ' CharsShowNext holds the mark of the parts: a text, or the enumeration pattern with #1# (part) and #2# (total).
        chkShowNext.Checked = (strCharsShowNext <> Nothing)
        ' For strings, VB treats Nothing as "", so an empty stored mark leaves chkShowNext
        ' unchecked and falls through both branches. As an example, "[#1#/#2#]" gives iPart 1 and
        ' iTotal 5, so Begin is "[", Separator is Substring(4, 1) = "/" and End is Substring(8) =
        ' "]". #1# must come before #2#, or the Substring length would be negative.
        If strCharsShowNext <> Nothing AndAlso strCharsShowNext.Contains("#1#") AndAlso strCharsShowNext.Contains("#2#") Then
            Dim iPart As Integer = strCharsShowNext.IndexOf("#1#")
            Dim iTotal As Integer = strCharsShowNext.IndexOf("#2#")
            rbWhenShowNextEnumerate.Checked = True
            cbWhenShowNextEnumerateBegin.Text = strCharsShowNext.Substring(0, iPart)
            cbWhenShowNextEnumerateSeparator.Text = strCharsShowNext.Substring(iPart + 3, iTotal - iPart - 3)
            cbWhenShowNextEnumerateEnd.Text = strCharsShowNext.Substring(iTotal + 3)
            rbWhenShowNextEnumerateBegin.Checked = bCharsShowNextAtBegin
            rbWhenShowNextEnumerateEnd.Checked = Not bCharsShowNextAtBegin
        ElseIf strCharsShowNext <> Nothing Then
            ' A mark without both #1# and #2# is kept whole as a free text.
            rbWhenShowNextOther.Checked = True
            cbWhenShowNextOther.Text = strCharsShowNext
        End If
        bReadingOptions = False

        ' CBool accepts the "True" or "False" text that pbStatusSMSs_Click stores from the Tag, so
        ' the panel state survives between sessions.
        ShowStatusPanel(TypeOf oShowStatusSMS Is String AndAlso CBool(oShowStatusSMS))
    End Sub

    ''' <summary>
    ''' Opens or closes the panel of the sending queue; its Tag says whether it is open.
    ''' </summary>
    Private Sub ShowStatusPanel(ByVal bShow As Boolean)
        ' iLastHeight stays 0 until the first call, which records the panel's open height. A
        ' closed panel is cut down to the Bottom of pbStatusSMSs.
        If iLastHeight = 0 Then iLastHeight = pnStatusSMSs.Height
        ' The Tag holds "True" or "False" as text. pbStatusSMSs_Click flips it with CBool and
        ' stores the same text, so ShowStatusPanel must have run before the first click.
        pbStatusSMSs.Tag = bShow.ToString
        pbStatusSMSs.Image = IIf(bShow, My.Resources.HidePanel, My.Resources.ShowPanel)
        pnStatusSMSs.Height = IIf(bShow, iLastHeight, pbStatusSMSs.Bottom)
    End Sub

    Private Sub pbStatusSMSs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbStatusSMSs.Click
        ShowStatusPanel(Not CBool(pbStatusSMSs.Tag))
        Utils.UpdateOptionRegistry(valid.Cuenta, "ShowStatusPanel", pbStatusSMSs.Tag)
    End Sub

    Private Sub PutCredito(ByVal iCredit As Integer)
        ' pnCredito is placed again after PutNumber has filled it.
        UiUtils.Numbers.PutNumber(pnCredito, iCredit)
        pbDisponesDe_SizeChanged(pbDisponesDe, EventArgs.Empty)
    End Sub

    Private Sub pbDisponesDe_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbDisponesDe.SizeChanged
        ' pnCredito is centred vertically beside pbDisponesDe with integer division. For example,
        ' a Top of 10, a Height of 30 and a credit panel 20 high give Y = 10 + (30 - 20) \ 2 = 15,
        ' and X is 2 pixels to the right of pbDisponesDe.
        pnCredito.Location = New Point(pbDisponesDe.Right + 2, pbDisponesDe.Top + (pbDisponesDe.Height - pnCredito.Height) \ 2)
    End Sub

    Private Sub pbConexion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbConexion.Click
        ' When connected, answering No leaves everything as it was. Yes cancels the session first,
        ' and the reconnect then uses DoLogin(False), so no automatic login happens. If that login
        ' fails, the image stays on disconnected and valid stays Nothing.
        If valid IsNot Nothing Then
            If MsgBox(My.Resources.Messages.Ask_disconnect, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then Return
            valid.Cancel()
            valid = Nothing
            pbConexion.Image = My.Resources.Estas_Desconectado
        End If
        If DoLogin(False) Then pbConexion.Image = My.Resources.Estas_Conectado
    End Sub

    Private Sub pbActualizar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbActualizar.Click
        PutCredito(TorsaNix.Utils.GetCredit)
    End Sub

#End Region

#Region "Ventana"

    Private Sub pbCabeceira_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbCabeceira.MouseDoubleClick
        pbMaximizar_Click(sender, e)
    End Sub

    Private Sub pbCabeceira_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbCabeceira.MouseMove
        ' For a Size, Nothing is the empty 0×0 size. sizeFrmLast = Nothing therefore means not
        ' maximized, and only then can the header drag the form.
        If sizeFrmLast = Nothing Then UiUtils.Form.Form.MouseMoveForm(Me, sender, e)
    End Sub

    Private Sub pbCerrar_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbCerrar.MouseClick
        Me.Close()
    End Sub

    Private Sub pbMaximizar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbMaximizar.Click
        ' The bounds are kept while maximized and put back on restore.
        If sizeFrmLast = Nothing Then
            ' The size and location are saved before the bounds change. My.Computer.Screen is the
            ' primary screen, so the form maximizes to the primary screen's working area wherever
            ' it was.
            sizeFrmLast = Me.Size
            ptFrmLast = Me.Location
            Me.Bounds = My.Computer.Screen.WorkingArea
        Else
            Me.Bounds = New Rectangle(ptFrmLast, sizeFrmLast)
            sizeFrmLast = Nothing
        End If
    End Sub

    Private Sub pbMinimizar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbMinimizar.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub pbPe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbPe.MouseDown
        ' Dragging and resizing are blocked while maximized. A left press within 2 pixels of the
        ' footer's right or bottom edge starts a resize, and any other press drags the form.
        ' ptLast is the offset from the cursor to the form's bottom-right corner. For example, a
        ' form at (100, 100) sized 400×300 with the cursor at (498, 399) gives (2, 1).
        If e.Button <> Windows.Forms.MouseButtons.Left OrElse sizeFrmLast <> Nothing Then Return
        If e.X >= sender.Width - 2 Or e.Y >= sender.Height - 2 Then
            ptLast = New Point(Me.Location.X + Me.Width - Cursor.Position.X, Me.Location.Y + Me.Height - Cursor.Position.Y)
        Else
            UiUtils.Form.Form.MouseMoveForm(Me, sender, e)
        End If
    End Sub

    Private Sub pbPe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbPe.MouseMove
        ' The corner zone is 4 pixels and the edge zones are 2 pixels. The cursor shape is updated
        ' on every move, even when no resize is running.
        If e.X >= sender.Width - 4 AndAlso e.Y >= sender.Height - 4 Then
            Me.Cursor = Cursors.SizeNWSE
        ElseIf e.Y >= sender.Height - 2 Then
            Me.Cursor = Cursors.SizeNS
        ElseIf e.X >= sender.Width - 2 Then
            Me.Cursor = Cursors.SizeWE
        Else : Me.Cursor = Cursors.Default
        End If
        ' ptLast holds Point.Empty when no resize is running. Otherwise, following the earlier
        ' example, moving the cursor to (598, 449) gives a size of 598 + 2 - 100 by 449 + 1 - 100,
        ' which is 500×350.
        If ptLast = Nothing Then Return
        Me.Size = New Size(Cursor.Position.X + ptLast.X - Me.Location.X, Cursor.Position.Y + ptLast.Y - Me.Location.Y)
    End Sub

    Private Sub pbPe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbPe.MouseUp
        Me.Cursor = Cursors.Default
        ' Clearing ptLast ends the resize that pbPe_MouseDown started.
        ptLast = Nothing
    End Sub

    Private Sub pbPe_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbPe.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' SMS still waiting in the queue would be lost.
        Dim bWaiting As Boolean = False
        ' Only list items tagged with an SmsInfo in the Waiting state count. If any is found,
        ' closing asks first, and the answer No cancels the close whether it came from pbCerrar,
        ' pbSalir or the system.
        For Each lvi As ListViewItem In lvStatusSMSs.Items
            If TypeOf lvi.Tag Is SmsInfo AndAlso CType(lvi.Tag, SmsInfo).eState = StatusSMSToSend.Waiting Then bWaiting = True
        Next
        If bWaiting AndAlso MsgBox(My.Resources.Messages.Proccess_running_exit_anyway, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
            e.Cancel = True
        End If
    End Sub

#End Region

#Region "Barra superior"

    Private Sub TopBar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbEnviarSMS.Click, pbContactos.Click, pbIntegracionWeb.Click, pbPreferencias.Click, pbMultimedia.Click
        ' GetTabOfTopBar returns Nothing for a button without a tab, which leaves no tab selected.
        tcMain.SelectedTab = GetTabOfTopBar(sender)
    End Sub

    Private Sub TopBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbEnviarSMS.MouseMove, pbContactos.MouseMove, pbIntegracionWeb.MouseMove, pbPreferencias.MouseMove, pbSalir.MouseMove
        SetTopBarImage(sender, True)
    End Sub

    Private Sub TopBar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbEnviarSMS.MouseLeave, pbContactos.MouseLeave, pbIntegracionWeb.MouseLeave, pbPreferencias.MouseLeave, pbSalir.MouseLeave
        ' On leaving a button, the blue image stays only when that button's tab is the selected
        ' one. pbSalir has no tab, so it goes back to normal.
        SetTopBarImage(sender, GetTabOfTopBar(sender) Is tcMain.SelectedTab)
    End Sub

    Private Function GetTabOfTopBar(ByVal pb As PictureBox) As TabPage
        If pb Is pbEnviarSMS Then Return tpEnviarSMS
        If pb Is pbContactos Then Return tpContactos
        If pb Is pbIntegracionWeb Then Return tpIntegracionWeb
        If pb Is pbPreferencias Then Return tpPreferencias
        If pb Is pbMultimedia Then Return tpMultimedia
        Return Nothing
    End Function

    ''' <summary>
    ''' Puts the normal or the _Blue image of a button of the top bar.
    ''' </summary>
    Private Sub SetTopBarImage(ByVal pb As PictureBox, ByVal bBlue As Boolean)
        Dim strImage As String = Nothing
        If pb Is pbEnviarSMS Then strImage = "Enviar_SMS"
        If pb Is pbContactos Then strImage = "Contactos"
        If pb Is pbIntegracionWeb Then strImage = "Integracion_Web"
        If pb Is pbPreferencias Then strImage = "Preferencias"
        If pb Is pbSalir Then strImage = "Salir"
        ' The resource name is built from the base name and the suffix. For example, pbContactos
        ' with bBlue gives "Contactos_Blue".
        pb.Image = CType(My.Resources.ResourceManager.GetObject(strImage & IIf(bBlue, "_Blue", "")), Image)
    End Sub

    Private Sub tcMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcMain.SelectedIndexChanged
        ' pbMultimedia and pbSalir are not in this loop, so selecting a tab does not change their
        ' images.
        For Each pb As PictureBox In New PictureBox() {pbEnviarSMS, pbContactos, pbIntegracionWeb, pbPreferencias}
            SetTopBarImage(pb, GetTabOfTopBar(pb) Is tcMain.SelectedTab)
        Next
        ' The web page is loaded again each time this tab is selected. A failure to navigate is
        ' shown through Utils.ShowCritical.
        If tcMain.SelectedTab Is tpIntegracionWeb Then
            Try
                wbIntegracionWEB.Navigate(My.Resources.URL_Integracion_WEB)
            Catch ex As Exception
                Utils.ShowCritical(ex.Message)
            End Try
        End If
    End Sub

    Private Sub pbSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbSalir.Click
        Me.Close()
    End Sub

    Private Sub pbAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbAbout.Click
        Dim frmAbout As New frmAcercaDe
        frmAbout.ShowDialog(Me)
    End Sub

    Private Sub pbAyuda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbAyuda.Click
        OpenLink(My.Resources.ManualPath)
    End Sub

    Private Sub pbCombrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbCombrar.Click
        OpenLink(My.Resources.URL_Compra_SMS)
    End Sub

    ''' <summary>
    ''' Opens a page or file with the program the system has for it, as frmLogin opens the shop.
    ''' </summary>
    Private Sub OpenLink(ByVal strLink As String)
        ' Any failure to start the process is caught and ignored, so nothing is shown to the user.
        Try
            Dim fbsInfo As New Process
            fbsInfo.StartInfo.FileName = strLink
            fbsInfo.StartInfo.WindowStyle = ProcessWindowStyle.Normal
            fbsInfo.Start()
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Selectores"

    Private Sub rbShowSendSMS_NC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbShowSendSMS_NC.CheckedChanged
        ' The radio button and the tab page keep each other in step. Setting Checked to its
        ' current value raises no CheckedChanged event, so the two handlers stop after one round.
        tcPageSendSMS.SelectedTab = IIf(rbShowSendSMS_NC.Checked, tpSendSMS, tpHistoricSMS)
    End Sub

    Private Sub tcPageSendSMS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcPageSendSMS.SelectedIndexChanged
        rbShowSendSMS_NC.Checked = (tcPageSendSMS.SelectedTab Is tpSendSMS)
        rbShowHistoricSMS_NC.Checked = Not rbShowSendSMS_NC.Checked
    End Sub

    Private Sub rbSMSNormales_NC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSMSNormales_NC.CheckedChanged, rbSMSMasivos_NC.CheckedChanged
        ' Both radio buttons share this handler, so each panel always follows its own button.
        pnSMSNormales.Visible = rbSMSNormales_NC.Checked
        pnSMSMasivos.Visible = rbSMSMasivos_NC.Checked
    End Sub

    Private Sub rbContactos_NC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbContactos_NC.CheckedChanged, rbListasDistribucion_NC.CheckedChanged
        pnContactos.Visible = rbContactos_NC.Checked
        pnListasDistribucion.Visible = rbListasDistribucion_NC.Checked
    End Sub

    Private Sub PaintBorder_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnContactos.Paint, pnListasDistribucion.Paint, pnSMSMasivos.Paint, pnSMSNormales.Paint
        ' The 2-pixel pen is centred on a rectangle drawn from (1, 1). With a width of 100, the
        ' line runs from x 1 to 99 and the pen covers 0 to 100, so the border stays inside the
        ' control.
        e.Graphics.DrawRectangle(New Pen(Globals.k_ColorFondoGris, 2), 1, 1, sender.Width - 2, sender.Height - 2)
    End Sub

#End Region

End Class
