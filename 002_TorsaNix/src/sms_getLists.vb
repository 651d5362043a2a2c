Imports System.Xml.XPath

''' <summary>
''' Loads one page of distribution lists, each with its recipients sorted, into Lists.
''' </summary>
Public Class sms_getLists
    Inherits sms_CommonAttributes

    ' getLists (cuenta, password, [Start [, show[, End]]]): retornará la lista de todas las LISTAS con los DESTINATÁRIOS que tenemos en la cuenta. la búsqueda está limitada por los valores de start, show y end (como lo mismo que funcionaba la función de gestión de los mensajes tipo consigue2). Si start no esta especificado se buscara des del principio. Si End no esta especificado, se buscara hasta el final. Si show no esta especificado, retornara todos. Las vars retornadas son: nListas, listas.
    Private iStart As Integer
    Private iShow As Integer
    Private iEnd As Integer
    Private arrList As List(Of ListDistr)
    Private iRStart As Integer
    Private iRShow As Integer
    Private iREnd As Integer
    Private inListas As Integer

    Public Property Start As Integer
        Get
            Return iStart
        End Get
        Set(value As Integer)
            iStart = value
        End Set
    End Property

    Public Property Show As Integer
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

    Public Property Lists As List(Of ListDistr)
        Get
            Return arrList
        End Get
        Set(value As List(Of ListDistr))
            arrList = value
        End Set
    End Property

    Public Property nListas As Integer
        Get
            Return inListas
        End Get
        Set(value As Integer)
            inListas = value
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
    ''' Zero, the default, for show or end means that parameter is not sent. Start is always sent.
    ''' </summary>
    Public Sub Execute(Optional ByVal iStartValue As Integer = Nothing, Optional ByVal iShowValue As Integer = Nothing, Optional ByVal iEndValue As Integer = Nothing)
        Me.InitializeExecute()
        Start = iStartValue
        Show = iShowValue
        ToEnd = iEndValue

        ' Quand inviamo in parametri, questi VALORE DEVONO essere obrigatorii de ritornar
        params.Add(New Parametro("start", iStart))
        ' An Integer compared with Nothing is compared with 0, so an explicit 0 is omitted too.
        If iShow <> Nothing Then
            params.Add(New Parametro("show", iShow))
        End If
        If iEnd <> Nothing Then
            params.Add(New Parametro("end", iEnd))
        End If

        Dim navXMLNavig As XPathNavigator = Nothing
        Try
            navXMLNavig = Utils.GetXMLNavigator("sms_getLists", params)
        Catch ex As Exception
            Throw New Exception(My.Translates.Messages.Lists_not_all_right_with_error + vbCrLf + ex.Message)
        End Try
        Me.GetCommonValues(navXMLNavig)

        If Not Done Then
            Throw New Exception(My.Translates.Messages.Lists_not_all_right + Me.ErrxTranslated())
        End If
        ' Parsing is not wrapped in a handler, so a missing node throws straight to the caller.
        nListas = navXMLNavig.SelectSingleNode("nListas").Value
        ' With no end requested, reading runs to the last index. For example, nListas 8 gives
        ' ToEnd 7.
        If iEnd = Nothing Then
            ToEnd = nListas - 1
        End If

        Dim iterLists As XPathNodeIterator = navXMLNavig.Select("lists/list")
        arrList = New List(Of ListDistr)()
        While iterLists.MoveNext()
            Dim listDistribe As New ListDistr()
            listDistribe.Name = iterLists.Current.SelectSingleNode("name").Value
            listDistribe.nRcpts = iterLists.Current.SelectSingleNode("nRcpts").Value

            listDistribe.Addresses = New ColOfAddress()

            Dim iterRcpts As XPathNodeIterator = iterLists.Current.Select("rcpts/rcpt")
            While iterRcpts.MoveNext()
                Dim oAddress As New Address()

                oAddress.Id = iterRcpts.Current.SelectSingleNode("id").Value
                oAddress.Name = iterRcpts.Current.SelectSingleNode("name").Value
                oAddress.Number = iterRcpts.Current.SelectSingleNode("number").Value
                listDistribe.Addresses.Add(oAddress)
            End While
            ' Recipients are sorted within each list.
            listDistribe.Addresses.Sort()

            arrList.Add(listDistribe)

            ' Stops at ToEnd + 1 lists, or at nListas when ToEnd is past the end. For example,
            ' ToEnd 4 out of 8 stops at 5.
            If arrList.Count = IIf(ToEnd < nListas, ToEnd + 1, nListas) Then
                Exit While
            End If
        End While
        ' Sorted after the cut-off with the default comparer for ListDistr.
        arrList.Sort()

        RStart = navXMLNavig.SelectSingleNode("start").Value
        REnd = navXMLNavig.SelectSingleNode("end").Value
        RShow = navXMLNavig.SelectSingleNode("show").Value
    End Sub
End Class
