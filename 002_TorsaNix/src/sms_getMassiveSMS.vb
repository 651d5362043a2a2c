''' <summary>
''' Fetches one page of bulk-sent messages from the gateway and turns each returned msg node into an
''' SMS with its recipients. Execute stores the requested show, start and end values and adds them
''' to params after InitializeExecute. It then checks Done through GetCommonValues and walks
''' msgs/msg until the list reaches the expected size. The R-prefixed properties hold the start,
''' show and end values that the response reports, kept apart from the requested ones.
''' </summary>
Public Class sms_getMassiveSMS
    Inherits sms_CommonAttributes

    'Propiedades 
    Private iStart As Integer
    Private iShow As Integer
    Private iEnd As Integer
    Private oSMSs As List(Of SMS)
    Private inMsgs As Integer

    Private iRStart As Integer
    Private iRShow As Integer
    Private iREnd As Integer

    'Propiedades públicas
    Public Property Start() As Integer
        Get
            Return iStart
        End Get
        Set(ByVal value As Integer)
            iStart = value
        End Set
    End Property

    Public Property Show() As Integer
        Get
            Return iShow
        End Get
        Set(ByVal value As Integer)
            iShow = value
        End Set
    End Property

    Public Property ToEnd() As Integer
        Get
            Return iEnd
        End Get
        Set(ByVal value As Integer)
            iEnd = value
        End Set
    End Property


    Public Property SMSs() As List(Of SMS)
        Get
            Return oSMSs
        End Get
        Set(ByVal value As List(Of SMS))
            oSMSs = value
        End Set
    End Property

    Public Property nMsgs() As Integer
        Get
            Return inMsgs
        End Get
        Set(ByVal value As Integer)
            inMsgs = value
        End Set
    End Property

    Public Property RStart() As Integer
        Get
            Return iRStart
        End Get
        Set(ByVal value As Integer)
            iRStart = value
        End Set
    End Property

    Public Property RShow() As Integer
        Get
            Return iRShow
        End Get
        Set(ByVal value As Integer)
            iRShow = value
        End Set
    End Property

    Public Property REnd() As Integer
        Get
            Return iREnd
        End Get
        Set(ByVal value As Integer)
            iREnd = value
        End Set
    End Property

    'Métodos
    Public Sub Execute(ByVal iStartValue As Integer, ByVal iShowValue As Integer, ByVal iEndValue As Integer)
        ' InitializeExecute runs first, before this call adds its three parameters to params.
        Call InitializeExecute()

        Show = iShowValue
        Start = iStartValue
        ToEnd = iEndValue
        params.Add(New Parametro("show", iShow))
        params.Add(New Parametro("start", iStart))
        params.Add(New Parametro("end", iEnd))
        Dim oNav As XPath.XPathNavigator = Nothing
        Dim oNavgs As XPath.XPathNodeIterator
        Try
            oNav = Utils.GetXMLNavigator("sms_getMassiveSMS", params)
        Catch ex As Exception
            Throw New System.Exception(My.Translates.Messages.Not_massive_SMS_with_error & vbCrLf & ex.Message)
        End Try
        ' A failed request throws before nMsgs or any message is read, and the translated gateway
        ' error is appended to the message.
        Call GetCommonValues(oNav)
        If Not Done Then
            Throw New System.Exception(My.Translates.Messages.Not_massive_SMS & ErrxTranslated(True))
        End If

        nMsgs = oNav.SelectSingleNode("nMsgs").Value
        oNavgs = oNav.Select("msgs/msg")
        ' A new list is built on every call, so SMSs never carries messages from an earlier page.
        oSMSs = New List(Of SMS)
        While oNavgs.MoveNext
            Dim mMsg As New SMS, oNavDst As XPath.XPathNodeIterator
            Dim oAddress As Address

            ' Each rcpt child becomes one Address. A message with no rcpt nodes adds nothing to
            ' Destinatario.
            oNavDst = oNavgs.Current.Select("rcpt")
            While oNavDst.MoveNext
                oAddress = New Address
                oAddress.Name = oNavDst.Current.SelectSingleNode("name").Value
                oAddress.Number = oNavDst.Current.SelectSingleNode("number").Value
                mMsg.Destinatario.Add(oAddress)
            End While

            mMsg.Id = oNavgs.Current.SelectSingleNode("id").Value
            mMsg.DateTimeSend = oNavgs.Current.SelectSingleNode("date").Value
            mMsg.Text = oNavgs.Current.SelectSingleNode("text").Value
            ' Status takes the node's OuterXml, so it keeps the status element's markup. The other
            ' fields take only the text.
            mMsg.Status = oNavgs.Current.SelectSingleNode("status").OuterXml
            mMsg.From = oNavgs.Current.SelectSingleNode("from").Value
            SMSs.Add(mMsg)
            ' The loop stops when the count reaches ToEnd + 1, or nMsgs when ToEnd is not below
            ' nMsgs. For example, ToEnd 9 with nMsgs 25 stops at 10 messages, and ToEnd 30 with
            ' nMsgs 25 stops at 25. If there are fewer msg nodes, the loop ends when they run out.
            If SMSs.Count = IIf(ToEnd < nMsgs, ToEnd + 1, nMsgs) Then '+1 porque Start empieza en cero
                Exit While
            End If
        End While

        ' The window values returned by the gateway are read only after all messages have been
        ' parsed.
        RStart = oNav.SelectSingleNode("start").Value
        RShow = oNav.SelectSingleNode("show").Value
        REnd = oNav.SelectSingleNode("end").Value

    End Sub

End Class
