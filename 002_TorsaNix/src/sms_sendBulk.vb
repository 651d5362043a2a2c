' Sends one message to several recipients in a single gateway request. Execute splits the
' recipient string on K_strSeparatorDestinatarios into indexed sms_to[n] parameters, then adds the
' count, sender, IP and optional schedule. It sends by POST or through a navigator. After
' GetCommonValues it reads the optional enviados node into Enviados, and when Done is false it
' chooses the error message from Errx and Enviados.
Imports System.Web
Imports System.Xml

Public Class sms_sendBulk
    Inherits sms_CommonAttributes

    'Propiedades 

    Private strSms As String
    Private strSms_to As String
    Private strSms_n_msgs As String
    Private strRemite As String
    Private strIp As String
    Private strEnviados As String
    Private iWaitMinutes As Integer

    'Propiedades públicas
    Public Property Sms() As String
        Get
            ' The text is encoded on each read, so the sms parameter carries URL-encoded text.
            Return HttpUtility.UrlEncode(strSms)
        End Get
        Set(ByVal value As String)
            strSms = value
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

    Public Property Sms_n_msgs() As String
        Get
            Return strSms_n_msgs
        End Get
        Set(ByVal value As String)
            strSms_n_msgs = value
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
    Public Property Ip() As String
        Get
            Return strIp
        End Get
        Set(ByVal value As String)
            strIp = value
        End Set
    End Property
    Public Property WaitMinutes() As Integer
        Get
            Return iWaitMinutes
        End Get
        Set(ByVal value As Integer)
            iWaitMinutes = value
        End Set
    End Property
    Public ReadOnly Property Enviados() As String
        Get
            Return strEnviados
        End Get
    End Property

    'Métodos
    Public Sub Execute(ByVal strRemitente As String, ByVal strDestinatarios As String, ByVal iDestinatarios As Integer, ByVal strSmsValue As String, _
                        ByVal strIpValue As String, Optional ByVal iProgramar As Integer = Nothing, _
                        Optional ByVal bByPostMethod As Boolean = False, _
                        Optional ByVal bUnicode As Boolean = False)
        Call InitializeExecute()

        Sms = strSmsValue
        Sms_to = strDestinatarios
        ' The integer recipient count is stored as text. It is sent as given and is not compared
        ' with the number of split entries.
        Sms_n_msgs = iDestinatarios
        Remite = strRemitente
        Ip = strIpValue
        WaitMinutes = iProgramar
        params.Add(New Parametro("sms", Sms))
        params.Add(New Parametro("unicode", IIf(bUnicode, "s", "n")))
        ' Indices start at zero, so a string with three recipients yields sms_to[0], sms_to[1] and
        ' sms_to[2]. Char.Parse requires the separator to be exactly one character.
        For i As Integer = 1 To Sms_to.Split(Char.Parse(K_strSeparatorDestinatarios)).Length
            params.Add(New Parametro("sms_to[" & i - 1 & "]", Sms_to.Split(Char.Parse(K_strSeparatorDestinatarios))(i - 1)))
            ' When the send is scheduled, each number is checked right after it is added, so the
            ' first invalid one throws before any request is sent.
            If WaitMinutes > 0 AndAlso Not Utils.IsTfnoNumberCorrect(params.Item(params.Count - 1).Value) Then
                Throw New System.Exception(My.Translates.ErrorsAPI.ErrorsAPI.ERROR_SEND_SMS_PARAM_PHONE_)

            End If

        Next
        params.Add(New Parametro("sms_n_msgs", Sms_n_msgs))
        params.Add(New Parametro("remite", Remite))
        params.Add(New Parametro("ip", Ip))
        If WaitMinutes > 0 Then
            params.Add(New Parametro("programar", WaitMinutes))
        End If
        If bByPostMethod Then
            Dim xmlNodos As Xml.XmlNodeList = Nothing
            Try
                xmlNodos = Utils.GetXMLRequestPOSTMethod("sms_sendBulk", params)
            Catch ex As Exception
                Throw New System.Exception(My.Translates.Messages.SMS_not_send_with_errors & vbCrLf & ex.Message)
            End Try
            Call GetCommonValues(xmlNodos)
            ' If the response has no enviados node, Enviados keeps its earlier value.
            If Utils.GetNodeInList("enviados", xmlNodos, True) IsNot Nothing Then
                strEnviados = Utils.GetNodeInList("enviados", xmlNodos, True)
            End If

        Else
            Dim oNav As XPath.XPathNavigator = Nothing
            Try
                oNav = Utils.GetXMLNavigator("sms_sendBulk", params)
            Catch ex As Exception
                Throw New System.Exception(My.Translates.Messages.SMS_not_send_with_errors & vbCrLf & ex.Message)
            End Try
            Call GetCommonValues(oNav)
            If oNav.SelectSingleNode("enviados") IsNot Nothing Then
                strEnviados = oNav.SelectSingleNode("enviados").Value
            End If
        End If

        If Not Done Then
            ' Comparing Errx with Nothing is true for a missing or empty string. With no Errx and
            ' no Enviados, the generic message is thrown. With Enviados but no Errx, Errx is set
            ' to SMS_not_send and ErrCount to -1 before ErrxTranslated's text is thrown. Otherwise
            ' the generic message is thrown with the translated error appended.
            If Errx = Nothing Then
                If Enviados = Nothing Then
                    Throw New System.Exception(My.Translates.Messages.SMS_not_send)
                Else
                    Errx = "SMS_not_send"
                    ErrCount = -1
                    Throw New System.Exception(ErrxTranslated(True))
                End If

            Else
                Throw New System.Exception(My.Translates.Messages.SMS_not_send & ErrxTranslated(True))
            End If
        End If
    End Sub
End Class
