' Creates a distribution list on the gateway. Execute starts the shared parameters, adds the given
' name as newList, sends the sms_addList command and reads the common reply fields. A failed call
' and a reply with Done set to False both raise an exception with a translated message.
Imports System.Xml.XPath

Public Class sms_addList
    Inherits sms_CommonAttributes

    'addList (cuenta, password, newList) : retornará solo códice de stato (y errores en caso de que hubieran).
    Private strNewList As String
    Public Property NewList() As String
        Get
            Return strNewList
        End Get
        Set(value As String)
            strNewList = value
        End Set
    End Property

    Public Sub Execute(ByVal strNewListValue As String)
        Me.InitializeExecute()
        NewList = strNewListValue
        params.Add(New Parametro("newList", NewList))

        Dim navXMLNavig As XPathNavigator = Nothing
        Try
            navXMLNavig = Utils.GetXMLNavigator("sms_addList", params)
        Catch ex As Exception
            Throw New Exception(My.Translates.Messages.Not_add_list_with_error + vbCrLf + ex.Message)
        End Try
        GetCommonValues(navXMLNavig)

        ' The text from ErrxTranslated already starts with a line break when there is any error
        ' text.
        If Not Done Then
            Throw New Exception(My.Translates.Messages.Not_add_list + Me.ErrxTranslated())
        End If
    End Sub
End Class
