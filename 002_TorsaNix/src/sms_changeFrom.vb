' Sends the sms_changeFrom command with the value passed to Execute as the remite parameter, after
' the shared credentials. Remite keeps that value. A transport failure or a reply whose Done is
' False raises an exception carrying the translated error text.
Imports System.Xml.XPath
Public Class sms_changeFrom
    Inherits sms_CommonAttributes

    'changeFrom (cuenta, password, remite) : retornará solo códice de stato (y errores en caso de que hubieran)
    Private strRemite As String
    Public Property Remite() As String
        Get
            Return strRemite
        End Get
        Set(value As String)
            strRemite = value
        End Set
    End Property

    Public Sub Execute(ByVal strRemiteValue As String)
        Me.InitializeExecute()
        Remite = strRemiteValue
        params.Add(New Parametro("remite", Remite))

        Dim navXMLNavig As XPathNavigator = Nothing
        Try
            navXMLNavig = Utils.GetXMLNavigator("sms_changeFrom", params)
        Catch ex As Exception
            Throw New Exception(My.Translates.Messages.Change_remite_not_all_right_with_errors + vbCrLf + ex.Message)
        End Try
        GetCommonValues(navXMLNavig)

        If Not Done Then
            Throw New Exception(My.Translates.Messages.Change_remite_not_all_right + Me.ErrxTranslated())
        End If
    End Sub

End Class
