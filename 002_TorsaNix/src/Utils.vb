Imports System.Xml
Imports System.Text.RegularExpressions

Public Module Utils
   Public Const K_strSeparatorDestinatarios As String = ","


   ''' <summary>
   ''' IsContentGSMValid accepts only characters in this set. Line feed and carriage return are
   ''' appended so that multi-line messages still pass.
   ''' </summary>
   Public Const GSM7Alphabet As String = "@£$¥èéùìòÇØøÅåΔ_ΦΓΛΩΠΨΣΘΞ^{}\[~]| €ÆæßÉ!""#¤%&'()*+,-./0123456789:;<=>?¡ABCDEFGHIJKLMNOPQRSTUVWXYZÄÖÑÜ§¿abcdefghijklmnopqrstuvwxyzäöñüà" & vbLf & vbCr

   ''' <summary>
   ''' Sends a command to the configured SMS endpoint as a form-encoded POST and returns the
   ''' interface-response elements of the XML reply. With two parameters a and b, the body is
   ''' command=NAME&amp;a=1&amp;b=2.
   ''' </summary>
   Friend Function GetXMLRequestPOSTMethod(ByVal strFunctionName As String, ByVal Params As List(Of Parametro)) As Xml.XmlNodeList

       ' The string starts with one extra ampersand and each parameter adds its own, so after
       ' Substring(1) exactly one leading ampersand remains to join the list to the command name.
       Dim strParameters As String = "&"
       For Each oParam As Parametro In Params
           strParameters = strParameters & ("&" & oParam.Condition & "=" & System.Net.WebUtility.UrlEncode(Convert.ToString(oParam.Value)))
       Next
       strParameters = strParameters.Substring(1)

       ' With no parameters, the string is empty after Substring, and VB treats an empty string as
       ' equal to Nothing, so the command is refused before any request is made.
       If strParameters = Nothing Then
           Throw New Exception(My.Translates.Messages.Not_params_to_execute_command)
       End If

       Dim Request As System.Net.WebRequest = System.Net.WebRequest.Create(My.Settings.URL_SMS)
       Dim xmlResponse As System.Net.WebResponse = Nothing
       Try
           Request.Method = "POST"
           Request.ContentType = "application/x-www-form-urlencoded"

           Dim requestWriter As New System.IO.StreamWriter(Request.GetRequestStream)
           requestWriter.Write("command=" + strFunctionName + strParameters)
           requestWriter.Close()

           xmlResponse = Request.GetResponse()
       Catch ex As Exception
           Throw ex
       End Try

       If (xmlResponse Is Nothing) Then
           Throw New Exception(My.Translates.Messages.Not_load_XML)
       End If

       Dim xmlNodes As Xml.XmlNodeList
       Try
           Dim xmlResp As New Xml.XmlDocument
           ' With no resolver, the parser does not fetch DTDs or external entities that the reply
           ' refers to.
           xmlResp.XmlResolver = Nothing
           xmlResp.Load(xmlResponse.GetResponseStream)

           xmlNodes = xmlResp.GetElementsByTagName("interface-response")
           If xmlNodes Is Nothing Then
               Throw New Exception(My.Translates.Messages.Not_load_good_XML)
           Else
               Return xmlNodes
           End If
       Catch ex As System.Xml.XmlException
           Throw New Exception(My.Translates.Messages.Not_load_XML)
       Catch ex As Exception
           Throw ex
       Finally
           ' This also runs on the return path. The node list stays usable because the document
           ' was fully loaded before the response is closed.
           xmlResponse.Close()
       End Try
   End Function

   ''' <summary>
   ''' GET counterpart of GetXMLRequestPOSTMethod. The same parameter string goes into the query as
   ''' ?command=NAME&amp;a=1, and the interface-response root comes back as a navigator, or Nothing
   ''' when the root element differs.
   ''' </summary>
   Friend Function GetXMLNavigator(ByVal strFunctionName As String, ByVal Params As List(Of Parametro)) As Xml.XPath.XPathNavigator

       Dim strParameters As String = "&"
       For Each oParam As Parametro In Params
           strParameters = strParameters & ("&" & oParam.Condition & "=" & System.Net.WebUtility.UrlEncode(Convert.ToString(oParam.Value)))
       Next
       strParameters = strParameters.Substring(1)

       If strParameters = Nothing Then
           Throw New Exception(My.Translates.Messages.Not_params_to_execute_command)
       End If

       Dim xmlNavigator As Xml.XPath.XPathNavigator
       Try
           Using respReader As Xml.XmlReader = Xml.XmlReader.Create(My.Settings.URL_SMS + "?command=" + strFunctionName + strParameters)
               ' XPathDocument reads the whole reply in its constructor, so the navigator stays
               ' valid after the reader is disposed.
               Dim xmlResp As New Xml.XPath.XPathDocument(respReader)
               xmlNavigator = xmlResp.CreateNavigator.SelectSingleNode("interface-response")
           End Using
       Catch ex As System.Xml.XmlException
           Throw New Exception(My.Translates.Messages.Not_load_good_XML)
       Catch ex As Exception
           Throw ex
       End Try
       Return xmlNavigator
   End Function

   ''' <summary>
   ''' Depth-first search for the first node named strBusca, descending into the children of nodes
   ''' that don't match. Returns its InnerText, or the node itself when bReturnValue is False. A
   ''' match with empty text still ends the search, because an empty string is not Nothing.
   ''' </summary>
   Friend Function GetNodeInList(ByVal strBusca As String, ByVal xmlNodos As XmlNodeList, Optional ByVal bReturnValue As Boolean = True) As Object
       Dim objReturn As Object = Nothing
       For Each Nodo As XmlNode In xmlNodos
           Try
               If Nodo.Name = strBusca Then
                   If bReturnValue Then
                       objReturn = Nodo.InnerText
                   Else
                       objReturn = Nodo
                   End If
               ElseIf Nodo.ChildNodes IsNot Nothing AndAlso Nodo.ChildNodes.Count > 0 Then
                   objReturn = GetNodeInList(strBusca, Nodo.ChildNodes, bReturnValue)
               End If

               If objReturn IsNot Nothing Then
                   Return objReturn
               End If
           Catch ex As Exception
               ' An error on any node ends the whole search with Nothing; the node is not just
               ' skipped.
               Return Nothing
           End Try
       Next
       Return Nothing
   End Function

   ''' <summary>
   ''' Cuts the credit text at its first dot before converting, so 125.75 becomes 125. Any failure
   ''' in the request or the conversion yields 0.
   ''' </summary>
   Public Function GetCredit() As Int32
       Dim oCredit As New sms_getCredit
       Try
           oCredit.Execute()
           If oCredit.SmsCredit.IndexOf(".") > -1 Then
               Return SafeCInt(oCredit.SmsCredit.Substring(0, oCredit.SmsCredit.IndexOf(".")))
           Else
               Return SafeCInt(oCredit.SmsCredit)
           End If
       Catch ex As Exception
           Return 0
       End Try
   End Function

   ''' <summary>
   ''' Any exception from CInt maps to 0, so a real zero cannot be told apart from unparseable
   ''' input. CInt rounds fractions rather than truncating them.
   ''' </summary>
   Public Function SafeCInt(ByVal o As Object) As Int32
       Try
           Return CInt(o)
       Catch ex As Exception
           Return 0
       End Try
   End Function

   ''' <summary>
   ''' Accepts an optional plus sign, optional repeats of 34, and nine digits starting with 6 or 7.
   ''' The pattern is anchored only at the end, so Split is used to check that nothing precedes the
   ''' match: for abc612345678 the first piece is abc.
   ''' </summary>
   Public Function IsTfnoNumberCorrect(ByVal strText As String) As Boolean
       Dim rgx As New Regex("(?<symbol>\+?)(?<cc>34)*(?<number>[67]\d{8})$", RegexOptions.ExplicitCapture)

       Dim strResult() As String = rgx.Split(strText)
       ' An empty first piece means the match began at the start of the text. The length cap lets
       ' +34612345678 (12 characters) through but rejects 3434612345678 (13 characters).
       If strResult(0) = Nothing And strText.Length < 13 Then
           Return True
       Else
           Return False
       End If
   End Function

   ''' <summary>
   ''' Two Nothing values are equal and a single Nothing is not; otherwise both Element and
   ''' ValueToFind must match.
   ''' </summary>
   Public Function EqualsFilterXML(ByVal x As FilterXML, ByVal y As FilterXML) As Boolean
       If x Is Nothing Then
           Return y Is Nothing
       End If
       If y Is Nothing Then
           Return False
       End If
       If x.Element <> y.Element OrElse x.ValueToFind <> y.ValueToFind Then
           Return False
       End If
       Return True
   End Function

   ''' <summary>
   ''' Converts the file that supply us for upload into Base64.
   ''' </summary>
   ''' <param name="strPathFile">
   ''' A String that represents the total path of the file to convert.
   ''' </param>
   ''' <returns>
   ''' A String that contains the file in Base64.
   ''' </returns>
   Friend Function GetEncodedFile(ByVal strPathFile As String) As String
       Using srFile As System.IO.StreamReader = System.IO.File.OpenText(strPathFile)
           System.Console.Write(srFile)
       End Using
       Dim byFile() As Byte = System.IO.File.ReadAllBytes(strPathFile)
       Return Convert.ToBase64String(byFile)
   End Function

   ''' <summary>
   ''' Obtiene el estado del envio (puede estar programado, enviado,...) a partir del token introducido.
   ''' </summary>
   Friend Function GetStatusDescription(ByVal strErr As String) As String
       ' Lookup order: exact key in ErrorsAPI, then the two prefix families, then exact key in
       ' Messages, and finally the raw code itself.
       If strErr = Nothing Then
           Return Nothing
       End If

       Dim strErrorDescription As String = My.Translates.ErrorsAPI.ErrorsAPI.ResourceManager.GetString(strErr)
       If strErrorDescription = Nothing Then
           ' The phone prefix contains ERROR_SEND_SMS_, so it must be tested first.
           ' ERROR_SEND_SMS_PARAM_PHONE_3 then yields the phone message followed by (3), not the
           ' generic message with (PARAM_PHONE_3).
           If strErr.Contains("ERROR_SEND_SMS_PARAM_PHONE_") Then
               strErrorDescription = My.Translates.ErrorsAPI.ErrorsAPI.ERROR_SEND_SMS_PARAM_PHONE_ + " (" + strErr.Replace("ERROR_SEND_SMS_PARAM_PHONE_", Nothing) + ")"

           ElseIf strErr.Contains("ERROR_SEND_SMS_") Then
               strErrorDescription = My.Translates.ErrorsAPI.ErrorsAPI.ERROR_SEND_SMS_ + " (" + strErr.Replace("ERROR_SEND_SMS_", Nothing) + ")"

           Else
               strErrorDescription = My.Translates.Messages.ResourceManager.GetString(strErr)

               If strErrorDescription = Nothing Then
                   strErrorDescription = strErr
               Else
                   Return strErrorDescription
               End If
           End If
       End If
       Return strErrorDescription
   End Function

   ''' <summary>
   ''' Unescapes doubled backslashes first, then escaped single and double quotes, so It\'s becomes
   ''' It's.
   ''' </summary>
   Public Function ReplacePhpChars(ByVal str As String) As String
       If str = Nothing Then Return str
       Return (str.Replace("\\", "\").Replace("\'", "'").Replace("\""", """"))
   End Function

   ''' <summary>
   ''' For non-Unicode text, each occurrence of every listed double character adds one, so a€b with
   ''' € listed counts 4. CType keeps only the first character of each list entry.
   ''' </summary>
   Public Function GetTextLengthPHP(ByVal str As String, ByVal bIsUnicode As Boolean, ByVal lDoubleChars As List(Of String)) As Integer
       Dim iLength As Integer = str.Length
       'hay letras dobles. Sumamos 1 por cada letra doble encontrada en el texto
       If iLength > 0 AndAlso Not bIsUnicode AndAlso lDoubleChars IsNot Nothing Then
           Dim strAux As String
           For Each strAux In lDoubleChars
               iLength += CountCharacters(str, CType(strAux, Char))
           Next
       End If
       Return iLength
   End Function
   ''' <summary>
   ''' Returns False if any character is outside GSM7Alphabet, True if all fit but a listed double
   ''' character appears, and UseDefault for plain GSM text. Each distinct character is checked only
   ''' once.
   ''' </summary>
   Public Function IsContentGSMValid(ByVal strText As String, ByVal lDoubleChars As List(Of String)) As Microsoft.VisualBasic.TriState
       Dim ch As Char
       For Each ch In GetDistinctValues(strText)
           If GSM7Alphabet.IndexOf(ch) < 0 Then
               Return TriState.False
           End If
       Next
       If lDoubleChars IsNot Nothing Then
           Dim strCar As String
           For Each strCar In lDoubleChars
               If strText.IndexOf(strCar) >= 0 Then
                   Return TriState.True
               End If
           Next
       End If
       'Si llega hasta aquí, no hay letras dobles ni caracteres chungos. Es texto normal.
       Return TriState.UseDefault
   End Function

   ''' <summary>
   ''' Keeps each character once, in first-seen order. Nothing or an empty string gives an empty
   ''' array.
   ''' </summary>
   Private Function GetDistinctValues(ByVal value As String) As Char()
       Dim list As List(Of Char) = New List(Of Char)
       If (value = Nothing) Then
           Return list.ToArray
       End If
       Dim ch As Char
       For Each ch In value.ToCharArray
           If Not list.Contains(ch) Then
               list.Add(ch)
           End If
       Next
       Return list.ToArray
   End Function
   ''' <summary>
   ''' Ordinal comparison with no case or culture folding.
   ''' </summary>
   Public Function CountCharacters(ByVal value As String, ByVal ch As Char) As Integer
       Dim num As Integer = 0
       Dim i As Integer = 0
       Dim length As Integer = value.Length
       Do While i < length
           Dim c As Char = value.Chars(i)
           If c = ch Then
               num += 1
           End If
           i += 1
       Loop
       Return num
   End Function
 End Module
