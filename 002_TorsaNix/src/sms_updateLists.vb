''' <summary>
''' Saves an address list on the SMS service. Execute stores the list and ids strings in its
''' properties and sends them as the lista and ids parameters through the POST helper, under the
''' command sms_updateLists. GetCommonValues then reads the shared response fields. Request failures
''' and a false Done both surface as exceptions with translated save-error messages.
''' </summary>
Public Class sms_updateLists
   Inherits sms_CommonAttributes
   Private strLista As String
   Private strIds As String
   Public Property Lista() As String
       Get
           Return strLista
       End Get
       Set(ByVal value As String)
           strLista = value
       End Set
   End Property
   Public Property Ids() As String
       Get
           Return strIds
       End Get
       Set(ByVal value As String)
           strIds = value
       End Set
   End Property
   Public Sub Execute(ByVal strListaValue As String, ByVal strIdsValue As String)
       MyBase.InitializeExecute()
       Me.Lista = strListaValue
       Me.Ids = strIdsValue
       params.Add(New Parametro("lista", Me.Lista))
       params.Add(New Parametro("ids", Me.Ids))
       Dim xmlNodos As Xml.XmlNodeList = Nothing
       Try
           xmlNodos = Utils.GetXMLRequestPOSTMethod("sms_updateLists", params)
       Catch ex As Exception
           Throw New Exception(My.Translates.Messages.Not_save_address_lists_with_errors + vbNewLine + ex.Message)
       End Try
       GetCommonValues(xmlNodos)
       If Not Done Then
           Throw New Exception(My.Translates.Messages.Not_save_address_lists + ErrxTranslated(True))
       End If
   End Sub
 End Class
