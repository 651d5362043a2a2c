''' <summary>
''' Renames a list on the gateway. Execute stores the new and old names, adds them to params after
''' InitializeExecute, sends the sms_modifyNameList request and throws if GetCommonValues leaves
''' Done false. Nothing from the response is kept beyond the common values.
''' </summary>
Public Class sms_modifyNameList

    Inherits sms_CommonAttributes

    'Propiedades 
    Private strNewNameList As String
    Private strOldNameList As String

    'Propiedades públicas
    Public Property NewNameList() As String
        Get
            Return strNewNameList
        End Get
        Set(ByVal value As String)
            strNewNameList = value
        End Set
    End Property

    Public Property OldNameList() As String
        Get
            Return strOldNameList
        End Get
        Set(ByVal value As String)
            strOldNameList = value
        End Set
    End Property

    'Métodos
    Public Sub Execute(ByVal strNewListValue As String, ByVal strOldListValue As String)
        Call InitializeExecute()

        NewNameList = strNewListValue
        OldNameList = strOldListValue
        params.Add(New Parametro("newNameList", NewNameList))
        params.Add(New Parametro("oldNameList", OldNameList))

        Dim oNav As XPath.XPathNavigator = Nothing
        Try
            oNav = Utils.GetXMLNavigator("sms_modifyNameList", params)
        Catch ex As Exception
            Throw New System.Exception(My.Translates.Messages.Not_save_list_with_error & vbCrLf & ex.Message)
        End Try

        ' A transport failure and a refusal throw different messages: the first carries the
        ' exception text, the second the translated gateway error.
        Call GetCommonValues(oNav)
        If Not Done Then
            Throw New System.Exception(My.Translates.Messages.Not_save_list & ErrxTranslated(True))
        End If
    End Sub

End Class
