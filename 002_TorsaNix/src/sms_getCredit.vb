' Requests sms_getCredit with only the credential parameters. The balance arrives through
' GetCommonValues in SmsCredit, which is left unchanged if the reply has no smsCredit node. A
' failed call raises a translated exception.
Imports System.Xml.XPath

Public Class sms_getCredit
    Inherits sms_CommonAttributes

    ' credit(cuenta, password) : retornarà la variable smsCredit
    Public Sub Execute()
        Me.InitializeExecute()

        Dim navXMLNavig As XPathNavigator = Nothing
        Try
            navXMLNavig = Utils.GetXMLNavigator("sms_getCredit", params)
        Catch ex As Exception
            Throw New Exception(My.Translates.Messages.Not_credit_load_with_errors + vbCrLf + ex.Message)
        End Try
        Me.GetCommonValues(navXMLNavig)

        If Not Done Then
            Throw New Exception(My.Translates.Messages.Not_credit_load + Me.ErrxTranslated())
        End If

    End Sub
End Class
