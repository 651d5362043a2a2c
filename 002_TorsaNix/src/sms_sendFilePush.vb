' Sends a message with a file attached through the gateway, always by POST. Execute URL-encodes
' the text through the Text property and loads the file at strPathFile through
' Utils.GetEncodedFile. It sends both with the recipient, sender, file name, IP and unicode flag,
' then checks Done through GetCommonValues.
Imports System.Web
Imports System.IO
Public Class sms_sendFilePush
    Inherits sms_CommonAttributes

    'Propiedades 
    Private strText As String
    Private strSms_to As String
    Private strRemite As String
    Private strNameFile As String
    Private strFile As String
    Private strIp As String

    'Propiedades públicas
    Public Property Text() As String
        Get
            Return HttpUtility.UrlEncode(strText)
        End Get
        Set(ByVal value As String)
            strText = value
        End Set
    End Property

    Public Property Sms_to() As String
        Get
            Return strSms_to
        End Get
        Set(ByVal value As String)
            strSms_to = value
        End Set
    End Property

    Public Property Remite() As String
        Get
            Return strRemite
        End Get
        Set(ByVal value As String)
            strRemite = value
        End Set
    End Property

    Public Property NameFile() As String
        Get
            Return strNameFile
        End Get
        Set(ByVal value As String)
            strNameFile = value
        End Set
    End Property

    Public Property File() As String
        Get
            Return strFile
        End Get
        Set(ByVal value As String)
            strFile = value
        End Set
    End Property

    Public Property Ip() As String
        Get
            Return strIp
        End Get
        Set(ByVal value As String)
            strIp = value
        End Set
    End Property
    'Métodos
    Public Sub Execute(ByVal strRemitente As String, ByVal strDestinatario As String, ByVal strTextValue As String, _
                        ByVal strPathFile As String, ByVal strFileName As String, _
                       ByVal strIpValue As String, ByVal bUnicode As Boolean)
        Call InitializeExecute()

        Remite = strRemitente
        Sms_to = strDestinatario
        Text = strTextValue
        ' The file is loaded here from strPathFile, while nameFile sends the separate strFileName,
        ' so the name sent need not match the path.
        File = Utils.GetEncodedFile(strPathFile)
        NameFile = strFileName
        Ip = strIpValue
        params.Add(New Parametro("remite", Remite))
        params.Add(New Parametro("sms_to", Sms_to))
        params.Add(New Parametro("text", Text))
        params.Add(New Parametro("nameFile", NameFile))
        params.Add(New Parametro("file", File))
        params.Add(New Parametro("ip", Ip))
        ' Unlike the other senders, bUnicode has no default here, so every caller must pass it.
        params.Add(New Parametro("unicode", IIf(bUnicode, "s", "n")))

        Dim xmlNodos As Xml.XmlNodeList = Nothing
        Try
            xmlNodos = Utils.GetXMLRequestPOSTMethod("sms_sendFilePush", params)
        Catch ex As Exception
            ' On a transport failure the message uses ErrxTranslated when it is not empty, and
            ' falls back to the exception text otherwise. IIf evaluates both branches, so
            ' ErrxTranslated is called in either case.
            Throw New System.Exception(My.Translates.Messages.SMS_not_send_with_errors & _
                                       IIf(ErrxTranslated(True) = Nothing, vbCrLf & ex.Message, ErrxTranslated(True)))
        End Try
        Call GetCommonValues(xmlNodos)

        ' A refused send throws the generic message followed by the translated gateway error.
        If Not Done Then
            Throw New System.Exception(My.Translates.Messages.SMS_not_send & ErrxTranslated(True))
        End If


    End Sub
End Class
