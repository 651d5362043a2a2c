' SmsGateway: a stand-in of the SMS gateway that TorsaNix talks to, for local runs and tests.
' One address on 127.0.0.1 (System.Net.HttpListener) takes GET with a query string or POST with
' a form body; command= names the call and cuenta/password log in on every call. Each reply is an
' <interface-response>. Accounts, with their address book, lists and sent, scheduled and bulk
' messages, live in memory only.

Public Class Contact
    Public iId As Integer
    Public strName As String
    Public strNumber As String
End Class

Public Class DistList
    Public strName As String
    Public liIds As New List(Of Integer)
End Class

Public Class Message
    Public iId As Integer
    Public dDate As Date
    Public dDue As Date
    Public strText As String
    Public strFrom As String
    Public lstrTo As List(Of String)
    Public bBulk As Boolean
    Public bProgrammed As Boolean

    Public ReadOnly Property IsPending As Boolean
        Get
            Return dDue > Now
        End Get
    End Property
End Class

Public Class Account
    Public strPassword As String
    Public iCredit As Integer
    Public strDefaultFrom As String
    Public lBook As New List(Of Contact)
    Public lLists As New List(Of DistList)
    Public lMsgs As New List(Of Message)
    Public dicFiles As New Dictionary(Of String, Byte())
    Public iLastId As Integer
End Class

Public Class Gateway
    Private Const k_iMaxParts As Integer = 6
    Private Const k_strGsmExt As String = "^{}\[~]|€"
    Private Const k_strDateFormat As String = "yyyy-MM-dd HH:mm:ss"

    Private lsnHttp As HttpListener
    Private iPort As Integer
    Public ReadOnly Accounts As New Dictionary(Of String, Account)
    ''' <summary>The newest program version; login answers the update state against it.</summary>
    Public LastVersion As String = "1.0.0.0"

    Public Sub New(ByVal iPortValue As Integer)
        iPort = iPortValue
    End Sub

    Public Function AddAccount(ByVal strUser As String, ByVal strPassword As String, ByVal iCredit As Integer, ByVal strDefaultFrom As String) As Account
        Accounts(strUser) = New Account With {.strPassword = strPassword, .iCredit = iCredit, .strDefaultFrom = strDefaultFrom}
        Return Accounts(strUser)
    End Function

#Region "Listener"
    Public Sub Start()
        lsnHttp = New HttpListener
        lsnHttp.Prefixes.Add("http://127.0.0.1:" & iPort & "/")
        lsnHttp.Start()
        Dim thListen As New Threading.Thread(AddressOf Listen) With {.IsBackground = True}
        thListen.Start()
    End Sub

    Public Sub [Stop]()
        lsnHttp.Close()
    End Sub

    Private Sub Listen()
        Do
            Dim ctx As HttpListenerContext
            Try
                ctx = lsnHttp.GetContext()
            Catch ex As Exception
                Exit Do
            End Try
            Try
                Dim req As HttpListenerRequest = ctx.Request
                Dim strQuery As String = If(req.HttpMethod = "POST", New IO.StreamReader(req.InputStream, Encoding.UTF8).ReadToEnd(),
                                            If(req.RawUrl.Contains("?"), req.RawUrl.Substring(req.RawUrl.IndexOf("?") + 1), ""))
                Dim byResp() As Byte = Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""UTF-8""?>" &
                                                             Answer(HttpUtility.ParseQueryString(strQuery, Encoding.UTF8)).ToString(SaveOptions.DisableFormatting))
                ctx.Response.ContentType = "text/xml; charset=UTF-8"
                ctx.Response.OutputStream.Write(byResp, 0, byResp.Length)
            Catch ex As Exception
                ctx.Response.StatusCode = 500
            Finally
                ctx.Response.Close()
            End Try
        Loop
    End Sub

    Private Function Answer(ByVal p As NameValueCollection) As XElement
        Dim acc As Account = Nothing
        Dim lxOut As New List(Of XElement)
        Dim strErr As String
        If p("cuenta") = Nothing Then
            strErr = "ERROR_LACKS_PARAM_CUENTA"
        ElseIf p("password") = Nothing Then
            strErr = "ERROR_LACKS_PARAM_PASSWORD"
        ElseIf Not Accounts.TryGetValue(p("cuenta"), acc) OrElse acc.strPassword <> p("password") Then
            strErr = "ERROR_FAILED_LOGIN"
            acc = Nothing
        Else
            SyncLock acc
                strErr = Run(p("command"), p, acc, lxOut)
            End SyncLock
        End If

        Dim xResp = <interface-response>
                        <Command><%= p("command") %></Command>
                        <Code><%= If(strErr Is Nothing, "200", "300") %></Code>
                        <CodeText><%= If(strErr Is Nothing, "Command completed successfully", "Command completed with errors") %></CodeText>
                        <ErrCount><%= If(strErr Is Nothing, 0, 1) %></ErrCount>
                        <Done><%= If(strErr Is Nothing, "True", "False") %></Done>
                    </interface-response>
        If acc IsNot Nothing Then xResp.Add(<smsCredit><%= acc.iCredit %></smsCredit>)
        If strErr IsNot Nothing Then xResp.Add(<errors><%= strErr %></errors>)
        xResp.Add(lxOut)
        Return xResp
    End Function
#End Region

#Region "Calls"
    ''' <summary>Does the work of one call; returns the error code, or Nothing when it went well.</summary>
    Private Function Run(ByVal strCommand As String, ByVal p As NameValueCollection, ByVal acc As Account, ByVal lxOut As List(Of XElement)) As String
        Select Case strCommand
            Case "sms_Login"
                lxOut.Add(<defaultFrom><%= acc.strDefaultFrom %></defaultFrom>)
                lxOut.Add(<version>
                              <last><%= LastVersion %></last>
                              <update><%= UpdateState(p("version")) %></update>
                              <notes_encoding>UTF-8</notes_encoding>
                              <url><%= "http://127.0.0.1:" & iPort & "/descargas/" %></url>
                          </version>)
                If p("extendida") = "s" Then
                    lxOut.Add(<extendida>
                                  <max_caracteres_sms_gsm>160</max_caracteres_sms_gsm>
                                  <max_caracteres_sms_utf>70</max_caracteres_sms_utf>
                                  <max_caracteres_total_gsm><%= k_iMaxParts * 153 %></max_caracteres_total_gsm>
                                  <max_caracteres_total_utf><%= k_iMaxParts * 67 %></max_caracteres_total_utf>
                                  <max_sms_por_mensaje><%= k_iMaxParts %></max_sms_por_mensaje>
                                  <gsm7_e_chars><%= String.Join(",", k_strGsmExt.Select(Function(ch) CStr(ch))) %></gsm7_e_chars>
                              </extendida>)
                End If
            Case "sms_getCredit"
            Case "sms_send"
                Return Send(acc, p, HttpUtility.UrlDecode(p("sms")), New List(Of String) From {p("sms_to")}, False, lxOut)
            Case "sms_sendBulk"
                Dim lstrTo As New List(Of String)
                While p("sms_to[" & lstrTo.Count & "]") IsNot Nothing
                    lstrTo.Add(p("sms_to[" & lstrTo.Count & "]"))
                End While
                If p("sms_n_msgs") = Nothing Then Return "ERROR_LACKS_PARAM_SMS_N_MSGS"
                If Val(p("sms_n_msgs")) <> lstrTo.Count Then Return "ERROR_PARAM_SMSNMSGS_"
                Return Send(acc, p, HttpUtility.UrlDecode(p("sms")), lstrTo, True, lxOut)
            Case "sms_sendFilePush"
                If p("file") = Nothing Then Return "ERROR_LACKS_PARAM_FILE"
                If p("nameFile") = Nothing Then Return "ERROR_LACKS_PARAM_NAMEFILE"
                Try
                    acc.dicFiles(p("nameFile")) = Convert.FromBase64String(p("file"))
                Catch ex As FormatException
                    Return "ERROR_SAVING_FILE"
                End Try
                Return Send(acc, p, HttpUtility.UrlDecode(p("text")), New List(Of String) From {p("sms_to")}, False, lxOut)
            Case "sms_getFolderContent"
                If p("folder") IsNot Nothing AndAlso p("folder") <> "ENVIO" Then Return "ERROR_FOLDER_EMPTY"
                ' state=N asks for the messages still waiting; otherwise the sent ones, and the waiting
                ' ones too with programmed=True.
                Dim lMsgs = acc.lMsgs.Where(Function(m) If(p("state") IsNot Nothing, m.IsPending,
                                                            Not m.IsPending OrElse String.Equals(p("programmed"), "True", StringComparison.OrdinalIgnoreCase)))
                Messages(acc, lMsgs, p, False, lxOut)
            Case "sms_getProgrammed"
                Messages(acc, acc.lMsgs.Where(Function(m) m.bProgrammed AndAlso (m.IsPending OrElse p("state") <> "N")), p, True, lxOut)
            Case "sms_getMassiveSMS"
                Messages(acc, acc.lMsgs.Where(Function(m) m.bBulk), p, False, lxOut)
            Case "sms_getAddressBook"
                lxOut.Add(<nAddresses><%= acc.lBook.Count %></nAddresses>)
                lxOut.Add(<addresses><%= From c In Page(acc.lBook, p, lxOut) Select <address><id><%= c.iId %></id><name><%= c.strName %></name><number><%= c.strNumber %></number></address> %></addresses>)
                lxOut.Add(<nListas><%= acc.lLists.Count %></nListas>)
                lxOut.Add(<listas><%= String.Join(",", acc.lLists.Select(Function(l) l.strName)) %></listas>)
                If acc.lBook.Count = 0 Then Return "ERROR_AGENDA_VACIA"
            Case "sms_updateAddressBook"
                Dim i As Integer = 0
                While p("add[" & i & "][number]") IsNot Nothing
                    If p("add[" & i & "][number]") = Nothing Then Return "ERROR_LACKS_PARAM_DESTINO"
                    acc.iLastId += 1
                    acc.lBook.Add(New Contact With {.iId = acc.iLastId, .strName = p("add[" & i & "][name]"), .strNumber = p("add[" & i & "][number]")})
                    i += 1
                End While
                For Each strAction As String In {"update", "delete"}
                    i = 0
                    While p(strAction & "[" & i & "][id]") IsNot Nothing
                        Dim strId As String = p(strAction & "[" & i & "][id]")
                        Dim cFound As Contact = acc.lBook.FirstOrDefault(Function(c) CStr(c.iId) = strId)
                        If cFound Is Nothing Then Return "ERROR_LACKS_PARAM_IDS"
                        If strAction = "delete" Then
                            acc.lBook.Remove(cFound)
                        Else
                            cFound.strName = p("update[" & i & "][name]")
                            cFound.strNumber = p("update[" & i & "][number]")
                        End If
                        i += 1
                    End While
                Next
            Case "sms_getLists"
                lxOut.Add(<nListas><%= acc.lLists.Count %></nListas>)
                lxOut.Add(<lists><%= From l In Page(acc.lLists, p, lxOut) Let lcMembers = acc.lBook.Where(Function(c) l.liIds.Contains(c.iId)).ToList()
                                     Select <list><name><%= l.strName %></name><nRcpts><%= lcMembers.Count %></nRcpts>
                                                <rcpts><%= From c In lcMembers Select <rcpt><id><%= c.iId %></id><name><%= c.strName %></name><number><%= c.strNumber %></number></rcpt> %></rcpts>
                                            </list> %></lists>)
            Case "sms_addList"
                If p("newList") = Nothing Then Return "ERROR_LACKS_PARAM_NUEVA_LISTA"
                If FindList(acc, p("newList")) IsNot Nothing Then Return "ERROR_SMS_EXISTS_LIST"
                acc.lLists.Add(New DistList With {.strName = p("newList")})
            Case "sms_delList"
                If p("list") = Nothing Then Return "ERROR_LACKS_PARAM_LIST"
                If FindList(acc, p("list")) Is Nothing Then Return "ERROR_SMS_LIST_NOT_ACCOUNT"
                acc.lLists.Remove(FindList(acc, p("list")))
            Case "sms_modifyNameList"
                If p("newNameList") = Nothing Then Return "ERROR_LACKS_PARAM_NEWNAMELIST"
                If p("oldNameList") = Nothing Then Return "ERROR_LACKS_PARAM_OLDNAMELIST"
                If FindList(acc, p("oldNameList")) Is Nothing Then Return "ERROR_SMS_LIST_NOT_ACCOUNT"
                If p("newNameList") <> p("oldNameList") AndAlso FindList(acc, p("newNameList")) IsNot Nothing Then Return "ERROR_SMS_EXISTS_LIST"
                FindList(acc, p("oldNameList")).strName = p("newNameList")
            Case "sms_updateLists"
                If p("lista") = Nothing Then Return "ERROR_LACKS_PARAM_LISTA"
                If FindList(acc, p("lista")) Is Nothing Then Return "ERROR_SMS_LIST_NOT_ACCOUNT"
                Dim liIds As List(Of Integer) = (From strId In (p("ids") & "").Split(","c) Where strId.Trim <> "" Select CInt(Val(strId))).ToList()
                If liIds.Any(Function(iId) Not acc.lBook.Any(Function(c) c.iId = iId)) Then Return "ERROR_LACKS_PARAM_IDS"
                FindList(acc, p("lista")).liIds = liIds
            Case "sms_changeFrom"
                If p("remite") = Nothing Then Return "ERROR_LACKS_PARAM_REMITE"
                acc.strDefaultFrom = p("remite")
            Case "sms_changePassword"
                If p("newPassword") = Nothing Then Return "ERROR_LACKS_PARAM_NEWPASSWORD"
                acc.strPassword = p("newPassword")
            Case Else
                Return "ERROR_SEND_SMS_PARAMS_NULL"
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Sends, or schedules with programar minutes, one text to every valid number: the credit falls
    ''' by its SMS parts times those numbers. A bad number is reported and left out.
    ''' </summary>
    Private Function Send(ByVal acc As Account, ByVal p As NameValueCollection, ByVal strText As String, ByVal lstrTo As List(Of String), ByVal bBulk As Boolean, ByVal lxOut As List(Of XElement)) As String
        If strText = Nothing Then Return "ERROR_SEND_SMS_PARAM_TEXT_EMPTY"
        If lstrTo.Count = 0 OrElse lstrTo(0) = Nothing Then Return "ERROR_LACKS_PARAM_SMS_TO"
        Dim iParts As Integer = Parts(strText, p("unicode") = "s")
        If iParts > k_iMaxParts Then Return "ERROR_SEND_SMS_PARAM_MSG_INCORRECT"
        Dim lstrOk As List(Of String) = lstrTo.Select(Function(s) s.Replace(" ", "")).Where(Function(s) Regex.IsMatch(s, "^\+?\d{9,15}$")).ToList()
        If iParts * lstrOk.Count > acc.iCredit Then Return "ERROR_SMS_CREDIT_NOT_ENOUGH"
        If lstrOk.Count > 0 Then
            acc.iCredit -= iParts * lstrOk.Count
            acc.iLastId += 1
            acc.lMsgs.Add(New Message With {.iId = acc.iLastId, .dDate = Now, .dDue = Now.AddMinutes(Val(p("programar"))), .strText = strText,
                                            .strFrom = If(p("remite") = Nothing, acc.strDefaultFrom, p("remite")), .lstrTo = lstrOk, .bBulk = bBulk,
                                            .bProgrammed = Val(p("programar")) > 0})
        End If
        If bBulk Then lxOut.Add(<enviados><%= lstrOk.Count %></enviados>)
        If lstrOk.Count < lstrTo.Count Then Return "ERROR_SEND_SMS_PARAM_PHONE_" & lstrTo.First(Function(s) Not lstrOk.Contains(s.Replace(" ", "")))
        Return Nothing
    End Function

    Private Shared Function Parts(ByVal strText As String, ByVal bUnicode As Boolean) As Integer
        If bUnicode Then Return If(strText.Length <= 70, 1, CInt(Math.Ceiling(strText.Length / 67)))
        Dim iLength As Integer = strText.Length + strText.Count(Function(ch) k_strGsmExt.Contains(ch))
        Return If(iLength <= 160, 1, CInt(Math.Ceiling(iLength / 153)))
    End Function

    ''' <summary>Adds nMsgs and one page of the messages, oldest first (the date order the program keeps); scheduled ones answer date_send.</summary>
    Private Sub Messages(ByVal acc As Account, ByVal eMsgs As IEnumerable(Of Message), ByVal p As NameValueCollection, ByVal bDateSend As Boolean, ByVal lxOut As List(Of XElement))
        Dim lMsgs As List(Of Message) = eMsgs.OrderBy(Function(m) m.iId).ToList()
        lxOut.Add(<nMsgs><%= lMsgs.Count %></nMsgs>)
        Dim xMsgs = <msgs/>
        For Each m As Message In Page(lMsgs, p, lxOut)
            Dim xMsg = <msg><id><%= m.iId %></id><date><%= m.dDate.ToString(k_strDateFormat) %></date>
                           <text><%= m.strText.Replace("\", "\\").Replace("'", "\'").Replace("""", "\""") %></text>
                           <from><%= m.strFrom %></from></msg>
            Dim strDue As String = m.dDue.ToString(k_strDateFormat)
            xMsg.Add(If(bDateSend, <date_send><%= strDue %></date_send>, If(m.IsPending, <status s="PROGRAMMED">PR <%= strDue %></status>, <status s="SENT"/>)))
            For Each strNumber As String In m.lstrTo
                Dim cFound As Contact = acc.lBook.FirstOrDefault(Function(c) c.strNumber.Replace(" ", "") = strNumber)
                xMsg.Add(<rcpt><name><%= If(cFound Is Nothing, strNumber, cFound.strName) %></name><number><%= strNumber %></number></rcpt>)
            Next
            xMsgs.Add(xMsg)
        Next
        lxOut.Add(xMsgs)
    End Sub

    ''' <summary>The part of lAll that start, show and end ask for (all when absent); adds the start, show and end served.</summary>
    Private Shared Function Page(Of T)(ByVal lAll As List(Of T), ByVal p As NameValueCollection, ByVal lxOut As List(Of XElement)) As List(Of T)
        Dim iStart As Integer = Math.Max(0, CInt(Val(p("start"))))
        Dim iEnd As Integer = If(p("end") Is Nothing, lAll.Count - 1, CInt(Val(p("end"))))
        If p("show") IsNot Nothing Then iEnd = Math.Min(iEnd, iStart + CInt(Val(p("show"))) - 1)
        iEnd = Math.Min(iEnd, lAll.Count - 1)
        Dim lPage As List(Of T) = If(iEnd >= iStart, lAll.GetRange(iStart, iEnd - iStart + 1), New List(Of T))
        lxOut.Add(<start><%= iStart %></start>)
        lxOut.Add(<show><%= lPage.Count %></show>)
        lxOut.Add(<end><%= iStart + lPage.Count - 1 %></end>)
        Return lPage
    End Function

    Private Shared Function FindList(ByVal acc As Account, ByVal strName As String) As DistList
        Return acc.lLists.FirstOrDefault(Function(l) l.strName = strName)
    End Function

    Private Function UpdateState(ByVal strVersion As String) As String
        Dim vSent As Version = Nothing
        Dim vLast As New Version(LastVersion)
        If Not Version.TryParse(strVersion, vSent) OrElse vSent.Major < vLast.Major Then Return "MUST"
        Return If(vSent >= vLast, "NOT_REQUIRED", "SHOULD")
    End Function
#End Region
End Class

Module Program
    ''' <summary>Arguments: port, user, password, credit, default sender.</summary>
    Sub Main(ByVal args As String())
        Dim strArgs() As String = {"8765", "demo", "demo", "100", "ZenviTro"}
        Array.Copy(args, strArgs, Math.Min(args.Length, strArgs.Length))
        Dim gw As New Gateway(CInt(strArgs(0)))
        gw.AddAccount(strArgs(1), strArgs(2), CInt(strArgs(3)), strArgs(4))
        gw.Start()
        Console.WriteLine("SmsGateway at http://127.0.0.1:" & strArgs(0) & "/ (account " & strArgs(1) & ", credit " & strArgs(3) & ")")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
