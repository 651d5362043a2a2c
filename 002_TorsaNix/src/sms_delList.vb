' Deletes the list named in Execute by sending sms_delList with the shared credentials plus a list
' parameter. The common reply fields are filled in before Done is checked, so Errx and Code are
' still readable after a refusal raises its translated exception.
Imports System.Xml.XPath

Public Class sms_delList
    Inherits sms_CommonAttributes

    'delList (cuenta, password, list) : retornará solo códice de stato(y errores en caso de que hubieran).
    Private strList As String
    Public Property List() As String
        Get
            Return strList
        End Get
        Set(value As String)
            strList = value
        End Set
    End Property

    Public Sub Execute(ByVal strListValue As String)
        Me.InitializeExecute()
        List = strListValue
        params.Add(New Parametro("list", List))

        Dim navXMLNavig As XPathNavigator = Nothing
        Try
            navXMLNavig = Utils.GetXMLNavigator("sms_delList", params)
        Catch ex As Exception
            Throw New Exception(My.Translates.Messages.Not_del_list_with_error + vbCrLf + ex.Message)
        End Try
        GetCommonValues(navXMLNavig)

        If Not Done Then
            Throw New Exception(My.Translates.Messages.Not_del_list + Me.ErrxTranslated())
        End If
    End Sub

End Class
