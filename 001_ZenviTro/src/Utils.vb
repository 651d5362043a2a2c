' Shared helpers for the application's forms. They cover per-account settings in the current
' user's registry, a character scramble keyed on the signed-in user's name, localized dates and
' message boxes, clearing form controls, XML and spreadsheet lookups, and starting COM automation
' servers. Registry data sits under k_Registry. The parent key holds LastLogin and WhoAutoConnect,
' and each account has a subkey named Encripta(account name) that holds its password, language and
' option values. Account names are scrambled on write and subkey names are unscrambled on read, so
' every registry routine depends on strCryptKey being the same user name.
Imports Microsoft.Win32
Imports TorsaNix
Imports System.Xml
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Text

Module Utils

  ''' <summary>
  ''' Root key under HKEY_CURRENT_USER. It holds the LastLogin and WhoAutoConnect values plus one
  ''' subkey per account.
  ''' </summary>
  Public Const k_Registry As String = "SOFTWARE\SytaTro\SMS"

#Region "Atributos privados"
  ''' <summary>
  ''' Seed for GeneraLlave, taken from the signed-in user's name. Scrambled values read back as
  ''' intended only while the same user name is in effect, and a name of one character or fewer
  ''' disables scrambling entirely.
  ''' </summary>
  Private strCryptKey As String = My.User.Name
#End Region

#Region "Propiedades"

  ''' <summary>
  ''' Index 0 is empty so that Date.Month (1 to 12) can index the array directly. Any UI language
  ''' other than "gl" or "es" throws, and TranslateDate passes that exception on to its caller.
  ''' </summary>
  Public ReadOnly Property GalicianMonths() As String()
    Get
      Select Case My.Application.UICulture.TwoLetterISOLanguageName
        Case "gl"
          Return New String() {"", "xaneiro", "febreiro", "marzo", "abril", "maio", "xuño", "xullo", "agosto", "setembro", "outubro", "novembro", "decembro"}

        Case "es"
          Return New String() {"", "enero", "febrero", "marzo", "abril", "mayo", "junio", "julio", "agosto", "septiembre", "octubre", "noviembre", "diciembre"}

        Case Else
          Throw New System.Exception("Translate months to language not implemented.")
      End Select
    End Get
  End Property

  ''' <summary>
  ''' Ordered from Sunday so that the DayOfWeek enum value (Sunday = 0) is the array index.
  ''' </summary>
  Public ReadOnly Property GalicianDaysWeek() As String()
    Get
      Select Case My.Application.UICulture.TwoLetterISOLanguageName
        Case "gl"
          Return New String() {"domingo", "luns", "martes", "mércores", "xoves", "venres", "sábado"}

        Case "es"
          Return New String() {"domingo", "lunes", "martes", "miércoles", "jueves", "viernes", "sábado"}

        Case Else
          Throw New System.Exception("Translate week days to language not implemented.")
      End Select
    End Get
  End Property

#End Region

#Region "Registry"
  ''' <summary>
  ''' Returns the scrambled name stored by UpdateLoginRegistry, not a plain user name. If the root
  ''' key is missing, key is Nothing, GetValue throws, and the catch returns Nothing.
  ''' </summary>
  Friend Function WhoAutoConnect() As String
    Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey(k_Registry, False)
    Try
      Return CType(key.GetValue("WhoAutoConnect"), String)

    Catch ex As Exception
      Return Nothing

    Finally
      If key IsNot Nothing Then
        key.Close()
      End If
    End Try
  End Function

  ''' <summary>
  ''' Like WhoAutoConnect, this returns the scrambled form of the name, or Nothing when the key or
  ''' value is absent.
  ''' </summary>
  Friend Function WhoWasLastLogin() As String

    Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey(k_Registry, False)
    Try
      Return CType(key.GetValue("LastLogin"), String)

    Catch ex As Exception
      Return Nothing

    Finally
      If key IsNot Nothing Then
        key.Close()
      End If
    End Try
  End Function

  ''' <summary>
  ''' Lists account names by unscrambling each subkey name under the root. Accounts whose Hide value
  ''' is True are skipped; a missing Hide value converts to False, so the account is listed. Any
  ''' exception, such as the root key not existing, is swallowed and whatever was collected so far
  ''' is returned.
  ''' </summary>
  Friend Function ReadUsersRegistry() As List(Of String)
    Dim liRes As New List(Of String)
    Dim key As RegistryKey = Nothing

    Try
      Dim keyUser As RegistryKey
      key = Registry.CurrentUser.OpenSubKey(k_Registry, False)
      For Each strSubKey As String In key.GetSubKeyNames
        keyUser = key.OpenSubKey(strSubKey)
        If keyUser IsNot Nothing Then
          If Not CBool(keyUser.GetValue("Hide")) Then
            liRes.Add(Utils.Desencripta(strSubKey))
          End If
          keyUser.Close()
        End If
      Next


    Catch ex As Exception

    Finally
      If key IsNot Nothing Then
        key.Close()
      End If
    End Try

    Return liRes
  End Function

  ''' <summary>
  ''' Standar read from registry
  ''' </summary>
  ''' <param name="strName"><see cref="System.String"/></param>
  ''' <param name="strPwd"><see cref="System.String"/> ByRef</param>
  Friend Sub ReadLoginRegistry(ByVal strName As String, ByRef strPwd As String, ByRef strLanguage As String, ByRef bAutoVerifyNewVersion As Boolean)
    Dim keySub As RegistryKey = Nothing
    Try

      ' The account subkey is located by scrambling strName, which matches the naming used by
      ' UpdateLoginRegistry. If the subkey is missing, the ByRef outputs keep the values the
      ' caller passed in.
      keySub = Registry.CurrentUser.OpenSubKey(UTILS.k_Registry & "\" & UTILS.Encripta(strName), False)
      If keySub Is Nothing Then Exit Sub

      strPwd = UTILS.Desencripta(CStr(keySub.GetValue("Password")))
      strLanguage = CStr(keySub.GetValue("Language"))
      bAutoVerifyNewVersion = CBool(keySub.GetValue("AutoVerifyNewVersion"))

    Catch ex As Exception
      ' On failure only the password and language are reset; bAutoVerifyNewVersion keeps whatever
      ' value it had.
      strPwd = Nothing
      strLanguage = Nothing

    Finally
      If keySub IsNot Nothing Then
        keySub.Close()
      End If
    End Try
  End Sub

  ''' <summary>
  ''' Writes to the parent key first (auto-connect owner and last login), then to the account's own
  ''' subkey. Each key is created with read/write access when it does not yet exist. Omitted
  ''' arguments store an empty password and language and False flags, overwriting earlier values.
  ''' </summary>
  Friend Sub UpdateLoginRegistry(ByVal strUser As String, Optional ByVal strPwd As String = "", Optional ByVal bAutoConnect As Boolean = False, Optional ByVal strLanguage As String = "", Optional ByVal bAutoVerifyNewVersion As Boolean = False, Optional ByVal bHide As Boolean = False)

    Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey(k_Registry, True)

    If key Is Nothing Then key = Registry.CurrentUser.CreateSubKey(k_Registry, RegistryKeyPermissionCheck.ReadWriteSubTree)

    If bAutoConnect Then
      key.SetValue("WhoAutoConnect", Encripta(strUser))
    Else
      ' Clearing only happens when the stored owner is this user, so turning auto-connect off for
      ' one account never removes another account's setting.
      If UTILS.WhoAutoConnect() = Encripta(strUser) Then key.SetValue("WhoAutoConnect", "")
    End If
    key.SetValue("LastLogin", Encripta(strUser))
    key.Close()

    key = Registry.CurrentUser.OpenSubKey(UTILS.k_Registry & "\" & UTILS.Encripta(strUser), True)
    If key Is Nothing Then key = Registry.CurrentUser.CreateSubKey(UTILS.k_Registry & "\" & UTILS.Encripta(strUser), RegistryKeyPermissionCheck.ReadWriteSubTree)

    ' Encripta returns "" for an empty password, so the default argument stores an empty string.
    key.SetValue("Password", Encripta(strPwd))
    key.SetValue("Language", strLanguage)
    key.SetValue("AutoVerifyNewVersion", bAutoVerifyNewVersion)
    key.SetValue("Hide", bHide)
    key.Close()
  End Sub

  ''' <summary>
  ''' Removes the whole account subkey. Any exception, including the root key or subkey being
  ''' absent, is ignored.
  ''' </summary>
  Friend Sub DelLoginRegistry(ByVal strUser As String)
    Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey(UTILS.k_Registry, True)
    Try
      key.DeleteSubKey(Encripta(strUser))

    Catch ex As Exception

    Finally
      If key IsNot Nothing Then
        key.Close()
      End If
    End Try

  End Sub

  ''' <summary>
  ''' Fills all option outputs from the account subkey. When the subkey does not exist, the method
  ''' exits and the outputs keep the caller's values. Missing values convert to 0, False or Nothing.
  ''' </summary>
  Friend Sub ReadOptionsRegistry(ByVal strCuenta As String, ByRef iSMSInHistorics As Integer, ByRef bAlterDimensionsImage As Boolean, ByRef strNewDimensionsImage As String, ByRef strFormatImage As String, ByRef iQualityImageJPG As Integer, ByRef bSplitWords As Boolean, ByRef strCharsShowNext As String, ByRef bCharsShowNextAtBegin As Boolean, ByRef bWorkInLocal As Boolean, ByRef bSaveUnknownContact As Boolean, ByRef oShowStatusSMS As Object)
    Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey(UTILS.k_Registry & "\" & UTILS.Encripta(strCuenta), False)
    Try
      If key Is Nothing Then Exit Sub
      iSMSInHistorics = CInt(key.GetValue("SMSInHistorics"))
      ' A stored or missing 0 means the history size falls back to 5. The catch below applies the
      ' same default.
      If iSMSInHistorics = 0 Then iSMSInHistorics = 5

      bAlterDimensionsImage = CBool(key.GetValue("AlterDimensionsImage"))
      strNewDimensionsImage = CStr(key.GetValue("NewDimensionsImage"))
      strFormatImage = CStr(key.GetValue("FormatImage"))
      iQualityImageJPG = CInt(key.GetValue("QualityImageJPG"))

      bSplitWords = CBool(key.GetValue("SplitWords"))
      strCharsShowNext = CStr(key.GetValue("CharsShowNext"))
      bCharsShowNextAtBegin = CBool(key.GetValue("CharsShowNextAtBegin"))

      bWorkInLocal = CBool(key.GetValue("WorkInLocal"))

      bSaveUnknownContact = CBool(key.GetValue("SaveUnknownContact"))
      ' ShowStatusPanel is returned as Object with a default of -1, so the caller can tell "never
      ' saved" apart from a stored value.
      oShowStatusSMS = key.GetValue("ShowStatusPanel", -1)
      key.Close()

    Catch ex As Exception
      iSMSInHistorics = 5

    Finally
      If key IsNot Nothing Then
        key.Close()
      End If
    End Try
  End Sub

  Friend Sub UpdateOptionRegistry(ByVal strCuenta As String, ByVal strProperty As String, ByVal oValue As Object)
    ' In VB string comparison "" equals Nothing, so an empty account name is also rejected here.
    If strCuenta = Nothing Then Exit Sub
    Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey(UTILS.k_Registry & "\" & UTILS.Encripta(strCuenta), True)
    If key Is Nothing Then key = Registry.CurrentUser.CreateSubKey(UTILS.k_Registry & "\" & UTILS.Encripta(strCuenta), RegistryKeyPermissionCheck.ReadWriteSubTree)

    ' The registry value kind follows the runtime type of oValue, for example a Boolean is stored
    ' as a string and an Integer as a DWORD.
    key.SetValue(strProperty, oValue)
    key.Close()
  End Sub

  ''' <summary>
  ''' Reads a single named value from the account subkey. An empty account, a missing subkey
  ''' (GetValue on Nothing throws and is caught) or a missing value all yield Nothing.
  ''' </summary>
  Friend Function ReadOptionRegistry(ByVal strCuenta As String, ByVal strProperty As String) As Object
    If strCuenta = Nothing Then Return Nothing
    Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey(UTILS.k_Registry & "\" & UTILS.Encripta(strCuenta), True)

    Dim oValue As Object = Nothing
    Try
      oValue = key.GetValue(strProperty)

    Catch ex As Exception

    Finally
      If key IsNot Nothing Then
        key.Close()
      End If
    End Try

    Return oValue
  End Function

#End Region

#Region "Encriptacion"
  ''' <summary>
  ''' Maps each ASCII byte b at 1-based position i to Chr(Llave(i Mod (L - 1) + b)), where L is the
  ''' length of strCryptKey. Empty or Nothing input, an empty key, or GeneraLlave returning False
  ''' all give "".
  ''' </summary>
  Public Function Encripta(ByVal strValue As String) As String
    Dim strRes As String = ""   ' The string we'll return
    Dim Llave() As Byte = Nothing   ' The key to be derived from strCryptKey

    If strValue <> Nothing Then
      If strCryptKey <> Nothing Then
        If GeneraLlave(strCryptKey, Llave) Then
          Dim Original() As Byte = System.Text.Encoding.ASCII.GetBytes(strValue)
          ' for each character of string strIn, scramble it with 
          ' a byte from the encryption key. We start 1 char into 
          ' the key to avoid repetion of the first character
          For i As Integer = 1 To (Original.Length)
            strRes = strRes & Chr(Llave(i Mod (strCryptKey.Length - 1) + Original(i - 1)))
          Next
        End If
      End If
    End If

    Return strRes

  End Function

  ''' <summary>
  ''' For each character at 1-based position i, subtracts Llave(i Mod (L - 1)) from its code, where
  ''' L is the length of strCryptKey. Results of zero or below get 255 added before Chr. Nothing or
  ''' empty input returns "".
  ''' </summary>
  Public Function Desencripta(ByVal strValue As String) As String
    Dim strRes As String = ""   ' The string we'll return
    Dim Llave() As Byte = Nothing   ' The key to be derived from strCryptKey
    Dim intC As Int32

    If strValue <> Nothing Then
      If GeneraLlave(strCryptKey, Llave) Then
        ' for each character of string strIn, de-scramble it with
        ' a byte from the encryption key. We start 1 char into
        ' the key to avoid repetion of the first character
        For i As Integer = 1 To strValue.Length
          intC = Asc(strValue(i - 1)) - Llave(i Mod (strCryptKey.Length - 1))
          ' Deal with negative result
          If intC > 0 Then
            strRes = strRes & Chr(intC)
          Else
            strRes = strRes & Chr(intC + 255)
          End If
        Next
      End If
    End If

    Return strRes

  End Function

  ''' <summary>
  ''' Builds the key from strCryptKey; the strKey argument is not read. The key's length is the name
  ''' length plus 254. In pass i, each byte from i+1 onward is set to the previous byte plus 1, with
  ''' 256 wrapping to 1, so later passes overwrite earlier ones. Returns False when the name has one
  ''' character or fewer.
  ''' </summary>
  Private Function GeneraLlave(ByVal strKey As String, ByRef Llave() As Byte) As Boolean

    If Len(strCryptKey) > 1 Then
      Llave = System.Text.Encoding.ASCII.GetBytes(strCryptKey)
      ' make this string as long as 255 bytes
      ' so that it can function as a byte key
      ReDim Preserve Llave(strCryptKey.Length - 1 + 254)
      ' scramble these bytes however you want
      Dim i, j, intA As Integer
      For i = 0 To strCryptKey.Length - 1
        For j = 1 To 254
          intA = Llave(i + j - 1) + 1
          If intA = 256 Then intA = 1
          Llave(i + j) = CByte(intA)
        Next j
      Next i
      ' that's it, we now have an encryption key
      Return True

    Else
      Return False

    End If

  End Function
#End Region

#Region "Changes on running"
  ''' <summary>
  ''' Cursor.Current only changes the cursor until the message loop next resets it, so callers set
  ''' it around blocking work.
  ''' </summary>
  Friend Sub SetCursorWait()
    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
  End Sub

  Friend Sub SetCursorDefault()
    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
  End Sub

  ''' <summary>
  ''' Clean controls that can have information filled by the user
  ''' </summary>
  ''' <param name="ctrlPai">Control with componentes as childs</param>
  Friend Sub ClearContainer(ByVal ctrlPai As System.Windows.Forms.Control)
    Dim strType As String
    For Each ctrl As System.Windows.Forms.Control In ctrlPai.Controls
      If ctrl.Name.EndsWith("_NC") Then
        Continue For

      Else
        ' Types are matched by exact full name, so subclasses other than ListViewDrawed fall to
        ' the Else branch and are skipped.
        strType = ctrl.GetType.ToString
        If strType = GetType(System.Windows.Forms.TextBox).ToString Then
          ctrl.Text = Nothing
          ctrl.Tag = Nothing

        ElseIf strType = GetType(System.Windows.Forms.DateTimePicker).ToString Then
          CType(ctrl, System.Windows.Forms.DateTimePicker).Value = Date.Now

        ElseIf strType = GetType(System.Windows.Forms.ListView).ToString OrElse strType = GetType(ListViewDrawed).ToString Then
          CType(ctrl, System.Windows.Forms.ListView).Items.Clear()

        ElseIf strType = GetType(System.Windows.Forms.GroupBox).ToString OrElse strType = GetType(System.Windows.Forms.Panel).ToString Then
          ' Only GroupBox and Panel are descended into; controls inside other container types are
          ' not cleared.
          Utils.ClearContainer(ctrl)

        ElseIf strType = GetType(System.Windows.Forms.ComboBox).ToString Then
          CType(ctrl, System.Windows.Forms.ComboBox).SelectedIndex = -1
          CType(ctrl, System.Windows.Forms.ComboBox).Text = Nothing

        ElseIf strType = GetType(System.Windows.Forms.RadioButton).ToString Then
          CType(ctrl, System.Windows.Forms.RadioButton).Checked = False

        Else
          Continue For

        End If
      End If
    Next
  End Sub

  ''' <summary>
  ''' Returns the first item whose Tag equals oTag, or Nothing if no item matches.
  ''' </summary>
  Friend Function SearchByTagItemAtLv(ByVal lv As ListViewDrawed, ByVal oTag As Object) As ListViewItem
    For Each item As ListViewItem In lv.Items
      Try
        ' Late-bound value comparison; it can throw when the two tags' types cannot be compared.
        If item.Tag = oTag Then
          Return item
        End If

      Catch ex As Exception
        ' Fallback to reference identity for tags that cannot be compared by value. If this also
        ' throws, the whole search ends with Nothing instead of moving on to the next item.
        Try
          If item.Tag Is oTag Then
            Return item
          End If

        Catch ex2 As Exception
          Return Nothing
        End Try

      End Try
    Next

    Return Nothing
  End Function
#End Region

#Region "Presentacion de warnings"
  Private Sub ShowMsg(ByVal strText As String, ByVal style As MsgBoxStyle, Optional ByVal params As Object() = Nothing)
    ' The callers below pass Nothing for params, so ReplaceTokens returns their text unchanged.
    MsgBox(Utils.ReplaceTokens(strText, params), style)
  End Sub

  ''' <summary>
  ''' Muestra un cadro de texto para visualizar el error producido.
  ''' </summary>
  ''' <param name="strText">Texto a visualizar</param>
  Sub ShowCritical(ByVal strText As String)

    ' strText is first tried as a resource key in Messages for the current UI culture. When no
    ' resource has that name, the text itself is shown.
    Dim strRes As String = Nothing
    If strText <> vbNullString Then
      strRes = My.Resources.Messages.ResourceManager.GetString(strText, System.Globalization.CultureInfo.CurrentUICulture)
      If strRes <> Nothing Then strText = strRes
    End If
    ShowMsg(strText, MsgBoxStyle.Critical, Nothing)
  End Sub

  ''' <summary>
  ''' Muestra un cadro de texto para visualizar el error producido.
  ''' </summary>
  ''' <param name="strText">Texto a visualizar</param>
  Sub ShowExclamation(ByVal strText As String)
    ' Unlike ShowCritical, the text is shown as given, with no resource lookup.
    ShowMsg(strText, MsgBoxStyle.Exclamation, Nothing)
  End Sub

  ''' <summary>
  ''' Muestra un cadro de texto para visualizar el error producido.
  ''' </summary>
  ''' <param name="strText">Texto a visualizar</param>
  Sub ShowInformation(ByVal strText As String)
    ShowMsg(strText, MsgBoxStyle.Information, Nothing)
  End Sub

#End Region

#Region "Network"
  ''' <summary>
  ''' Returns the first local address that is not an IPv6 link-local, multicast or site-local
  ''' address. If only such addresses exist, it returns the first of them; if the host has no
  ''' addresses, it returns Nothing.
  ''' </summary>
  Public Function GetMyIp() As String
    Dim strResult As String = Nothing

    Dim oIp As System.Net.IPAddress
    For Each oIp In System.Net.Dns.GetHostAddresses(System.Net.Dns.GetHostName)
      If oIp.IsIPv6LinkLocal _
      Or oIp.IsIPv6Multicast _
      Or oIp.IsIPv6SiteLocal Then
        If strResult = Nothing Then strResult = oIp.ToString()

      Else
        Return oIp.ToString()
      End If
    Next

    Return strResult
  End Function
#End Region

#Region "Miscelaneous"

#Region "Textos"

  ''' <summary>
  ''' Replaces 1-based placeholders: "#1# of #2#" with params (3, 5) gives "3 of 5". Placeholders
  ''' without a matching parameter stay as they are, and Nothing for either argument returns strText
  ''' unchanged.
  ''' </summary>
  Public Function ReplaceTokens(ByVal strText As String, ByVal ParamArray params As Object()) As String
    Dim strRes As String = strText
    If params IsNot Nothing AndAlso strText IsNot Nothing Then
      Dim strParam As String
      For iP As Integer = 0 To params.Length - 1
        strParam = CStr(params(iP))
        strRes = strRes.Replace("#" & CStr(iP + 1) & "#", strParam)
      Next
    End If
    Return strRes
  End Function

#End Region

#Region "Xml"
  ''' <summary>
  ''' Localizar el nodo xml que contenga strBusca como valor
  ''' </summary>
  ''' <param name="strBusca"><see cref="System.String"/></param>
  ''' <param name="xmlNodos"><see cref="System.Xml.XmlNodeList"/></param>
  ''' <param name="bReturnValue"><see cref="System.Boolean"/></param>
  ''' <returns><see cref="System.Object"/></returns>
  Friend Function GetNode(ByVal strBusca As String, ByVal xmlNodos As XmlNodeList, Optional ByVal bReturnValue As Boolean = True) As Object
    Dim oRes As Object = Nothing
    For Each xmlNode As XmlNode In xmlNodos
      Try
        If xmlNode.Attributes IsNot Nothing Then
          For Each att As XmlAttribute In xmlNode.Attributes
            If att.Value = strBusca Then
              If bReturnValue Then
                oRes = xmlNode.InnerText
              Else
                oRes = xmlNode
              End If
            End If
          Next
        End If

        ' A node's children are searched only when that node did not match, so the first match in
        ' document order wins.
        If oRes Is Nothing AndAlso xmlNode.ChildNodes IsNot Nothing AndAlso xmlNode.ChildNodes.Count > 0 Then
          oRes = GetNode(strBusca, xmlNode.ChildNodes, bReturnValue)
        End If

        If oRes IsNot Nothing Then Return oRes

      Catch ex As Exception
        ' An exception at any level abandons the search and returns Nothing.
        Return Nothing
      End Try
    Next
    Return Nothing
  End Function

#End Region

#Region "Dates"

  ''' <summary>
  ''' Gets a date and returns it in galician format
  ''' </summary>
  ''' <param name="dDate">Date to translate</param>
  ''' <param name="bDayWithCaps">If we show day with first caps</param>
  ''' <param name="bMonthWithCaps">If we show month with first caps</param>
  ''' <returns>Date in format 'lunes, 23 de enero de 1997'</returns>
  Friend Function TranslateDate(ByVal dDate As Date, Optional ByVal bDayWithCaps As Boolean = False, Optional ByVal bMonthWithCaps As Boolean = False) As String

    Dim strMonth As String = GalicianMonths(dDate.Month)
    If bMonthWithCaps Then
      strMonth = UCase(strMonth.Chars(0)) & strMonth.Substring(1)
    End If

    Dim strDayOfWeek As String = GalicianDaysWeek(dDate.DayOfWeek)
    If bDayWithCaps Then
      strDayOfWeek = UCase(strDayOfWeek.Chars(0)) & strDayOfWeek.Substring(1)
    End If

    Return strDayOfWeek & ", " & dDate.Day & " de " & strMonth & " de " & dDate.Year
  End Function

#End Region

#Region "Convertores"
  ''' <summary>
  ''' Recursive: each call adds the first digit times 16 to the power of (remaining length - 1) into
  ''' Resultado, then recurses on the rest of the string. The caller must pass Resultado as 0 and
  ''' read the answer from it. Example "1A": 1 times 16 = 16, then A (65 - 57 + 2 = 10) times 1, so
  ''' Resultado is 26.
  ''' </summary>
  Public Function HexToInt(ByVal Numero As Object, ByRef Resultado As Integer) As Integer
    Dim valor As Integer
    If Len(Numero) > 0 Then
      If Asc(UCase(Mid(Numero, 1, 1))) > 57 Then
        valor = Asc(UCase(Numero)) - 57 + 2
      Else
        valor = Mid(Numero, 1, 1)
      End If
    End If
    Resultado = Resultado + valor * Math.Pow(16, Len(Numero) - 1)
    If Len(Numero) > 1 Then
      Return HexToInt(Mid(Numero, 2), Resultado)
    End If
  End Function

  ''' <summary>
  ''' Any conversion failure returns "" instead of throwing.
  ''' </summary>
  Public Function SafeCStr(ByVal o As Object) As String
    Try
      Return CStr(o)

    Catch ex As Exception
      Return ""

    End Try
  End Function

  ''' <summary>
  ''' Returns 0 when the conversion throws. CInt also rounds fractional values to the nearest even
  ''' integer, so "2.5" gives 2.
  ''' </summary>
  Public Function SafeCInt(ByVal o As Object) As Integer
    Try
      Return CInt(o)

    Catch ex As Exception
      Return 0

    End Try
  End Function

  ''' <summary>
  ''' Returns the localized yes or no text from the Forms resources.
  ''' </summary>
  Public Function Bool2Str(ByVal value As Boolean) As String
    Return CStr(IIf(value, My.Resources.Forms.Yes, My.Resources.Forms.No))
  End Function
#End Region

#Region "Excel"

  ''' <summary>
  ''' Late-bound on a spreadsheet range. Scans every cell from (1,1) up to the row and column of
  ''' rg.SpecialCells(11) and returns True at the first cell with non-empty text. Any exception
  ''' gives False.
  ''' </summary>
  Public Function HasDataRange(ByVal rg As Object, Optional ByVal bExcludeFirstRow As Boolean = False) As Boolean
    Try
      For ir As Integer = 1 To rg.SpecialCells(11).Row
        For ic As Integer = 1 To rg.SpecialCells(11).Column
          ' With bExcludeFirstRow False, row 1 is checked like any other row; with it True, the
          ' ElseIf skips every row-1 cell.
          If ir = 1 AndAlso bExcludeFirstRow = False Then

          ElseIf ir <= 1 Then
            Continue For

          End If

          If rg.Cells.Item(ir, ic).Text <> vbNullString Then Return True
        Next
      Next

    Catch ex As Exception

    End Try

    Return False
  End Function

  ''' <summary>
  ''' Uses the text in row 1 as the column title when titles are present. An empty title becomes the
  ''' bracketed column letters, so column 3 gives "[C]".
  ''' </summary>
  Public Function GetColumnTitleFromIndex(ByVal rg As Object, ByVal iIndex As Integer, ByVal bFirstRowWithTitles As Boolean) As String
    Dim strBase As String = Nothing
    Dim cell As Object

    If bFirstRowWithTitles Then
      cell = rg.Cells.Item(1, iIndex)
      strBase = CStr(cell.Text)
      If strBase = vbNullString Then strBase = "[" & Utils.GetColumnNameFromIndex(iIndex) & "]"
    Else
      strBase = Utils.GetColumnNameFromIndex(iIndex)
    End If

    Return strBase
  End Function

  ''' <summary>
  ''' Converts a 1-based index into column letters of at most two letters. 28 loops once (iLetters
  ''' 1, iIndex 2), giving "AB"; 26 gives "Z"; 52 gives "AZ".
  ''' </summary>
  Public Function GetColumnNameFromIndex(ByVal iIndex As Integer) As String
    Dim strResult As String = vbNullString
    Dim iLetters As Integer = 0
    Do While iIndex > 26
      iLetters += 1
      iIndex -= 26
    Loop
    If iLetters > 0 Then strResult &= Chr(64 + iLetters)
    Return strResult & Chr(64 + iIndex)
  End Function

  ''' <summary>
  ''' Strictly greater comparisons: exactly 1024 shows "1024 bytes", and 2048 shows "2.00 KB".
  ''' </summary>
  Public Function GetFileLengthToString(ByVal len As Long) As String
    Dim strRes As String = len.ToString("0 bytes")

    If len > 1024 ^ 2 Then
      strRes = (len / 1024 ^ 2).ToString("0.00 MB")

    ElseIf len > 1024 Then
      strRes = (len / 1024).ToString("0.00 KB")
    End If

    Return strRes
  End Function

  ''' <summary>
  ''' Counts non-overlapping occurrences, because the search resumes after each match. ("abab",
  ''' "ab") gives 2 and ("aaa", "aa") gives 1. strEntry must not be empty, otherwise the loop never
  ''' ends.
  ''' </summary>
  Public Function GetTotalEntries(ByVal strText As String, ByVal strEntry As String) As Integer
    Dim iIn As Integer = strText.IndexOf(strEntry)
    Dim iRes As Integer = 0
    Do While iIn > -1
      strText = strText.Substring(iIn + strEntry.Length)
      iIn = strText.IndexOf(strEntry)
      iRes += 1
    Loop
    Return iRes
  End Function

  ''' <summary>
  ''' Builds a day-first "01/M/YYYY" string, so the result depends on the current culture parsing
  ''' day before month.
  ''' </summary>
  Public Function FirstDay(ByVal dDate As Date) As Date
    Return Date.Parse("01/" & dDate.Month & "/" & dDate.Year)
  End Function

  Public Function LastDay(ByVal dDate As Date) As Date
    ' DaysInMonth supplies the last day, for example 29 for February in a leap year. Like
    ' FirstDay, the parse depends on a day-first culture.
    Return Date.Parse(Date.DaysInMonth(dDate.Year, dDate.Month) & "/" & dDate.Month & "/" & dDate.Year)
  End Function

  ''' <summary>
  ''' Returns the 1-based position of the iWhichOne-th occurrence of strWhat, starting the first
  ''' search at iSince. For ("a,b,c", ",", 0, 2): the first comma is at index 1, so iRes becomes 2
  ''' and the string becomes "b,c". There the next comma is at index 1, so the result is 2 + 2 = 4.
  ''' If the occurrence is not found, -1 adds 0 to the running total.
  ''' </summary>
  Public Function LocateChar(ByVal strIn As String, ByVal strWhat As String, ByVal iSince As Integer, ByVal iWhichOne As Integer) As Integer
    Dim i As Integer = 1
    Dim iChar As Integer
    Dim iRes As Integer = 0

    iChar = strIn.IndexOf(strWhat, iSince)
    Do While iChar > -1 AndAlso i < iWhichOne
      iRes += (iChar + 1)
      strIn = strIn.Substring(iChar + 1)
      i += 1
      iChar = strIn.IndexOf(strWhat)
    Loop
    iRes += (iChar + 1)

    Return iRes
  End Function

#End Region

#Region "Aplication"
  ''' <summary>
  ''' Attaches to a running instance of the COM server through GetObject, or starts a new one with
  ''' CreateObject when none is running. If both fail, it shows the localized "not installed"
  ''' message and returns Nothing.
  ''' </summary>
  Public Function Outlook() As Object
    Dim appOut As Object = Nothing

    Try
      appOut = GetObject("Outlook.Application")

    Catch ex As Exception
      Try
        appOut = CreateObject("Outlook.Application")

      Catch exI As Exception
        ShowCritical(My.Resources.Messages.Outlook_not_instaled)
      End Try
    End Try

    Return appOut
  End Function

  ''' <summary>
  ''' Same attach-then-create sequence as Outlook, using the other ProgID and its own message.
  ''' </summary>
  Public Function Excel() As Object
    Dim appExcel As Object = Nothing

    Try
      appExcel = GetObject("Excel.Application")

    Catch ex As Exception
      Try
        appExcel = CreateObject("Excel.Application")

      Catch exI As Exception
        ShowCritical(My.Resources.Messages.Excel_not_instaled)
      End Try
    End Try

    Return appExcel
  End Function
#End Region

#Region "Update"
  ''' <summary>
  ''' NotRequired and Unknown return at once. Should asks the user and stops on No. Must only warns
  ''' and then always continues to the download step.
  ''' </summary>
  Public Sub DoGetNewVersionApplication(ByVal valid As TorsaNix.sms_Login)

    Try
      Select Case valid.Update
        Case TorsaNix.sms_Login.StateNewUpdate.NotRequired, TorsaNix.sms_Login.StateNewUpdate.Unknown
          Exit Sub

        Case TorsaNix.sms_Login.StateNewUpdate.Should
          If MsgBox(My.Resources.Messages.Application_should_update, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub

        Case TorsaNix.sms_Login.StateNewUpdate.Must
          ShowExclamation(My.Resources.Messages.Application_must_update)
      End Select

      Dim uriUpdate As System.Uri = Nothing
      ' The update link is opened only if it is an absolute http or https URI; anything else ends
      ' the method silently.
      If Not System.Uri.TryCreate(valid.Url, System.UriKind.Absolute, uriUpdate) _
        OrElse (uriUpdate.Scheme <> System.Uri.UriSchemeHttp AndAlso uriUpdate.Scheme <> System.Uri.UriSchemeHttps) Then
        Exit Sub
      End If

      Dim proc As New System.Diagnostics.Process
      ' Starting a process with a URL as FileName hands it to the shell, which opens the default
      ' browser. Any failure is swallowed.
      proc.StartInfo.FileName = uriUpdate.AbsoluteUri
      proc.StartInfo.WindowStyle = ProcessWindowStyle.Normal
      proc.Start()

    Catch ex As Exception

    End Try

  End Sub
#End Region

#Region "Sistema"

  Public Function SimulateFormWithBorder() As Boolean

    ' Returns True only when the OS major version is 5 or lower and the minor version is 0. For
    ' example 5.0 gives True, while 5.1 and any 6.x give False.
    If Environment.OSVersion.Version.Major > 5 OrElse Environment.OSVersion.Version.Minor >= 1 Then Return False

    Return True
  End Function

#End Region

#End Region

End Module
