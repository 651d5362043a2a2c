''' <summary>Starts the gateway stand-in on a free loopback port and points URL_SMS at it.</summary>
Public Class GatewayFixture
    Implements IDisposable
    ''' <summary>
    ''' The fixture is shared by every test in CallsTests, and accounts stay in the gateway's
    ''' dictionary between tests. AddAccount overwrites by user name, so each test uses a user name
    ''' of its own.
    ''' </summary>
    Public ReadOnly gw As SmsGateway.Gateway

    Public Sub New()
        ' Binding to port 0 lets the system pick a free loopback port. The listener is stopped at
        ' once so that the gateway's HttpListener can take that port.
        Dim tcpFree As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        tcpFree.Start()
        Dim iPort As Integer = CType(tcpFree.LocalEndpoint, Net.IPEndPoint).Port
        tcpFree.Stop()
        gw = New SmsGateway.Gateway(iPort)
        gw.Start()
        ' The setting is changed at run time, so the TorsaNix calls made by the tests reach this
        ' gateway on the port just chosen.
        Global.TorsaNix.My.MySettings.Default("URL_SMS") = "http://127.0.0.1:" & iPort & "/"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing the HttpListener makes GetContext throw, which ends the gateway's listen loop.
        gw.Stop()
    End Sub
End Class

''' <summary>Each gateway call through the TorsaNix classes, as a caller uses them.</summary>
Public Class CallsTests
    Implements IClassFixture(Of GatewayFixture)
    Private ReadOnly gw As SmsGateway.Gateway

    Public Sub New(fx As GatewayFixture)
        gw = fx.gw
    End Sub

    ''' <summary>
    ''' Registers an account with password clave, sender Tienda and the given credit, then logs in
    ''' with version 1.0.0.0. It returns the gateway-side Account so that tests can inspect credit,
    ''' book and files directly.
    ''' </summary>
    Private Function Login(strUser As String, Optional iCredit As Integer = 100) As SmsGateway.Account
        Dim acc As SmsGateway.Account = gw.AddAccount(strUser, "clave", iCredit, "Tienda")
        Call New sms_Login().Execute(strUser, "clave", "1.0.0.0")
        Return acc
    End Function

    <Fact>
    Public Sub LoginThenCredit()
        gw.AddAccount("ana", "clave", 50, "Tienda")
        Dim oLogin As New sms_Login
        oLogin.Execute("ana", "clave", "1.0.0.0")
        Assert.Equal("Tienda", oLogin.DefaultFrom)
        Assert.Equal(sms_Login.StateNewUpdate.NotRequired, oLogin.Update)
        ' The expected 160, 6 and € match what the gateway's extendida block of the login answer
        ' carries: max_caracteres_sms_gsm, max_sms_por_mensaje (k_iMaxParts) and gsm7_e_chars.
        Assert.Equal("160", oLogin.CharsSMS)
        Assert.Equal(6, oLogin.SMSRequest)
        Assert.Contains("€", oLogin.DoubleChars)
        Assert.Equal(50, Utils.GetCredit())
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        gw.AddAccount("bea", "clave", 50, "Tienda")
        ' The gateway answers a wrong password with ERROR_FAILED_LOGIN and Code 300, and the test
        ' expects sms_Login to raise it as a plain Exception.
        Dim ex = Assert.Throws(Of Exception)(Sub() Call New sms_Login().Execute("bea", "mala", "1.0.0.0"))
        Assert.Equal(Msg.Validation_not_all_right, ex.Message)
    End Sub

    <Fact>
    Public Sub SendAndBulkLowerCreditAndFillFolders()
        Dim acc = Login("luis", 10)
        ' The book holds the number with spaces; the gateway strips spaces from book numbers when
        ' it matches recipients, so 600111222 is shown as Ana.
        acc.lBook.Add(New SmsGateway.Contact With {.iId = 1, .strName = "Ana", .strNumber = "600 111 222"})
        Call New sms_send().Execute("", "600111222", "Hola Ana", "127.0.0.1")
        Dim oBulk As New sms_sendBulk
        oBulk.Execute("Tienda", "600111223,600111224", 2, "Oferta", "127.0.0.1", bByPostMethod:=True)
        Assert.Equal("2", oBulk.Enviados)
        ' The credit falls from 10 by 3: "Hola Ana" is 1 part to 1 number, and "Oferta" is 1 part
        ' to 2 numbers.
        Assert.Equal(7, Utils.GetCredit())

        Dim oFolder As New sms_getFolderContent
        oFolder.Execute(0, 10, 9)
        ' Both messages were sent with no delay, so neither is pending; the gateway orders them by
        ' id, so the single send comes first.
        Assert.Equal({"Hola Ana", "Oferta"}, oFolder.SMSs.Select(Function(s) s.Text))
        Assert.Equal("Ana (600111222)", oFolder.SMSs(0).Destinatario.ToString)
        ' The gateway answers a sent message with an empty status element carrying s="SENT"; the
        ' test expects no status text from it.
        Assert.Null(oFolder.SMSs(0).Status)
        Dim oMassive As New sms_getMassiveSMS
        oMassive.Execute(0, 10, 9)
        ' Only the bulk message has bBulk set. Its numbers are not in the book, so the number
        ' stands in place of a name.
        Assert.Equal("600111223, 600111224", oMassive.SMSs.Single().Destinatario.ToString)

        ' 200 GSM characters exceed 160, giving Ceiling(200/153) = 2 parts (3 if sent as unicode).
        ' Times 4 valid numbers that is at least 8, which is more than 7, and the credit check
        ' comes before any deduction.
        Dim ex = Assert.Throws(Of Exception)(Sub() oBulk.Execute("", "600111222,600111223,600111224,600111225", 4, New String("a"c, 200), ""))
        Assert.Equal(Msg.SMS_not_send & vbCrLf & Err.ERROR_SMS_CREDIT_NOT_ENOUGH, ex.Message)
        Assert.Equal(7, acc.iCredit)
    End Sub

    <Fact>
    Public Sub ScheduledSendIsProgrammed()
        Login("eva")
        ' The 90 becomes a due time about 90 minutes ahead, so the message is both programmed and
        ' pending.
        Call New sms_send().Execute("", "600111222", "Mañana", "127.0.0.1", 90)
        Dim oProgrammed As New sms_getProgrammed
        oProgrammed.Execute(0, 10, 9)
        Assert.Equal("Mañana", oProgrammed.SMSs.Single().Text)
        Assert.Matches("^Programado: [^<>]+$", oProgrammed.SMSs.Single().Status)
        Dim oFolder As New sms_getFolderContent
        oFolder.Execute(0, 10, 9)
        ' The gateway's date format drops fractions of a second, and the window allows for that
        ' and for clock drift during the test.
        Assert.InRange(CDate(oFolder.SMSs.Single().DateTimeProgrammed), Now.AddMinutes(88), Now.AddMinutes(91))
    End Sub

    <Fact>
    Public Sub RefusedMessageListsGiveTheGatewaysReason()
        Dim acc = Login("rut")
        ' The gateway checks the password on every call, so changing it here makes each later call
        ' fail with ERROR_FAILED_LOGIN.
        acc.strPassword = "otra"
        Dim ex = Assert.Throws(Of Exception)(Sub() Call New sms_getFolderContent().Execute(0, 10, 9))
        Assert.Equal(Msg.Not_folder_content_loaded & vbCrLf & Err.ERROR_FAILED_LOGIN, ex.Message)
        ex = Assert.Throws(Of Exception)(Sub() Call New sms_getProgrammed().Execute(0, 10, 9))
        Assert.Equal(Msg.Not_folder_content_loaded & vbCrLf & Err.ERROR_FAILED_LOGIN, ex.Message)
    End Sub

    <Fact>
    Public Sub AddressBookAddUpdateDelete()
        Login("pia")
        Dim oBook As New sms_getAddressBook
        oBook.Execute()
        ' For an empty book the gateway still answers nAddresses and an empty page but returns
        ' ERROR_AGENDA_VACIA, which is expected in Errx rather than thrown.
        Assert.Equal("ERROR_AGENDA_VACIA", oBook.Errx)
        Assert.Empty(oBook.Addresses)

        Dim oUpdate As New sms_updateAddressBook
        oUpdate.Execute(New Address("Ana", "600111222"), sms_updateAddressBook.ActionOnAddressBook.Add)
        oUpdate.Execute(New Address("Bea", "600111223"), sms_updateAddressBook.ActionOnAddressBook.Add)
        oBook.Execute()
        ' The gateway assigns ids (iLastId), so the book is reloaded before the update and delete,
        ' which find contacts by id.
        Dim adrAna As Address = oBook.Addresses.GetAddress("600111222")
        adrAna.Name = "Ana María"
        oUpdate.Execute(adrAna, sms_updateAddressBook.ActionOnAddressBook.Update)
        oUpdate.Execute(oBook.Addresses.GetAddress("600111223"), sms_updateAddressBook.ActionOnAddressBook.Delete)
        oBook.Execute()
        Assert.Equal(1, oBook.nAddresses)
        Assert.Equal("Ana María (600111222)", oBook.Addresses.ToString)
    End Sub

    <Fact>
    Public Sub ListsAddRenameFillDelete()
        Login("leo")
        Call New sms_updateAddressBook().Execute(New Address("Ana", "600111222"), sms_updateAddressBook.ActionOnAddressBook.Add)
        Dim oBook As New sms_getAddressBook
        oBook.Execute()
        Dim oAdd As New sms_addList
        oAdd.Execute("Clientes")
        ' A second list with the same name gets ERROR_SMS_EXISTS_LIST.
        Assert.Throws(Of Exception)(Sub() oAdd.Execute("Clientes"))
        Call New sms_modifyNameList().Execute("Socios", "Clientes")
        ' The id comes from the book loaded above. sms_updateLists replaces the list's members and
        ' refuses ids that are not in the book.
        Call New sms_updateLists().Execute("Socios", oBook.Addresses(0).Id)

        Dim oLists As New sms_getLists
        oLists.Execute()
        Assert.Equal("Socios", oLists.Lists.Single().Name)
        ' The gateway resolves list members from the book by id when the lists are read.
        Assert.Equal("Ana (600111222)", oLists.Lists.Single().Addresses.ToString)
        Call New sms_delList().Execute("Socios")
        oLists.Execute()
        Assert.Empty(oLists.Lists)
    End Sub

    <Fact>
    Public Sub ChangeFromIsTheNewDefault()
        Dim acc = Login("max")
        Call New sms_changeFrom().Execute("Bazar")
        Assert.Equal("Bazar", acc.strDefaultFrom)
    End Sub

    <Fact>
    Public Sub ChangePasswordNeedsTheCurrentOne()
        Dim acc = Login("sol")
        Dim oPassword As New sms_changePassword
        Dim ex = Assert.Throws(Of Exception)(Sub() oPassword.Execute("mala", "nueva"))
        Assert.Equal(Msg.Distinct_actual_password, ex.Message)
        ' The gateway account still holds clave after the refused change.
        Assert.Equal("clave", acc.strPassword)

        oPassword.Execute("clave", "nueva")
        Assert.Throws(Of Exception)(Sub() Call New sms_Login().Execute("sol", "clave", "1.0.0.0"))
        Call New sms_Login().Execute("sol", "nueva", "1.0.0.0")
    End Sub

    <Fact>
    Public Sub FilePushByPost()
        Dim acc = Login("teo")
        Dim strPath As String = IO.Path.GetTempFileName()
        ' The byte 250 checks that non-ASCII binary data survives the base64 file parameter
        ' unchanged.
        IO.File.WriteAllBytes(strPath, {1, 2, 3, 250})
        Call New sms_sendFilePush().Execute("", "600111222", "Foto", strPath, "foto.jpg", "127.0.0.1", False)
        Assert.Equal(New Byte() {1, 2, 3, 250}, acc.dicFiles("foto.jpg"))
        ' "Foto" is 1 part to 1 number, so the credit drops from 100 to 99.
        Assert.Equal(99, acc.iCredit)
        IO.File.Delete(strPath)
    End Sub
End Class
