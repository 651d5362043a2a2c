Imports System.Xml.XPath

''' <summary>
''' Loads one page of the address book into Addresses, sorted, along with the paging values the
''' gateway returns.
''' </summary>
Public Class sms_getAddressBook
    Inherits sms_CommonAttributes

    ' getAddressBook (cuenta, password, [Start [, show[, End]]]) : devolverá la lista de todos los DESTINATÁRIOS del ADDRESSBOOK que tengan como mínimo un teléfono. La búsqueda está limitada por los valores de START, SHOW y END (como lo mismo que funcionaba la función de gestión de los mensajes tipo consigue2). Si start no esta especificado se buscara des del principio. Si End no esta especificado, se buscara hasta el final. Si show no esta especificado, retornara todos.
    ' QUESTO METODO NON USA UNA ENTRATA/USCITA DI TIPO XHTTP. PER QUESTO NO FUNIONA COI CARATTERI GRECI.
    Private iStart As Integer
    Public Property Start As Integer
        Get
            Return iStart
        End Get
        Set(value As Integer)
            iStart = value
        End Set
    End Property

    Private iShow As Integer
    Public Property Show As Integer
        Get
            Return iShow
        End Get
        Set(value As Integer)
            iShow = value
        End Set
    End Property

    Private iEnd As Integer
    Public Property ToEnd As Integer
        Get
            Return iEnd
        End Get
        Set(value As Integer)
            iEnd = value
        End Set
    End Property

    Private inAddresses As Integer
    Public Property nAddresses As Integer
        Get
            Return inAddresses
        End Get
        Set(value As Integer)
            inAddresses = value
        End Set
    End Property

    Private oAddresses As ColOfAddress
    Public Property Addresses As ColOfAddress
        Get
            Return oAddresses
        End Get
        Set(value As ColOfAddress)
            oAddresses = value
        End Set
    End Property

    Private iRStart As Integer
    Public Property RStart As Integer
        Get
            Return iRStart
        End Get
        Set(value As Integer)
            iRStart = value
        End Set
    End Property

    Private iRShow As Integer
    Public Property RShow As Integer
        Get
            Return iRShow
        End Get
        Set(value As Integer)
            iRShow = value
        End Set
    End Property

    Private iREnd As Integer
    Public Property REnd As Integer
        Get
            Return iREnd
        End Get
        Set(value As Integer)
            iREnd = value
        End Set
    End Property

    Private inListas As Integer
    Public Property nListas As Integer
        Get
            Return inListas
        End Get
        Set(value As Integer)
            inListas = value
        End Set
    End Property

    Private strListas As String
    Public Property Listas As String
        Get
            Return strListas
        End Get
        Set(value As String)
            strListas = value
        End Set
    End Property

    ''' <summary>
    ''' Zero, the default, for show or end means that parameter is not sent. Start is always sent.
    ''' </summary>
    Public Sub Execute(Optional ByVal iStartValue As Integer = Nothing, Optional ByVal iShowValue As Integer = Nothing, Optional ByVal iEndValue As Integer = Nothing)
        Me.InitializeExecute()
        Show = iShowValue
        Start = iStartValue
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
            navXMLNavig = Utils.GetXMLNavigator("sms_getAddressBook", params)
        Catch ex As Exception
            Throw New Exception(My.Translates.Messages.Not_address_book_loaded_with_errors + vbCrLf + ex.Message)
        End Try
        GetCommonValues(navXMLNavig)

        ' An empty book reports ERROR_AGENDA_VACIA and is accepted as an empty result. This test
        ' must come before the Done check.
        If Errx = "ERROR_AGENDA_VACIA" Then
            ' Perfetto.... La rubrica é vacía....
        ElseIf Not Done Then
            Throw New Exception(My.Translates.Messages.Not_address_book_loaded + Me.ErrxTranslated())
        End If

        ' Created before parsing, so Addresses is never Nothing after a successful reply, even if
        ' parsing fails.
        oAddresses = New ColOfAddress()

        ' Questo codice dipende dalla traduzione e dala versione
        Try
            ' Any failure below is swallowed. Addresses keeps the entries read so far, and later
            ' fields keep their earlier values.
            nAddresses = navXMLNavig.SelectSingleNode("nAddresses").Value
            ' With no end requested, reading runs to the last index. For example, nAddresses 25
            ' gives ToEnd 24.
            If iEnd = Nothing Then
                ToEnd = nAddresses - 1
            End If

            Dim iterAddr As XPathNodeIterator = navXMLNavig.Select("addresses/address")
            While iterAddr.MoveNext()
                Dim oAddress As New Address()
                oAddress.Id = iterAddr.Current.SelectSingleNode("id").Value
                oAddress.Name = iterAddr.Current.SelectSingleNode("name").Value
                oAddress.Number = iterAddr.Current.SelectSingleNode("number").Value

                oAddresses.Add(oAddress)

                ' Stops at ToEnd + 1 entries, or at nAddresses when ToEnd is past the end. For
                ' example, ToEnd 9 out of 25 stops at 10.
                If oAddresses.Count = IIf(ToEnd < nAddresses, ToEnd + 1, nAddresses) Then
                    Exit While
                End If
            End While
            ' Sorted after the cut-off, so only the kept entries are ordered.
            oAddresses.Sort()

            RStart = navXMLNavig.SelectSingleNode("start").Value
            RShow = navXMLNavig.SelectSingleNode("show").Value
            REnd = navXMLNavig.SelectSingleNode("end").Value
            nListas = navXMLNavig.SelectSingleNode("nListas").Value
            Listas = navXMLNavig.SelectSingleNode("listas").Value
        Catch ex As Exception
        End Try
    End Sub


End Class
