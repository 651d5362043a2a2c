' Builds paged lists of summarised SMS messages from an XML folder listing, with an optional
' substring filter on one element and a chosen sort order. GetSMSFilter turns a filter kind and
' value into an element path and search value. GetSMS then takes one of three routes. It can page
' directly through sms_getFolderContent.Execute, serve a slice of the cached collection in
' Globals.lColSMS when that cache's filter and sort key match, or rebuild that cache by walking
' the XML iterator. ColOfSMS records the filter, sort key and direction the cache was built with,
' so later calls can compare against them.
Imports TorsaNix

Public Class UtilsSMS
    Public Enum eTypeFilterSMS 'TipoFiltroSMS
        From
        Name
        Number
        Text
        DateSend
    End Enum

    ''' <summary>
    ''' Returns Nothing when the kind has no mapped path or the value is missing, and GetSMS treats
    ''' that as no filter.
    ''' </summary>
    Public Shared Function GetSMSFilter(eType As eTypeFilterSMS, strValue As String) As FilterXML
        Dim strElementValue As String = Nothing 'Ruta del nodo en xml que se desea filtrar
        Select Case eType
            Case eTypeFilterSMS.From
                strElementValue = "from"

            Case eTypeFilterSMS.Name
                strElementValue = "rcpt/name"

            Case eTypeFilterSMS.Number
                strElementValue = "rcpt/number"

            Case eTypeFilterSMS.Text
                strElementValue = "text"

            Case eTypeFilterSMS.DateSend
                strElementValue = "date"
                If IsDate(strValue) Then
                    ' Pads month and day to two digits by turning the spaces from Space(2 -
                    ' length) into zeros. A month of 3 becomes "03", while 12 gets no padding,
                    ' giving year-MM-dd. Non-date input passes through unchanged.
                    strValue = CStr(CDate(strValue).Year) & "-" & Space(2 - CDate(strValue).Month.ToString.Length).Replace(" ", 0) & CDate(strValue).Month & "-" & Space(2 - CDate(strValue).Day.ToString.Length).Replace(" ", 0) & CDate(strValue).Day
                End If
        End Select

        ' In VB, comparing a string with = Nothing is also true for an empty string, so an empty
        ' filter value yields no filter.
        If strElementValue = Nothing Or strValue = Nothing Then
            Return Nothing
        Else
            Return New FilterXML(strElementValue, strValue)
        End If
    End Function

    ''' <summary>
    ''' Quotes a value as an XPath literal. It uses single quotes unless the value contains one, and
    ''' double quotes unless it contains both. Otherwise it splits on single quotes, so it's becomes
    ''' concat('it',"'",'s'). A Nothing value gives ''.
    ''' </summary>
    Private Shared Function XPathLiteral(strValue As String) As String
        If strValue Is Nothing OrElse Not strValue.Contains("'") Then
            Return "'" & strValue & "'"
        ElseIf Not strValue.Contains("""") Then
            Return """" & strValue & """"
        Else
            Return "concat('" & strValue.Replace("'", "',""'"",'") & "')"
        End If
    End Function

    ''' <summary>
    ''' iStart is ByRef because it is reset to 0 when the filter or ordering changes. iTotal
    ''' receives the full count, not the page size.
    ''' </summary>
    Public Shared Function GetSMS(bLocal As Boolean, ByRef iStart As Int32, iMaxShow As Int32, iTypeFilterSMS As UtilsSMS.eTypeFilterSMS, strValueFilter As String, iSortSMS As TorsaNix.Globals.eSortType, ByRef iTotal As Int32, bDescendent As Boolean) As List(Of TorsaNix.SMS)
        ' A negative sort value falls back to date order.
        If iSortSMS < 0 Then iSortSMS = TorsaNix.Globals.eSortType.DateTime

        Dim fltrSMS As FilterXML = GetSMSFilter(iTypeFilterSMS, strValueFilter)
        Dim iterator As System.Xml.XPath.XPathNodeIterator = Nothing
        Dim iMax As Int32 = iMaxShow

        Dim prtSMS As New sms_getFolderContent
        prtSMS.SortBy = iSortSMS

        ' Direct paging applies only when bLocal is false, there is no filter and the sort is by
        ' date. The cache is neither read nor replaced on this route.
        If (Not bLocal) AndAlso fltrSMS Is Nothing AndAlso iSortSMS = TorsaNix.Globals.eSortType.DateTime Then
            'La manera + sencilla de obtener los SMS sin modificar los parámetros...
            prtSMS.Execute(iStart, iMaxShow, iStart + iMaxShow - 1, "ENVIO", True)
            iTotal = prtSMS.nMsgs

            Return prtSMS.SMSs
        ElseIf bLocal AndAlso Globals.lColSMS IsNot Nothing AndAlso TorsaNix.Utils.EqualsFilterXML(Globals.lColSMS.Filter, fltrSMS) AndAlso Globals.lColSMS.SortBy = iSortSMS Then
            ' Clamps the page to the items left. With 25 items, iStart 20 and iMaxShow 10, the
            ' test 30 >= 25 gives iMax 5.
            iMax = IIf(iMaxShow + iStart >= Globals.lColSMS.Col.Count, Globals.lColSMS.Col.Count - iStart, iMaxShow)
            iTotal = Globals.lColSMS.Col.Count

            If Globals.lColSMS.Descendent <> bDescendent Then
                ' The reverse is done in place and the new direction is recorded, so the next hit
                ' sees the list in this order.
                Globals.lColSMS.Col.Reverse()
                Globals.lColSMS.Descendent = bDescendent
            End If

            Return Globals.lColSMS.Col.GetRange(iStart, iMax)
        End If

        Dim fltrOld As FilterXML = Nothing
        Dim iSortOld As TorsaNix.Globals.eSortType = TorsaNix.Globals.eSortType.DateTime
        Dim bDescOld As Boolean = False
        ' Keeps the previous settings before the cache is replaced, so the reset of iStart below
        ' can compare them.
        If Globals.lColSMS IsNot Nothing Then 'Guardamos los datos antiguos
            fltrOld = Globals.lColSMS.Filter
            iSortOld = Globals.lColSMS.SortBy
            bDescOld = Globals.lColSMS.Descendent
        End If

        Globals.lColSMS = New ColOfSMS()
        iterator = prtSMS.GetSMSIterator

        If Not fltrSMS Is Nothing Then 'Aplicamos el filtro, si hay alguno...
            ' The element path is inserted as-is and only the value is quoted. A Name filter on
            ' abc gives msgs/msg[contains(rcpt/name,'abc')].
            iterator = iterator.Current.Select("msgs/msg[contains(" & fltrSMS.Element & "," & XPathLiteral(fltrSMS.ValueToFind) & ")]")
        End If

        While iterator.MoveNext
            Dim smsAux As New TorsaNix.SMS() 'Mensaje resumido
            Dim iterAux As System.Xml.XPath.XPathNodeIterator = iterator.Current.Select("rcpt")

            While iterAux.MoveNext
                ' Each rcpt node adds one name and number pair, so a message can list several
                ' recipients.
                smsAux.Destinatario.Add(New Address(iterAux.Current.SelectSingleNode("name").Value, iterAux.Current.SelectSingleNode("number").Value))
            End While

            smsAux.Id = CInt(iterator.Current.SelectSingleNode("id").Value)
            smsAux.DateTimeSend = iterator.Current.SelectSingleNode("date").Value
            smsAux.Text = iterator.Current.SelectSingleNode("text").Value
            ' Status keeps the element's markup through OuterXml, while the other fields take the
            ' text value.
            smsAux.Status = iterator.Current.SelectSingleNode("status").OuterXml
            smsAux.From = iterator.Current.SelectSingleNode("from").Value
            smsAux.SortBy = iSortSMS
            Globals.lColSMS.Col.Add(smsAux)
        End While

        ' Date order is kept as returned. Other keys are sorted. Either is reversed for descending.
        If iSortSMS <> TorsaNix.Globals.eSortType.DateTime Then
            ' Uses the default comparison of SMS; each item was given the sort key just above.
            Globals.lColSMS.Col.Sort()
        End If
        If bDescendent Then Globals.lColSMS.Col.Reverse()

        ' On the first build the old values default to no filter, date order and ascending, so a
        ' matching request keeps iStart.
        If Not Globals.lColSMS Is Nothing AndAlso Not TorsaNix.Utils.EqualsFilterXML(fltrOld, fltrSMS) Then
            iStart = 0
        ElseIf iSortOld = iSortSMS AndAlso bDescOld = bDescendent Then
            'nada
        Else
            iStart = 0
        End If

        iMax = IIf(iMaxShow + iStart >= Globals.lColSMS.Col.Count, Globals.lColSMS.Col.Count - iStart, iMaxShow)

        ' These are the values the cache-hit test compares on later calls.
        Globals.lColSMS.Filter = fltrSMS
        Globals.lColSMS.SortBy = iSortSMS
        Globals.lColSMS.Descendent = bDescendent

        iTotal = Globals.lColSMS.Col.Count
        Return Globals.lColSMS.Col.GetRange(iStart, iMax)
    End Function
End Class

''' <summary>
''' Holds the cached message list together with the filter, sort key and direction that produced it.
''' </summary>
Public Class ColOfSMS
    Private fltr As FilterXML
    Private iSort As TorsaNix.Globals.eSortType
    Private bDescendent As Boolean
    Private list As List(Of SMS)

    Public Sub New(Optional ByVal filter As FilterXML = Nothing)
        fltr = filter
        list = New List(Of SMS)
    End Sub

    Public Property Filter As FilterXML
        Set(value As FilterXML)
            fltr = value
        End Set
        Get
            Return fltr
        End Get
    End Property

    Public Property SortBy As TorsaNix.Globals.eSortType
        Set(value As TorsaNix.Globals.eSortType)
            iSort = value
        End Set
        Get
            Return iSort
        End Get
    End Property

    Public Property Descendent As Boolean
        Set(value As Boolean)
            bDescendent = value
        End Set
        Get
            Return bDescendent
        End Get
    End Property

    Public Property Col As List(Of SMS)
        Set(value As List(Of SMS))
            list = value
        End Set
        Get
            Return list
        End Get
    End Property
End Class
