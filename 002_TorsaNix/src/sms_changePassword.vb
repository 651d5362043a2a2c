Imports System.Xml.XPath
Public Class sms_changePassword
    Inherits sms_CommonAttributes

    'changePassword (cuenta, password, newPassword) : retornará solo códice de stato (y errores en caso de que hubieran)
    Private strNewPassword As String
    Public Property NewPassword() As String
        Get
            Return strNewPassword
        End Get
        Set(value As String)
            strNewPassword = value
        End Set
    End Property

    Public Sub Execute(strActualPwd As String, ByVal strNewPwd As String)
        ' The caller's current password must match the stored one before any request is sent.
        If strActualPwd <> Globals.g_strPassword Then
            Throw New Exception(My.Translates.Messages.Distinct_actual_password)
        End If
        Me.InitializeExecute()
        NewPassword = strNewPwd
        ' Must follow InitializeExecute, which recreates params and adds the old password as
        ' login.
        params.Add(New Parametro("newPassword", NewPassword))

        Dim navXMLNavig As XPathNavigator = Nothing
        Try
            navXMLNavig = Utils.GetXMLNavigator("sms_changePassword", params)
        Catch ex As Exception
            Throw New Exception(My.Translates.Messages.Change_password_not_all_right_with_errors + vbCrLf + ex.Message)
        End Try
        GetCommonValues(navXMLNavig)

        ' The stored password switches to the new one only after Done is true. Later requests then
        ' log in with it.
        If Not Done Then
            Throw New Exception(My.Translates.Messages.Change_password_not_all_right)
        End If

        ' Cambio la logica: se non hay password valida en frase all'inizio, che assegno la password ad un valore
        Globals.g_strPassword = NewPassword
    End Sub

End Class
