' Base class for the gateway commands. A subclass calls InitializeExecute to start a new parameter
' list holding the credentials and the application title and version, then appends its own
' parameters and sends the list through Utils.GetXMLNavigator. It then calls GetCommonValues to
' copy the status fields that every reply shares: credit, command, code, error count, errors and
' Done. The credentials are read from Globals on each access, so a changed Globals.g_strPassword
' is used by the next InitializeExecute. ErrxTranslated turns the raw error code into text that
' can be appended to exception messages.
Imports System.Xml
Imports System.Xml.XPath

Public Class sms_CommonAttributes
    ''' <summary>
    ''' login
    ''' </summary>
    Public ReadOnly Property Cuenta As String
        Get
            ' Read from Globals each time instead of being cached, so it always reflects the
            ' current login.
            Return Globals.g_strLogin
        End Get
    End Property

    ''' <summary>
    ''' password, que tiene que estar configurado en Setup (material gris de interfaz, arriba a la derecha)
    ''' </summary>
    Public ReadOnly Property Password As String
        Get
            Return Globals.g_strPassword
        End Get
    End Property

    Private strSmsCredit As String
    Public Property SmsCredit() As String
        Get
            Return strSmsCredit
        End Get
        Set(value As String)
            strSmsCredit = value
        End Set
    End Property

    Private strCommand As String
    Public Property Command() As String
        Get
            Return strCommand
        End Get
        Set(value As String)
            strCommand = value
        End Set
    End Property

    Private strCode As String
    Public Property Code() As String
        Get
            Return strCode
        End Get
        Set(value As String)
            strCode = value
        End Set
    End Property

    Private strCodeText As String
    Public Property CodeText() As String
        Get
            Return strCodeText
        End Get
        Set(value As String)
            strCodeText = value
        End Set
    End Property

    Private iErrCount As Integer
    Public Property ErrCount() As Integer
        Get
            Return iErrCount
        End Get
        Set(value As Integer)
            iErrCount = value
        End Set
    End Property

    Private strErrx As String
    Public Property Errx() As String
        Get
            Return strErrx
        End Get
        Set(value As String)
            strErrx = value
        End Set
    End Property

    Public Function ErrxTranslated(Optional ByVal bPutEnter As Boolean = True) As String
        Dim strReturns As String = Utils.GetStatusDescription(strErrx)
        ' Comparing a String with Nothing in Visual Basic treats Nothing as an empty string, so an
        ' empty description is returned without a prefix. A description "X" becomes vbCrLf + "X",
        ' which lets callers append it directly after their own message.
        If bPutEnter AndAlso strReturns <> Nothing Then
            strReturns = vbCrLf + strReturns
        End If
        Return strReturns
    End Function

    Private bDone As Boolean
    Public Property Done() As Boolean
        Get
            Return bDone
        End Get
        Set(value As Boolean)
            bDone = value
        End Set
    End Property

    ''' <summary>
    ''' Looks up each common field by node name in the flat node list through Utils.GetNodeInList.
    ''' </summary>
    Friend Sub GetCommonValues(values As XmlNodeList)
        SmsCredit = Utils.GetNodeInList("smsCredit", values, True)
        Command = Utils.GetNodeInList("Command", values, True)
        Code = Utils.GetNodeInList("Code", values, True)
        CodeText = Utils.GetNodeInList("CodeText", values, True)
        ErrCount = Utils.GetNodeInList("ErrCount", values, True)
        Errx = Utils.GetNodeInList("errors", values, True)
        Done = Utils.GetNodeInList("Done", values, True)
    End Sub


    ''' <summary>
    ''' Here smsCredit and errors are optional. Command, Code, CodeText, ErrCount and Done must be
    ''' present, because SelectSingleNode returns Nothing for a missing node and reading .Value on
    ''' it throws. ErrCount and Done are converted implicitly from text.
    ''' </summary>
    Friend Sub GetCommonValues(values As XPathNavigator)
        ' If smsCredit is missing, the previous SmsCredit value is kept and not cleared.
        If values.SelectSingleNode("smsCredit") IsNot Nothing Then
            SmsCredit = values.SelectSingleNode("smsCredit").Value
        End If
        Command = values.SelectSingleNode("Command").Value
        Code = values.SelectSingleNode("Code").Value
        CodeText = values.SelectSingleNode("CodeText").Value
        ErrCount = values.SelectSingleNode("ErrCount").Value
        If values.SelectSingleNode("errors") IsNot Nothing Then
            Errx = values.SelectSingleNode("errors").Value
        Else
            ' Clearing this stops errors from an earlier call on the same instance from showing up
            ' in ErrxTranslated.
            Errx = Nothing
        End If
        Done = values.SelectSingleNode("Done").Value
    End Sub

    Friend params As List(Of Parametro)
    Protected Sub InitializeExecute()
        ' A new list on every call, so parameters from an earlier Execute on the same instance are
        ' not sent again.
        params = New List(Of Parametro)
        params.Add(New Parametro("cuenta", Cuenta))
        params.Add(New Parametro("password", Password))
        params.Add(New Parametro("SentBy", My.Application.Info.Title + " " + My.Application.Info.Version.ToString))
        ' In questo modo una da 5ss di miglioria nella risposta da parte dell server e permette di registrare informazioni sulle robe spediti (vedi documentación de API sms_send)
    End Sub
End Class
