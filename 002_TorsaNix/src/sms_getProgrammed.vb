''' <summary>
''' Loads scheduled messages from the gateway for a given state and paging window. Execute sends
''' show, start, end and state and checks Done through GetCommonValues. It then builds an SMS list
''' whose Status carries the scheduled send date, and sorts it when SortBy is not None.
''' GetSMSIterator takes a lighter path: it requests sms_getFolderContent with only the state, fills
''' the counts and the returned window, and gives the raw msgs/msg iterator to the caller instead of
''' building SMS objects.
''' </summary>
Public Class sms_getProgrammed
    Inherits sms_CommonAttributes

    'Propiedades 
    Private Const k_strState As String = "N"

    Private strState As String
    Private iStart As Integer
    Private iShow As Integer
    Private iEnd As Integer
    Private oSMSs As List(Of SMS)
    Private inMsgs As Integer
    Private iRStart As Integer
    Private iRShow As Integer
    Private iREnd As Integer

    ''' <summary>
    ''' None leaves the list in the order the gateway returned it.
    ''' </summary>
    Private eSortBy As eSortType = eSortType.None
    'Propiedades públicas
    Public Property SortBy() As eSortType
        Get
            Return eSortBy
        End Get
        Set(ByVal value As eSortType)
            eSortBy = value
        End Set
    End Property

    Public Property State() As String
        Get
            Return strState
        End Get
        Set(ByVal value As String)
            strState = value
        End Set
    End Property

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
    Public Sub Execute(ByVal iStartValue As Integer, ByVal iShowValue As Integer, ByVal iEndValue As Integer, Optional ByVal strStateValue As String = k_strState)
        ' InitializeExecute runs before the four parameters are added to params.
        Call InitializeExecute()

        Show = iShowValue
        Start = iStartValue
        ToEnd = iEndValue
        State = strStateValue

        params.Add(New Parametro("show", iShow))
        params.Add(New Parametro("start", iStart))
        params.Add(New Parametro("end", iEnd))
        params.Add(New Parametro("state", strState))

        Dim oNav As XPath.XPathNavigator = Nothing
        Try
            oNav = Utils.GetXMLNavigator("sms_getProgrammed", params)
        Catch ex As Exception
            Throw New System.Exception(My.Translates.Messages.Not_folder_content_loaded_with_errors & vbCrLf & ex.Message)
        End Try
        ' Done is checked before any payload node is read, so a refused call reports the
        ' gateway's translated error.
        Call GetCommonValues(oNav)
        If Not Done Then
            Throw New System.Exception(My.Translates.Messages.Not_folder_content_loaded & ErrxTranslated(True))
        End If
        ' Any exception in this block is caught below and rethrown with
        ' Not_folder_content_loaded and ErrxTranslated appended.
        Try
            nMsgs = oNav.SelectSingleNode("nMsgs").Value
            Dim Msgs As XPath.XPathNodeIterator = oNav.Select("msgs/msg")

            ' The list is rebuilt on each call, so repeated calls do not accumulate messages.
            oSMSs = New List(Of SMS)
            While Msgs.MoveNext
                Dim oSMS As New SMS
                Dim iterRcpt = Msgs.Current.Select("rcpt")
                While iterRcpt.MoveNext
                    ' Each rcpt node adds one Address built from its name and number.
                    oSMS.Destinatario.Add(New Address(iterRcpt.Current.SelectSingleNode("name").Value, _
                                                   iterRcpt.Current.SelectSingleNode("number").Value))
                End While
                oSMS.Id = Msgs.Current.SelectSingleNode("id").Value
                oSMS.DateTimeSend = Msgs.Current.SelectSingleNode("date").Value
                oSMS.Text = Msgs.Current.SelectSingleNode("text").Value
                ' Status is built here rather than read from a single node: it is the prefix plus
                ' the date_send text, while the date node supplies DateTimeSend.
                oSMS.Status = "Programado: " & Msgs.Current.SelectSingleNode("date_send").Value
                oSMS.From = Msgs.Current.SelectSingleNode("from").Value
                ' SortBy is copied onto every item before the list's default Sort runs further
                ' down.
                oSMS.SortBy = SortBy
                SMSs.Add(oSMS)
                ' When ToEnd is below nMsgs the loop stops at Show items, otherwise at nMsgs. For
                ' example, Show 20, ToEnd 19 and nMsgs 50 stop at 20, and ToEnd 60 with nMsgs 50
                ' stops at 50.
                If SMSs.Count = IIf(ToEnd < nMsgs, Show, nMsgs) Then
                    Exit While
                End If
            End While
            ' Sorting happens after the cap, so only the collected page is reordered. The two
            ' console lines log the time before and after the sort.
            If SortBy <> eSortType.None Then
                Console.WriteLine("Vai ordenar :" + Now.TimeOfDay.ToString)
                SMSs.Sort()
                Console.WriteLine("Ordenado :" + Now.TimeOfDay.ToString)
            End If
            ' The returned window is read inside the Try, so a missing start, show or end node
            ' also ends in the rethrown message.
            RStart = oNav.SelectSingleNode("start").Value
            RShow = oNav.SelectSingleNode("show").Value
            REnd = oNav.SelectSingleNode("end").Value
        Catch ex As Exception
            Throw New System.Exception(My.Translates.Messages.Not_folder_content_loaded & vbCrLf & ex.Message & ErrxTranslated(True))
        End Try
    End Sub


    ''' <summary>
    ''' Returns the unparsed msgs/msg iterator so that the caller can walk the messages itself. SMSs
    ''' is left unchanged.
    ''' </summary>
    Public Function GetSMSIterator() As XPath.XPathNodeIterator
        Dim Msgs As XPath.XPathNodeIterator = Nothing

        Call InitializeExecute()

        ' This method adds only the state parameter, and always with the default value,
        ' overwriting any State set earlier.
        State = k_strState
        params.Add(New Parametro("state", State))

        Dim oNav As XPath.XPathNavigator = Nothing
        Try
            oNav = Utils.GetXMLNavigator("sms_getFolderContent", params)
        Catch ex As Exception
            Throw New System.Exception(My.Translates.Messages.Not_address_book_loaded_with_errors & vbCrLf & ex.Message)
        End Try
        Call GetCommonValues(oNav)
        If Not Done Then
            Throw New System.Exception(My.Translates.Messages.Not_folder_content_loaded & ErrxTranslated(True))
        End If

        ' The count and window are stored before returning, so the caller can read nMsgs and the
        ' R-prefixed properties alongside the iterator.
        nMsgs = oNav.SelectSingleNode("nMsgs").Value
        RStart = oNav.SelectSingleNode("start").Value
        RShow = oNav.SelectSingleNode("show").Value
        REnd = oNav.SelectSingleNode("end").Value
        Msgs = oNav.Select("msgs/msg")

        Console.WriteLine("Cargado :" + Now.TimeOfDay.ToString)
        Return Msgs

    End Function


End Class
