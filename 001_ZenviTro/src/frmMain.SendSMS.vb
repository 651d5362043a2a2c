Imports TorsaNix

Partial Public Class frmMain

#Region "Inicio"

    Private Sub SendSMS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dlgAddSmsToLV = New AddSmsToLV(AddressOf AddSmsAtLv)
        dlgChangeDataSms = New ChangeDataSms(AddressOf ChangeSmsAtLv)
        FillLv(lvStatusSMSs, New String() {"Column_Date_and_Time", "Column_Recipients", "Column_Text", "Column_State"}, New ListViewItem() {})
        lblCaracteresEspeciales1.Visible = False
        lblCaracteresEspeciales2.Visible = False
        gbProgramarEnvio.Enabled = chkProgramarEnvio.Checked
        dtpDataRetardado.DateValue = Now
    End Sub

    ''' <summary>
    ''' The counters of the empty text, with the limits of the login (made after Load).
    ''' </summary>
    Private Sub SendSMS_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        txTextToSend_TextChanged(txTextToSend, e)
    End Sub

    ''' <summary>
    ''' Puts the columns (Forms resource keys) in a list once and fills it with the items.
    ''' </summary>
    Private Sub FillLv(ByVal lv As ListViewDrawed, ByVal strColumns() As String, ByVal eItems As IEnumerable(Of ListViewItem))
        lv.Items.Clear()
        If lv.Columns.Count = 0 Then
            For Each strColumn As String In strColumns
                lv.Columns.AddColumnLanguage(strColumn)
            Next
        End If
        lv.View = View.Details
        lv.Items.AddRange(eItems.ToArray)
        UiUtils.Form.Form.ChangeColumnsLvText(Me, Nothing, lv.Parent)
    End Sub

#End Region

#Region "Destinatarios"

    ''' <summary>
    ''' The address book of the account; Nothing (after telling why) when the gateway can't give it.
    ''' </summary>
    Private Function GetBook() As ColOfAddress
        Dim oBook As New sms_getAddressBook
        Utils.SetCursorWait()
        Try
            oBook.Execute()
            Return oBook.Addresses
        Catch ex As Exception
            Utils.ShowCritical(ex.Message)
            Return Nothing
        Finally
            Utils.SetCursorDefault()
        End Try
    End Function

    ''' <summary>
    ''' Fills lv with the address book.
    ''' </summary>
    Private Sub LoadBookInLv(ByVal lv As ListViewDrawed)
        Dim caBook As ColOfAddress = GetBook()
        If caBook IsNot Nothing Then FillLvBook(lv, caBook)
    End Sub

    ''' <summary>
    ''' Fills lv with the contacts: name and number, each item's Tag its Address.
    ''' </summary>
    Private Sub FillLvBook(ByVal lv As ListViewDrawed, ByVal eBook As IEnumerable(Of Address))
        FillLv(lv, New String() {"Column_Name", "Column_Number"}, eBook.Select(Function(adr) New ListViewItem(New String() {adr.Name, adr.Number}) With {.Tag = adr}))
    End Sub

    ''' <summary>
    ''' Fills lv with the distribution lists: name and members, each item's Tag its ListDistr.
    ''' </summary>
    Private Sub LoadListsInLv(ByVal lv As ListViewDrawed)
        Dim oLists As New sms_getLists
        Utils.SetCursorWait()
        Try
            oLists.Execute()
        Catch ex As Exception
            Utils.ShowCritical(ex.Message)
            Return
        Finally
            Utils.SetCursorDefault()
        End Try
        FillLv(lv, New String() {"Column_Name", "Column_Members"}, oLists.Lists.Select(Function(l) New ListViewItem(New String() {l.Name, CStr(l.nRcpts)}) With {.Tag = l}))
    End Sub

    ''' <summary>
    ''' The entries of a recipients box, separated by K_strSeparatorDestinatarios.
    ''' </summary>
    Private Function GetRecipientEntries(ByVal strText As String) As List(Of String)
        Return Split(strText, TorsaNix.Utils.K_strSeparatorDestinatarios).Select(Function(s) s.Trim).Where(Function(s) s <> "").ToList
    End Function

    ''' <summary>
    ''' Adds to rtx the contacts selected in lv, or every member of the lists selected in it; no entry goes twice.
    ''' </summary>
    Private Sub AddSelectedToRecipients(ByVal lv As ListViewDrawed, ByVal rtx As RichTextBox)
        Dim lEntries As List(Of String) = GetRecipientEntries(rtx.Text)
        For Each lvi As ListViewItem In lv.SelectedItems
            Dim caAdd As ColOfAddress = If(TypeOf lvi.Tag Is ListDistr, CType(lvi.Tag, ListDistr).Addresses, New ColOfAddress From {CType(lvi.Tag, Address)})
            For Each adr As Address In caAdd
                If Not lEntries.Contains(adr.ToString) Then lEntries.Add(adr.ToString)
            Next
        Next
        rtx.Text = String.Join(TorsaNix.Utils.K_strSeparatorDestinatarios & " ", lEntries)
    End Sub

    ''' <summary>
    ''' The addresses of the entries of rtx: a contact of caBook (as Address.ToString writes it, or its name) or a
    ''' number; each number once. Nothing, after Number_unknown, for an entry that is neither.
    ''' </summary>
    Private Function GetRecipients(ByVal rtx As RichTextBox, ByVal caBook As ColOfAddress) As ColOfAddress
        Dim caRes As New ColOfAddress
        For Each strEntry As String In GetRecipientEntries(rtx.Text)
            Dim strNumber As String = strEntry.Replace(" ", "")
            Dim adr As Address = caBook.Find(Function(a) a.ToString = strEntry OrElse a.Name = strEntry)
            If adr Is Nothing AndAlso TorsaNix.Utils.IsTfnoNumberCorrect(strNumber) Then adr = If(caBook.GetAddress(strNumber), New Address(strNumber, strNumber))
            If adr Is Nothing Then
                Utils.ShowExclamation(Utils.ReplaceTokens(My.Resources.Messages.Number_unknown, strEntry))
                Return Nothing
            End If
            If Not caRes.ContainNumber(adr.Number.Replace(" ", "")) Then caRes.Add(adr)
        Next
        Return caRes
    End Function

    ''' <summary>
    ''' Offers each number that is not in the book, and adds the accepted ones.
    ''' </summary>
    Private Sub AddUnknownContacts(ByVal caSendTo As ColOfAddress, ByVal caBook As ColOfAddress)
        For Each adr As Address In caSendTo
            If caBook.ContainNumber(adr.Number.Replace(" ", "")) Then Continue For
            If MsgBox(Utils.ReplaceTokens(My.Resources.Messages.Ask_for_add_unknown_contact, adr.Number), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then Continue For
            Try
                Call New sms_updateAddressBook().Execute(adr, sms_updateAddressBook.ActionOnAddressBook.Add)
            Catch ex As Exception
                Utils.ShowCritical(ex.Message)
            End Try
        Next
    End Sub

    Private Sub buLoadBookToSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buLoadBookToSend.Click
        LoadBookInLv(lvBookToSend)
    End Sub

    Private Sub buAddAddrToSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buAddAddrToSend.Click, lvBookToSend.MouseDoubleClick
        AddSelectedToRecipients(lvBookToSend, rtxDestinatariosToSend)
    End Sub

    Private Sub buLoadListToSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buLoadListToSend.Click
        LoadListsInLv(lvListToSend)
    End Sub

    Private Sub buAddListToSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buAddListToSend.Click, lvListToSend.MouseDoubleClick
        AddSelectedToRecipients(lvListToSend, rtxDestinatariosToSend)
    End Sub

    Private Sub gbToSendGr_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gbAddressBookToSendGr.SizeChanged, gbListToSendGr.SizeChanged
        Dim lv As ListViewDrawed = IIf(sender Is gbAddressBookToSendGr, lvBookToSend, lvListToSend)
        If lv.Columns.Count > 0 Then lv.AutoResizeColumns()
    End Sub

#End Region

#Region "Texto"

    Private Function TextLength(ByVal strText As String, ByVal bUnicode As Boolean) As Integer
        Return TorsaNix.Utils.GetTextLengthPHP(strText, bUnicode, valid.DoubleChars)
    End Function

    Private Sub txTextToSend_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txTextToSend.TextChanged, chkUnicode.CheckedChanged
        If valid Is Nothing Then Return
        Dim eGsm As TriState = TorsaNix.Utils.IsContentGSMValid(txTextToSend.Text, valid.DoubleChars)
        lblCaracteresEspeciales1.Visible = (eGsm = TriState.True)
        lblCaracteresEspeciales2.Visible = (eGsm = TriState.False)
        ' Characters outside GSM go only as Unicode: the box stays checked while they are in the text.
        If eGsm = TriState.False Then
            chkUnicode.Enabled = False
            chkUnicode.Checked = True
        ElseIf Not chkUnicode.Enabled Then
            chkUnicode.Enabled = True
            chkUnicode.Checked = False
        End If
        Dim iLeft As Integer
        txNumberSMSToSend.Text = CountSMS(txTextToSend.Text, chkUnicode.Checked, iLeft)
        txCaracteresToSend.Text = iLeft
    End Sub

    ''' <summary>
    ''' The SMS a text takes (its parts with chkShowNext, else those of one long SMS); iLeft gets the characters
    ''' left in the last one.
    ''' </summary>
    Private Function CountSMS(ByVal strText As String, ByVal bUnicode As Boolean, ByRef iLeft As Integer) As Integer
        Dim iOne As Integer = IIf(bUnicode, valid.CharsSMSUnicode, valid.CharsSMS)
        Dim lParts As List(Of String) = SplitText(strText, bUnicode)
        Dim iLength As Integer = TextLength(lParts(lParts.Count - 1), bUnicode)
        If lParts.Count > 1 Then
            iLeft = iOne - iLength
            Return lParts.Count
        End If
        ' A long SMS goes in parts of the total allowed over the SMS allowed per send.
        Dim iPart As Integer = CInt(IIf(bUnicode, valid.CharsSMSUnicodeRequest, valid.CharsSMSRequest)) \ valid.SMSRequest
        Dim iSMS As Integer = IIf(iLength <= iOne, Math.Sign(iLength), Math.Ceiling(iLength / iPart))
        iLeft = IIf(iSMS <= 1, iOne, iSMS * iPart) - iLength
        Return iSMS
    End Function

    ''' <summary>
    ''' The mark of the parts of a long text as the preferences set it (the account's CharsShowNext): a text, or
    ''' the enumeration with #1# (part) and #2# (total).
    ''' </summary>
    Private Function GetShowNextPattern() As String
        If rbWhenShowNextEnumerate.Checked Then Return cbWhenShowNextEnumerateBegin.Text & "#1#" & cbWhenShowNextEnumerateSeparator.Text & "#2#" & cbWhenShowNextEnumerateEnd.Text
        Return cbWhenShowNextOther.Text
    End Function

    ''' <summary>
    ''' The SMS to send for a text: itself, or with chkShowNext and longer than one SMS, its parts, each fitting in
    ''' one SMS with its mark.
    ''' </summary>
    Private Function SplitText(ByVal strText As String, ByVal bUnicode As Boolean) As List(Of String)
        Dim iOne As Integer = IIf(bUnicode, valid.CharsSMSUnicode, valid.CharsSMS)
        If Not chkShowNext.Checked OrElse TextLength(strText, bUnicode) <= iOne Then Return New List(Of String) From {strText}
        Dim strPattern As String = GetShowNextPattern()
        Dim bEnumerate As Boolean = rbWhenShowNextEnumerate.Checked
        Dim lParts As List(Of String)
        Dim iTotal As Integer = 1
        ' The room of each part is what the longest mark leaves; the mark grows with the total.
        Do
            lParts = CutText(strText, iOne - TextLength(Utils.ReplaceTokens(strPattern, iTotal, iTotal), bUnicode), bUnicode)
            If lParts.Count <= iTotal Then Exit Do
            iTotal = lParts.Count
        Loop
        For i As Integer = 0 To lParts.Count - 1
            Dim strMark As String = Utils.ReplaceTokens(strPattern, i + 1, lParts.Count)
            If bEnumerate AndAlso rbWhenShowNextEnumerateBegin.Checked Then
                lParts(i) = strMark & lParts(i)
            ElseIf bEnumerate OrElse i < lParts.Count - 1 Then
                lParts(i) &= strMark
            End If
        Next
        Return lParts
    End Function

    ''' <summary>
    ''' Cuts a text in pieces of at most iRoom characters as the gateway counts them; with chkDividePalabras, between words.
    ''' </summary>
    Private Function CutText(ByVal strText As String, ByVal iRoom As Integer, ByVal bUnicode As Boolean) As List(Of String)
        Dim lParts As New List(Of String)
        Do While strText <> ""
            Dim iCut As Integer = 0, iLength As Integer = 0
            Do While iCut < strText.Length
                iLength += TextLength(CStr(strText(iCut)), bUnicode)
                If iLength > iRoom Then Exit Do
                iCut += 1
            Loop
            iCut = Math.Max(iCut, 1)
            Dim iSpace As Integer = -1
            If chkDividePalabras.Checked AndAlso iCut < strText.Length Then iSpace = strText.LastIndexOf(" "c, iCut)
            If iSpace > 0 Then
                lParts.Add(strText.Substring(0, iSpace))
                strText = strText.Substring(iSpace + 1)
            Else
                lParts.Add(strText.Substring(0, iCut))
                strText = strText.Substring(iCut)
            End If
        Loop
        Return lParts
    End Function

    Private Sub chkProgramarEnvio_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProgramarEnvio.CheckedChanged
        gbProgramarEnvio.Enabled = chkProgramarEnvio.Checked
    End Sub

    Private Sub buLimpiarToSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buLimpiarToSend.Click
        Utils.ClearContainer(tpSendSMS)
        ' ClearContainer leaves rich text boxes.
        rtxDestinatariosToSend.Clear()
    End Sub

#End Region

#Region "Envio"

    ''' <summary>
    ''' Warns of the first empty field of a send (sender, recipients, text); True when one is empty.
    ''' </summary>
    Private Function WarnEmptySendField(ByVal txRemite As TextBox, ByVal rtxDestinatarios As RichTextBox, ByVal txText As TextBox) As Boolean
        If txRemite.Text.Trim = "" Then
            Utils.ShowExclamation(My.Resources.Messages.EnvioSMS_Falta_remite)
        ElseIf GetRecipientEntries(rtxDestinatarios.Text).Count = 0 Then
            Utils.ShowExclamation(My.Resources.Messages.EnvioSMS_Falta_destinatario)
        ElseIf txText.Text.Trim = "" Then
            Utils.ShowExclamation(My.Resources.Messages.EnvioSMS_Falta_texto)
        Else
            Return False
        End If
        Return True
    End Function

    Private Sub buSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buSend.Click
        If WarnEmptySendField(txRemiteToSend, rtxDestinatariosToSend, txTextToSend) Then Return

        ' A scheduled send goes with the minutes until the chosen date and time.
        Dim iMinutes As Integer = 0
        If chkProgramarEnvio.Checked Then
            Dim dWhen As Date = dtpDataRetardado.DateValue.Date.Add(New TimeSpan(dtpHoraRetardado.Value.Hour, dtpHoraRetardado.Value.Minute, 0))
            If dWhen <= Now Then
                Utils.ShowExclamation(My.Resources.Messages.Programmed_be_after)
                Return
            End If
            iMinutes = Math.Ceiling((dWhen - Now).TotalMinutes)
        End If

        Dim caBook As ColOfAddress = GetBook()
        If caBook Is Nothing Then Return
        Dim caSendTo As ColOfAddress = GetRecipients(rtxDestinatariosToSend, caBook)
        If caSendTo Is Nothing Then Return

        Dim bUnicode As Boolean = chkUnicode.Checked
        Dim lParts As List(Of String) = SplitText(txTextToSend.Text, bUnicode)
        If lParts.Count > valid.SMSRequest Then
            Utils.ShowExclamation(My.Resources.Messages.Not_send_SMS_exceded_when_enumerate)
            Return
        End If
        If CountSMS(txTextToSend.Text, bUnicode, 0) * caSendTo.Count > TorsaNix.Utils.GetCredit Then
            Utils.ShowExclamation(My.Resources.Messages.Not_enough_credit)
            Return
        End If
        If MsgBox(My.Resources.Messages.Sure_send_SMSs, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then Return
        If chkSaveUnknownContact.Checked Then AddUnknownContacts(caSendTo, caBook)

        Dim lSms As New List(Of SmsInfo)
        For Each strPart As String In lParts
            lSms.Add(New SmsInfo(txRemiteToSend.Text, caSendTo, strPart, iMinutes, caSendTo.Count, Nothing, bUnicode))
            dlgAddSmsToLV(lSms(lSms.Count - 1))
        Next
        StartSending(lSms)
    End Sub

    ''' <summary>
    ''' Sends the SMS on prExecution; the new worker waits for the one before, so the queue goes out in order.
    ''' </summary>
    Private Sub StartSending(ByVal lSms As List(Of SmsInfo))
        Dim thBefore As Threading.Thread = prExecution
        prExecution = New Threading.Thread(Sub() SendSMSs(thBefore, lSms)) With {.IsBackground = True}
        prExecution.Start()
    End Sub

    ''' <summary>
    ''' Runs on prExecution: sends each SMS (one recipient with sms_send, several with sms_sendBulk), then puts its
    ''' state in its row and redraws the credit through the delegates.
    ''' </summary>
    Private Sub SendSMSs(ByVal thBefore As Threading.Thread, ByVal lSms As List(Of SmsInfo))
        If thBefore IsNot Nothing Then thBefore.Join()
        Try
            For Each sms As SmsInfo In lSms
                Me.Invoke(dlgChangeDataSms, sms, My.Resources.Messages.Waiting)
                Dim strNumbers As String = sms.caDestinatarios.NumbersToString(TorsaNix.Utils.K_strSeparatorDestinatarios).Replace(" ", "")
                Dim strStatus As String = My.Resources.Messages.Sent
                Dim oBulk As New sms_sendBulk
                Try
                    If sms.iDestinatarios = 1 Then
                        Call New sms_send().Execute(sms.strRemite, strNumbers, sms.strText, Utils.GetMyIp, sms.iMinutes, False, sms.bUnicode)
                    Else
                        oBulk.Execute(sms.strRemite, strNumbers, sms.iDestinatarios, sms.strText, Utils.GetMyIp, sms.iMinutes, False, sms.bUnicode)
                    End If
                    sms.eState = StatusSMSToSend.Sent
                Catch ex As Exception
                    ' A bulk send that reached some numbers is sent, though not to all.
                    Dim bSome As Boolean = Val(oBulk.Enviados & "") > 0
                    sms.eState = IIf(bSome, StatusSMSToSend.Sent, StatusSMSToSend.Err)
                    strStatus = IIf(bSome, My.Resources.Messages.SMS_send_but_not_to_all, My.Resources.Messages.Err) & " " & ex.Message.Replace(vbCrLf, " ")
                End Try
                Me.Invoke(dlgChangeDataSms, sms, strStatus)
                Me.Invoke(dlgPutCredito, TorsaNix.Utils.GetCredit)
            Next
        Catch ex As InvalidOperationException
            ' The window was closed while sending.
        End Try
    End Sub

#End Region

#Region "Cola de envio"

    Private Sub AddSmsAtLv(ByVal sms As SmsInfo)
        Dim lvi As ListViewItem = lvStatusSMSs.Items.Add(sms.dDateTime.AddMinutes(sms.iMinutes).ToString("g"))
        lvi.SubItems.AddRange(New String() {sms.caDestinatarios.ToString, sms.strText, My.Resources.Messages.SMS_pending_to_send})
        lvi.Tag = sms
        lvStatusSMSs.AutoResizeColumns()
    End Sub

    Private Sub ChangeSmsAtLv(ByVal sms As SmsInfo, ByVal strStatus As String)
        Dim lvi As ListViewItem = Utils.SearchByTagItemAtLv(lvStatusSMSs, sms)
        If lvi Is Nothing Then Return
        lvi.SubItems(3).Text = strStatus
        lvi.BackColor = IIf(sms.eState = StatusSMSToSend.Err, Globals.k_ColorError, lvStatusSMSs.BackColor)
        lvStatusSMSs.AutoResizeColumns()
    End Sub

    Private Sub tsmiReintentar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiReintentar.Click
        Dim lSms As New List(Of SmsInfo)
        For Each lvi As ListViewItem In lvStatusSMSs.SelectedItems
            Dim sms As SmsInfo = lvi.Tag
            If sms.eState <> StatusSMSToSend.Err Then Continue For
            sms.eState = StatusSMSToSend.Waiting
            ChangeSmsAtLv(sms, My.Resources.Messages.SMS_pending_to_send)
            lSms.Add(sms)
        Next
        If lSms.Count > 0 Then StartSending(lSms)
    End Sub

    Private Sub tsmiEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiEdit.Click
        If lvStatusSMSs.SelectedItems.Count = 0 Then Return
        Dim sms As SmsInfo = lvStatusSMSs.SelectedItems(0).Tag
        txRemiteToSend.Text = sms.strRemite
        rtxDestinatariosToSend.Text = sms.caDestinatarios.ToString
        chkUnicode.Checked = sms.bUnicode
        txTextToSend.Text = sms.strText
        chkProgramarEnvio.Checked = (sms.iMinutes > 0)
        If sms.iMinutes > 0 Then
            dtpDataRetardado.DateValue = sms.dDateTime.AddMinutes(sms.iMinutes)
            dtpHoraRetardado.Value = sms.dDateTime.AddMinutes(sms.iMinutes)
        End If
        tcMain.SelectedTab = tpEnviarSMS
        tcPageSendSMS.SelectedTab = tpSendSMS
    End Sub

    ''' <summary>
    ''' The Tag of each item says which rows go: -1 all, else the state of the rows.
    ''' </summary>
    Private Sub tsmiBorrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiTodos.Click, tsmiEnviados.Click, tsmiErrores.Click
        For Each lvi As ListViewItem In lvStatusSMSs.Items.Cast(Of ListViewItem).ToList
            If CInt(sender.Tag) = -1 OrElse CType(lvi.Tag, SmsInfo).eState = CInt(sender.Tag) Then lvi.Remove()
        Next
    End Sub

#End Region

End Class
