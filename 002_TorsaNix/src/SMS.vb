''' <summary>
''' One sent or scheduled message. CompareTo orders by the field chosen in SortBy, and the send date
''' and time break ties.
''' </summary>
Public Class SMS
    Implements IComparable

    Private caDestinatario As ColOfAddress
    Private iId As Integer
    Private strDateTime As String
    Private dDateTime As Date
    Private strText As String
    Private strStatus As String
    Private strFrom As String
    Private eSortBy As Globals.eSortType = Globals.eSortType.None
    ''' <summary>
    ''' Stays at the Date default unless Status is given a programmed status.
    ''' </summary>
    Private dDateTimeProgrammed As Date = Nothing
    ''' <summary>
    ''' Status text starting with this prefix marks a scheduled message, and the rest of that text
    ''' is parsed as its date.
    ''' </summary>
    Private Const k_strIdentifProgrammed As String = "PR "


    Public Sub New()
        caDestinatario = New ColOfAddress()
    End Sub

    Public Property Destinatario As ColOfAddress
        Get
            Return caDestinatario
        End Get
        Set(value As ColOfAddress)
            caDestinatario = value
        End Set
    End Property

    Public Property Id As Integer
        Get
            Return iId
        End Get
        Set(value As Integer)
            iId = value
        End Set
    End Property

    ''' <summary>
    ''' Data e ora di spedizione
    ''' </summary>
    Public Property DateTimeSend As String
        Get
            Return strDateTime
        End Get
        Set(value As String)
            strDateTime = value
            Date.TryParse(value, dDateTime)
        End Set
    End Property

    ''' <summary>
    ''' Data e ora di spedizione
    ''' </summary>
    Public ReadOnly Property DateTime As Date
        Get
            Return dDateTime
        End Get
    End Property

    ''' <summary>
    ''' Data di spedizione
    ''' </summary>
    Public ReadOnly Property DateSend As Date
        Get
            Return dDateTime.Date
        End Get
    End Property

    ''' <summary>
    ''' Ora di spedizione
    ''' </summary>
    Public ReadOnly Property TimeSend As TimeSpan
        Get
            Return dDateTime.TimeOfDay
        End Get
    End Property

    Public ReadOnly Property DateTimeProgrammed
        Get
            Return dDateTimeProgrammed
        End Get
    End Property

    Public Property Text As String
        Get
            ' The getter returns the text after Utils.ReplacePhpChars, so it can differ from what
            ' was set.
            Return Utils.ReplacePhpChars(strText)
        End Get
        Set(value As String)
            strText = value
        End Set
    End Property

    Public Property Status As String
        Get
            Return Utils.GetStatusDescription(strStatus)
        End Get
        Set(value As String)
            ' The value is expected to be the status element's outer XML, carrying an "s"
            ' attribute.
            Try
                Dim oxmlDocument As New Xml.XmlDocument
                oxmlDocument.LoadXml(value)
                If oxmlDocument.FirstChild.Attributes("s").Value = "SENT" Then
                    strStatus = "" ' Questo stringa viene letta direttamente nella funziona delle stringhe in italiano.
                ElseIf oxmlDocument.FirstChild.InnerText = Nothing Then
                    ' Visual Basic treats an empty string as equal to Nothing, so a blank status
                    ' text also maps to this send-error code.
                    strStatus = "ERROR_SEND_SMS_" ' Questo stringa viene letta direttamente nella funziona delle stringhe in italiano.
                ElseIf oxmlDocument.FirstChild.InnerText.StartsWith(k_strIdentifProgrammed) Then
                    ' Diversi varianti: "SMS programmato alle XX:XX del giorno XX/XX/XX"
                    dDateTimeProgrammed = CType(oxmlDocument.FirstChild.InnerText.Substring(k_strIdentifProgrammed.Length), Date)
                    ' Il dateTIme impostato sull'oggetto SMS per l'IComparable include adesso il DateTimeProgrammed
                    dDateTime = dDateTimeProgrammed
                    strStatus = My.Translates.Messages.SMS_programmed_at_time + TimeSend.ToString + My.Translates.Messages.Of_the_day + CStr(DateSend)
                Else
                    strStatus = oxmlDocument.FirstChild.InnerText
                End If
                oxmlDocument = Nothing
            Catch ex As Exception
                ' Text that is not XML, or that has no "s" attribute, is kept as given and later
                ' passed through GetStatusDescription.
                strStatus = value
            End Try
        End Set
    End Property

    Public Property From As String
        Get
            Return strFrom
        End Get
        Set(value As String)
            strFrom = value
        End Set
    End Property

    Public Property SortBy As Globals.eSortType
        Get
            Return eSortBy
        End Get
        Set(value As Globals.eSortType)
            eSortBy = value
        End Set
    End Property

    ''' <summary>
    ''' Members of obj are read late-bound, so obj must expose DateTime, Destinatario, From and
    ''' Text. Any exception ends in the catch below.
    ''' </summary>
    Public Function CompareTo(obj As Object) As Integer Implements System.IComparable.CompareTo
        Try
            ' Ci salva solo dal datetime in poi
            Select Case eSortBy
                Case Globals.eSortType.DateTime
                    ' A DateTime sort ignores every other field.
                    Return dDateTime.CompareTo(obj.DateTime)
                Case Else
                    ' With SortBy None, iRetorno stays 0, so the order comes from the date and
                    ' time alone.
                    Dim iRetorno As Integer = 0
                    Select Case eSortBy
                        Case Globals.eSortType.Destinatario
                            ' Recipients are compared through the text of ColOfAddress.ToString.
                            iRetorno = String.Compare(caDestinatario.ToString, obj.Destinatario.ToString)
                        Case Globals.eSortType.From
                            iRetorno = String.Compare(strFrom, obj.From)
                        Case Globals.eSortType.Text
                            iRetorno = String.Compare(strText, obj.Text)
                    End Select
                    ' Qua ci sono varos casi: di igualità o meno uguale ho anche castiin al dateTime per confrontare
                    If iRetorno = 0 Then
                        ' Gli critesui diventano ancora piu precisi
                        Return dDateTime.CompareTo(obj.DateTime)
                    Else
                        Return iRetorno
                    End If
            End Select
        Catch ex As Exception
            ' On any exception, including a Nothing obj, this message ranks before obj
            ' and is never reported equal.
            Return -1 ' la uguaglianza amesso non é possibile -> peggio tornare un valore
        End Try
    End Function
End Class
