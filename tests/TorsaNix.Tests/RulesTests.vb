''' <summary>The rules the calls rest on: status parsing, sorting, address lookups, number and text checks.</summary>
Public Class RulesTests
    ''' <summary>
    ''' Characters that, in these cases, count twice in a non-Unicode length. "1€ {x}" has six
    ''' characters, and €, { and } add one each, giving 9. They also turn the GSM check from
    ''' UseDefault to True.
    ''' </summary>
    Private Shared ReadOnly lDoubleChars As New List(Of String) From {"^", "{", "}", "\", "[", "~", "]", "|", "€"}

    ''' <summary>
    ''' A PROGRAMMED status yields a message whose {0} is filled with the date as CStr writes it in
    ''' the current culture. The expected strings without {0} pass through String.Format unchanged.
    ''' If() maps a Nothing status to "", so "SENT" may return either Nothing or an empty string.
    ''' </summary>
    <Theory>
    <InlineData("<status s=""SENT""/>", "")>
    <InlineData("<status s=""ERROR""></status>", "Error en el envío del SMS")>
    <InlineData("<status s=""ERROR"">ERROR_SMS_CREDIT_NOT_ENOUGH</status>", "No hay crédito suficiente.")>
    <InlineData("<status s=""ERROR"">ERROR_SEND_SMS_PARAM_PHONE_612</status>", "Número de teléfono incorrecto (612)")>
    <InlineData("<status s=""PROGRAMMED"">PR 2030-01-02 10:30:00</status>", "SMS programado a las 10:30:00 del día {0}")>
    Public Sub StatusIsParsed(strStatusXml As String, strExpected As String)
        ' DateTimeSend is on a different day from the programmed one, so the date in the message
        ' can only come from the status text.
        Dim oSMS As New SMS With {.DateTimeSend = "2029-12-31 09:00:00", .Status = strStatusXml}
        Assert.Equal(String.Format(strExpected, CStr(#1/2/2030#)), If(oSMS.Status, ""))
    End Sub

    ''' <summary>
    ''' Only smsA has SortBy set, so the key is taken from the instance whose CompareTo is called.
    ''' Math.Sign reduces the result to -1, 0 or 1. None is expected to order like DateTime.
    ''' </summary>
    <Theory>
    <InlineData(Globals.eSortType.DateTime, -1)>
    <InlineData(Globals.eSortType.None, -1)>
    <InlineData(Globals.eSortType.From, -1)>
    <InlineData(Globals.eSortType.Text, 1)>
    <InlineData(Globals.eSortType.Destinatario, 1)>
    Public Sub CompareToFollowsSortKey(eSort As Globals.eSortType, iSign As Integer)
        ' Each key points a different way. A's date and sender come first, but its text "zeta" and
        ' its recipient "Bea" come after B's.
        Dim smsA As New SMS With {.DateTimeSend = "2030-01-01 10:00:00", .From = "Ana", .Text = "zeta", .SortBy = eSort}
        smsA.Destinatario.Add(New Address("Bea", "600111223"))
        Dim smsB As New SMS With {.DateTimeSend = "2030-01-02 10:00:00", .From = "Bea", .Text = "alfa"}
        smsB.Destinatario.Add(New Address("Ana", "600111222"))
        Assert.Equal(iSign, Math.Sign(smsA.CompareTo(smsB)))
    End Sub

    <Fact>
    Public Sub ColOfAddressFindsAndJoins()
        ' The first number is stored with spaces. The second entry has its name equal to its
        ' number, which changes how ToString writes it.
        Dim col As New ColOfAddress From {New Address("Ana", "600 111 222"), New Address("600111223", "600111223")}
        ' The lookup strips spaces from the stored number, so the spaced argument on the next line
        ' finds nothing. The stored entry is returned itself, not a copy.
        Assert.Same(col(0), col.GetAddress("600111222"))
        Assert.Null(col.GetAddress("600 111 222"))
        ' ContainNumber and ContainName trim their argument. The name match is case-sensitive, so
        ' "ana" fails.
        Assert.True(col.ContainNumber(" 600111223 "))
        Assert.True(col.ContainName(" Ana "))
        Assert.False(col.ContainName("ana"))
        ' An entry shows as "name (number)", or as the bare number when the two are equal. An
        ' empty collection gives Nothing, not "".
        Assert.Equal("Ana (600 111 222), 600111223", col.ToString)
        Assert.Equal("Ana;600111223", col.NamesToString(";"))
        Assert.Null(New ColOfAddress().ToString)
    End Sub

    ''' <summary>
    ''' These cases accept nine digits starting with 6 or 7, with or without a leading +34. They
    ''' reject a leading 5, eight digits, or any letter.
    ''' </summary>
    <Theory>
    <InlineData("600111222", True)>
    <InlineData("+34600111222", True)>
    <InlineData("712345678", True)>
    <InlineData("500111222", False)>
    <InlineData("60011122", False)>
    <InlineData("x600111222", False)>
    Public Sub PhoneNumberCheck(strNumber As String, bValid As Boolean)
        Assert.Equal(bValid, Utils.IsTfnoNumberCorrect(strNumber))
    End Sub

    ''' <summary>
    ''' CRLF counts as two, so "Hola", CRLF and "Ana" gives 9. With bUnicode each character counts
    ''' once, so "1€ {x}" gives 6. UseDefault means only plain characters, True means doubled
    ''' characters are present, and False means the text is outside the alphabet.
    ''' </summary>
    <Theory>
    <InlineData("Hola", False, 4, TriState.UseDefault)>
    <InlineData("1€ {x}", False, 9, TriState.True)>
    <InlineData("1€ {x}", True, 6, TriState.True)>
    <InlineData("Привет", False, 6, TriState.False)>
    <InlineData("Hola" & vbCrLf & "Ana", False, 9, TriState.UseDefault)>
    Public Sub TextLengthAndAlphabet(strText As String, bUnicode As Boolean, iLength As Integer, eGsm As TriState)
        Assert.Equal(iLength, Utils.GetTextLengthPHP(strText, bUnicode, lDoubleChars))
        Assert.Equal(eGsm, Utils.IsContentGSMValid(strText, lDoubleChars))
    End Sub
End Class
