Imports System.Xml.XPath

''' <summary>
''' Loads one page of messages from a folder into SMSs, optionally sorted, along with the paging
''' values the gateway returns.
''' </summary>
Public Class sms_getFolderContent
    Inherits sms_CommonAttributes

    'getFolderContent (userlogin, userpwd, Folder(cv movs de escritura y canvia dir), showMsgs[,IniMsgs]): retornará la lista de todos los mensajes del FOLDER dado a partir de IniMsgs y para un total de showMsgs mensajes. Yo he decidido retornar las vars : strcipient, date, text, status, from, id. Si IniMsgs no esta especificado, tomará el primero.
    Private Const k_strFolderValue As String = "ENVIO"
    Private strFolder As String
    Private iStart As Integer
    Private iShow As Integer
    Private iEnd As Integer
    Private oSMSs As List(Of SMS)
    Private inMsgs As Integer
    Private iRStart As Integer
    Private iRShow As Integer
    Private iREnd As Integer
    Private eSortBy As Globals.eSortType = Globals.eSortType.None

    ''' <summary>
    ''' Nessun ordinamento in loop di GetSMSIterator
    ''' </summary>
    Public Property SortBy As Globals.eSortType
        Get
            Return eSortBy
        End Get
        Set(value As Globals.eSortType)
            eSortBy = value
        End Set
    End Property

    Public Property Folder As String
        Get
            Return strFolder
        End Get
        Set(value As String)
            strFolder = value
        End Set
    End Property

    Public Property Start As Integer
        Get
            Return iStart
        End Get
        Set(value As Integer)
            iStart = value
        End Set
    End Property

    Public Property Show() As Integer
        Get
            Return iShow
        End Get
        Set(value As Integer)
            iShow = value
        End Set
    End Property

    Public Property ToEnd As Integer
        Get
            Return iEnd
        End Get
        Set(value As Integer)
            iEnd = value
        End Set
    End Property

    Public Property SMSs As List(Of SMS)
        Get
            Return oSMSs
        End Get
        Set(value As List(Of SMS))
        End Set
    End Property

    Public Property nMsgs As Integer
        Get
            Return inMsgs
        End Get
        Set(value As Integer)
            inMsgs = value
        End Set
    End Property


    Public Property RStart As Integer
        Get
            Return iRStart
        End Get
        Set(value As Integer)
            iRStart = value
        End Set
    End Property

    Public Property RShow As Integer
        Get
            Return iRShow
        End Get
        Set(value As Integer)
            iRShow = value
        End Set
    End Property

    Public Property REnd As Integer
        Get
            Return iREnd
        End Get
        Set(value As Integer)
            iREnd = value
        End Set
    End Property
    ''' <summary>
    ''' Unlike the address book and list calls, show, start and end are always sent, even when zero.
    ''' bIncludeProgrammed adds programmed=True to the request.
    ''' </summary>
    Public Sub Execute(ByVal iStartValue As Integer, ByVal iShowValue As Integer, ByVal iEndValue As Integer, Optional ByVal strFolderValue As String = k_strFolderValue, Optional ByVal bIncludeProgrammed As Boolean = True)
        Me.InitializeExecute()
        Show = iShowValue
        Start = iStartValue
        ToEnd = iEndValue
        Folder = strFolderValue

        ' Quand inviamo in parametri, questi VALORE DEVONO essere obrigatorii de ritornar
        params.Add(New Parametro("show", iShow))
        params.Add(New Parametro("start", iStart))
        params.Add(New Parametro("end", iEnd))
        params.Add(New Parametro("folder", strFolder))
        If bIncludeProgrammed Then
            params.Add(New Parametro("programmed", True))
        End If

        Dim navXMLNavig As XPathNavigator = Nothing
        Try
            navXMLNavig = Utils.GetXMLNavigator("sms_getFolderContent", params)
        Catch ex As Exception
            Throw New Exception(My.Translates.Messages.Not_folder_content_loaded_with_errors + vbCrLf + ex.Message)
        End Try

        ' Done is checked before any payload node is read, so a refused call reports the gateway's
        ' translated error.
        Me.GetCommonValues(navXMLNavig)

        If Not Done Then
            Throw New Exception(My.Translates.Messages.Not_folder_content_loaded + Me.ErrxTranslated())
        End If

        ' Any failure while reading the messages is rethrown with the folder-content message and
        ' the translated errors appended.
        Try ' questo codice dipende dalla traduzione
            nMsgs = navXMLNavig.SelectSingleNode("nMsgs").Value
            Dim iterMesg As XPathNodeIterator = navXMLNavig.Select("msgs/msg")
            Dim msg As SMS
            Dim iterRcpt As XPathNodeIterator

            oSMSs = New List(Of SMS)
            While iterMesg.MoveNext()
                ' Qua iterRcpt indica nuna riga con piu di un normale SMS. Questo succede perchè l'SMS é stato spedito più volte.
                ' Qua sotto a creare tutti questi SMS.
                msg = New SMS()

                ' Each rcpt becomes one recipient of the same SMS, so a message sent to several
                ' numbers is a single entry.
                iterRcpt = iterMesg.Current.Select("rcpt")
                While iterRcpt.MoveNext()
                    msg.Destinatario.Add(New Address(iterRcpt.Current.SelectSingleNode("name").Value, iterRcpt.Current.SelectSingleNode("number").Value))
                End While

                msg.Id = iterMesg.Current.SelectSingleNode("id").Value
                msg.DateTimeSend = iterMesg.Current.SelectSingleNode("date").Value
                msg.Text = iterMesg.Current.SelectSingleNode("text").Value
                ' Passes the outer XML rather than the text, because the Status setter needs the
                ' element's "s" attribute.
                msg.Status = iterMesg.Current.SelectSingleNode("status").OuterXml
                msg.From = iterMesg.Current.SelectSingleNode("from").Value
                ' Each SMS carries the sort key, because List.Sort goes through SMS.CompareTo.
                msg.SortBy = SortBy
                oSMSs.Add(msg)

                ' Stops after Show messages when ToEnd is below nMsgs, otherwise after nMsgs. For
                ' example, Show 20, ToEnd 19 and nMsgs 150 keep 20.
                If oSMSs.Count = IIf(ToEnd < nMsgs, Show, nMsgs) Then
                    Exit While
                End If
            End While
            ' With None, the order of the reply is kept.
            If SortBy <> Globals.eSortType.None Then
                Console.WriteLine("Vai ordenar :" + Now.TimeOfDay.ToString)
                oSMSs.Sort()
                Console.WriteLine("Ordenado :" + Now.TimeOfDay.ToString)
            End If

            RStart = navXMLNavig.SelectSingleNode("start").Value
            RShow = navXMLNavig.SelectSingleNode("show").Value
            REnd = navXMLNavig.SelectSingleNode("end").Value

        Catch ex As Exception
            Throw New Exception(My.Translates.Messages.Not_folder_content_loaded + vbCrLf + ex.Message + Me.ErrxTranslated())
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the default folder with programmed=True and no paging parameters. It returns the raw
    ''' msg iterator and leaves parsing and sorting to the caller.
    ''' </summary>
    Public Function GetSMSIterator() As XPathNodeIterator
        Me.InitializeExecute()
        Folder = k_strFolderValue

        ' Quand inviamo in parametri, questi VALORE DEVONO essere obrigatorii de ritornar
        params.Add(New Parametro("folder", strFolder))
        params.Add(New Parametro("programmed", True))

        Dim iterMesg As XPathNodeIterator = Nothing
        Dim navXMLNavig As XPathNavigator = Nothing
        Try
            navXMLNavig = Utils.GetXMLNavigator("sms_getFolderContent", params)
        Catch ex As Exception
            Throw New Exception(My.Translates.Messages.Not_address_book_loaded_with_errors + vbCrLf + ex.Message)
        End Try

        Me.GetCommonValues(navXMLNavig)

        ' Done is checked before the counts are read, so a failed reply throws here with its
        ' translated errors.
        If Not Done Then
            Throw New Exception(My.Translates.Messages.Not_folder_content_loaded + Me.ErrxTranslated())
        End If

        nMsgs = navXMLNavig.SelectSingleNode("nMsgs").Value
        RStart = navXMLNavig.SelectSingleNode("start").Value
        RShow = navXMLNavig.SelectSingleNode("show").Value
        REnd = navXMLNavig.SelectSingleNode("end").Value

        iterMesg = navXMLNavig.Select("msgs/msg")
        Console.WriteLine("Cargado :" + Now.TimeOfDay.ToString)
        Return iterMesg
    End Function
End Class
