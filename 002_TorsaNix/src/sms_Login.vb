''' <summary>
''' Logs an account into the SMS gateway and keeps the settings the gateway sends back. Execute
''' sends the account, password and client version, records the credentials in the globals
''' g_strLogin and g_strPassword, checks the Done flag through GetCommonValues, and then copies the
''' default sender, the version-update fields and the extended message limits into the properties.
''' Cancel clears those globals again. The properties only hold what Execute fills in, except
''' Update, which converts the stored update text to and from the StateNewUpdate enum.
''' </summary>
Public Class sms_Login
    Inherits sms_CommonAttributes
    'Propiedades 
    Private strVersion As String
    Private strDefaultFrom As String
    Private strLast As String
    ''' <summary>
    ''' Raw text of the version/update node. Update and UpdateToString both read and write this one
    ''' field, so a value set through one is seen through the other.
    ''' </summary>
    Private strUpdate As String
    Private strNotes_encoding As String
    Private strUrl As String
    ''' <summary>
    ''' Execute fills these five limits from node text, which is converted implicitly to Integer.
    ''' Text that is not a number throws an InvalidCastException, and Execute catches it and
    ''' rethrows it with the validation message.
    ''' </summary>
    Private iChars As Integer
    Private iCharsUnicode As Integer
    Private iSMSsRequest As Integer
    Private iCharsRequest As Integer
    Private iCharsRequestUnicode As Integer
    ''' <summary>
    ''' Stays Nothing until Execute has read the gsm7_e_chars node. Only Execute fills it, because
    ''' DoubleChars has no setter.
    ''' </summary>
    Private lDoubleChars As List(Of String)

    Public Enum StateNewUpdate
        Should
        Must
        NotRequired
        Unknown
    End Enum

    'Propiedades públicas
    Public Property Version() As String
        Get
            Return strVersion
        End Get
        Set(ByVal value As String)
            strVersion = value
        End Set
    End Property
    Public Property DefaultFrom() As String
        Get
            Return strDefaultFrom
        End Get
        Set(ByVal value As String)
            strDefaultFrom = value
        End Set
    End Property
    Public Property Last() As String
        Get
            Return strLast
        End Get
        Set(ByVal value As String)
            strLast = value
        End Set
    End Property

    Public Property Update() As StateNewUpdate
        Get
            ' Any text other than the three listed values, including Nothing, reads back as
            ' Unknown.
            Select Case strUpdate
                Case "SHOULD"
                    Return StateNewUpdate.Should
                Case "MUST"
                    Return StateNewUpdate.Must
                Case "NOT_REQUIRED"
                    Return StateNewUpdate.NotRequired
                Case Else
                    Return StateNewUpdate.Unknown
            End Select
        End Get
        Set(ByVal value As StateNewUpdate)
            Select Case value
                Case StateNewUpdate.Should
                    strUpdate = "SHOULD"
                Case StateNewUpdate.Must
                    strUpdate = "MUST"
                Case StateNewUpdate.NotRequired
                    strUpdate = "NOT_REQUIRED"
                ' Unknown is stored as Nothing, so UpdateToString then returns Nothing and the
                ' getter maps it back to Unknown.
                Case StateNewUpdate.Unknown
                    strUpdate = Nothing
            End Select
        End Set
    End Property

    Public Property UpdateToString() As String
        Get
            Return strUpdate
        End Get
        Set(ByVal value As String)
            strUpdate = value
        End Set
    End Property
    Public Property Notes_encoding() As String
        Get
            Return strNotes_encoding
        End Get
        Set(ByVal value As String)
            strNotes_encoding = value
        End Set
    End Property
    Public Property Url() As String
        Get
            Return strUrl
        End Get
        Set(ByVal value As String)
            strUrl = value
        End Set
    End Property

    Public Property CharsSMS() As String
        Get
            Return iChars
        End Get
        Set(ByVal value As String)
            iChars = value
        End Set
    End Property
    Public Property CharsSMSUnicode() As String
        Get
            Return iCharsUnicode
        End Get
        Set(ByVal value As String)
            iCharsUnicode = value
        End Set
    End Property
    Public Property CharsSMSRequest() As String
        Get
            Return iCharsRequest
        End Get
        Set(ByVal value As String)
            iCharsRequest = value
        End Set
    End Property
    Public Property CharsSMSUnicodeRequest() As String
        Get
            Return iCharsRequestUnicode
        End Get
        Set(ByVal value As String)
            iCharsRequestUnicode = value
        End Set
    End Property

    Public Property SMSRequest() As Integer
        Get
            Return iSMSsRequest
        End Get
        Set(ByVal value As Integer)
            iSMSsRequest = value
        End Set
    End Property

    Public ReadOnly Property DoubleChars() As List(Of String)
        Get
            Return lDoubleChars
        End Get
    End Property
    'Métodos
    Public Sub Execute(ByVal strCuentaValue As String, ByVal strPasswordValue As String, ByVal strVersionValue As String)
        ' Version is set before the parameters are built because the version parameter reads the
        ' backing field.
        Version = strVersionValue

        ' Execute builds its own local parameter list instead of calling InitializeExecute, so
        ' only these four values go with the request.
        Dim params As New List(Of Parametro)
        params.Add(New Parametro("cuenta", strCuentaValue))
        params.Add(New Parametro("password", strPasswordValue))
        params.Add(New Parametro("version", strVersion))
        params.Add(New Parametro("extendida", "s"))

        Dim oNav As XPath.XPathNavigator = Nothing
        Try
            oNav = Utils.GetXMLNavigator("sms_Login", params)
        Catch ex As Exception
            Throw New System.Exception(My.Translates.Messages.Validation_not_all_right_with_error & vbCrLf & ex.Message)
        Finally
            g_strLogin = strCuentaValue
            g_strPassword = strPasswordValue
        End Try

        ' Done is checked before any node is read, so a failed login throws the generic validation
        ' message and leaves the properties untouched.
        Call GetCommonValues(oNav)
        If Not Done Then
            Throw New System.Exception(My.Translates.Messages.Validation_not_all_right)
        End If

        DefaultFrom = oNav.SelectSingleNode("defaultFrom").Value

        ' The version node supplies four fields. The update text is stored raw through
        ' UpdateToString and interpreted later by Update.
        Last = oNav.SelectSingleNode("version/last").Value
        UpdateToString = oNav.SelectSingleNode("version/update").Value
        Notes_encoding = oNav.SelectSingleNode("version/notes_encoding").Value
        Url = oNav.SelectSingleNode("version/url").Value
        ' Any conversion error or missing extendida node in this block is rethrown with the
        ' validation message, followed by the original text after a line break.
        Try
            CharsSMS = oNav.SelectSingleNode("extendida/max_caracteres_sms_gsm").Value
            CharsSMSUnicode = oNav.SelectSingleNode("extendida/max_caracteres_sms_utf").Value
            CharsSMSRequest = oNav.SelectSingleNode("extendida/max_caracteres_total_gsm").Value
            CharsSMSUnicodeRequest = oNav.SelectSingleNode("extendida/max_caracteres_total_utf").Value
            SMSRequest = oNav.SelectSingleNode("extendida/max_sms_por_mensaje").Value
            ' The comma-separated node value becomes DoubleChars. A value such as x,y,z gives
            ' three entries.
            lDoubleChars = New List(Of String)(oNav.SelectSingleNode("extendida/gsm7_e_chars").Value.Split(Char.Parse(",")))
        Catch ex As Exception
            Throw New System.Exception(My.Translates.Messages.Validation_not_all_right_with_error & vbCrLf & ex.Message)
        Finally
            g_strLogin = strCuentaValue
            g_strPassword = strPasswordValue
        End Try

    End Sub

    ''' <summary>
    ''' Clears only the globals set by Execute. The properties filled by an earlier Execute keep
    ''' their values.
    ''' </summary>
    Public Sub Cancel()
        g_strLogin = Nothing
        g_strPassword = Nothing

    End Sub

End Class
