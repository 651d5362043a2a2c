' Sends one SMS through the gateway, optionally scheduled and optionally by POST. Execute stores
' the inputs in properties and builds params from them. It checks the recipient number only when
' the send is scheduled. It then sends the request by POST or through a navigator and checks Done
' through GetCommonValues for whichever result type came back.
Imports System.Web
Imports System.Xml

Public Class sms_send
    Inherits sms_CommonAttributes

    'Propiedades 

    Private strSms As String
    Private strSms_to As String
    Private strRemite As String
    Private strIp As String
    Private iWaitMinutes As Integer

    'Propiedades públicas
    Public Property Sms() As String
        Get
            ' The getter URL-encodes on every read, so params receives the encoded text (for
            ' example, a space becomes a plus sign), while the field keeps the raw message.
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

    'Métodos
    Public Sub Execute(ByVal strRemitente As String, ByVal strDestinatario As String, ByVal strSmsValue As String, _
                        ByVal strIpValue As String, Optional ByVal iProgramar As Integer = Nothing, _
                        Optional ByVal bByPostMethod As Boolean = False, _
                        Optional ByVal bUnicode As Boolean = False)

        Call InitializeExecute()

        Sms = strSmsValue
        Sms_to = strDestinatario
        Remite = strRemitente
        Ip = strIpValue
        ' The optional iProgramar defaults to Nothing, which is 0 for an Integer, so an
        ' unscheduled send never adds programar.
        WaitMinutes = iProgramar
        params.Add(New Parametro("sms", Sms))
        params.Add(New Parametro("sms_to", Sms_to))
        params.Add(New Parametro("remite", Remite))
        params.Add(New Parametro("ip", Ip))
        params.Add(New Parametro("unicode", IIf(bUnicode, "s", "n")))
        If WaitMinutes > 0 Then
            params.Add(New Parametro("programar", WaitMinutes))
            ' The number check applies only to scheduled sends and runs before any request, so an
            ' invalid recipient throws without contacting the gateway.
            If Not Utils.IsTfnoNumberCorrect(Sms_to) Then
                Throw New System.Exception(My.Translates.ErrorsAPI.ErrorsAPI.ERROR_SEND_SMS_PARAM_PHONE_)
            End If
        End If
        ' The two branches differ only in transport and result type. GetCommonValues receives a
        ' node list after POST and a navigator otherwise.
        If bByPostMethod Then
            Dim xmlNodos As Xml.XmlNodeList = Nothing
            Try
                xmlNodos = Utils.GetXMLRequestPOSTMethod("sms_send", params)
            Catch ex As Exception
                Throw New System.Exception(My.Translates.Messages.SMS_not_send_with_errors & vbCrLf & ex.Message)
            End Try
            Call GetCommonValues(xmlNodos)

        Else
            Dim oNav As XPath.XPathNavigator = Nothing
            Try
                oNav = Utils.GetXMLNavigator("sms_send", params)
            Catch ex As Exception
                Throw New System.Exception(My.Translates.Messages.SMS_not_send_with_errors & vbCrLf & ex.Message)
            End Try
            Call GetCommonValues(oNav)

        End If

        If Not Done Then
            Throw New System.Exception(My.Translates.Messages.SMS_not_send & ErrxTranslated(True))
        End If
    End Sub
End Class
