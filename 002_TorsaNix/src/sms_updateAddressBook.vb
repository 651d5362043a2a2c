''' <summary>
''' Sends one address-book change to the SMS service. Execute calls the base InitializeExecute, then
''' adds parameters for a single entry at index zero: name and number for an add, id, name and
''' number for an update, or only id for a delete. The request goes through GetXMLNavigator as the
''' GET command sms_updateAddressBook, and transport or XML failures are rethrown with a translated
''' prefix. GetCommonValues then reads the shared response fields, and a false Done raises the
''' translated error. Execute never reads the Update, Add and Delete collection properties.
''' </summary>
Public Class sms_updateAddressBook
   Inherits sms_CommonAttributes
   Private arrUpdate As ColOfAddress
   Private arrAdd As ColOfAddress
   Private arrDelete As ColOfAddress
   Public Property Update() As ColOfAddress
       Get
           Return arrUpdate
       End Get
       Set(ByVal value As ColOfAddress)
           arrUpdate = value
       End Set
   End Property
   Public Property Add() As ColOfAddress
       Get
           Return arrAdd
       End Get
       Set(ByVal value As ColOfAddress)
           arrAdd = value
       End Set
   End Property
   Public Property Delete() As ColOfAddress
       Get
           Return arrDelete
       End Get
       Set(ByVal value As ColOfAddress)
           arrDelete = value
       End Set
   End Property
   Public Sub Execute(ByVal ValueToDo As Address, ByVal eAccion As ActionOnAddressBook)
       MyBase.InitializeExecute()
       Select Case eAccion
           Case ActionOnAddressBook.Add
               params.Add(New Parametro("add[0][name]", ValueToDo.Name))
               params.Add(New Parametro("add[0][number]", ValueToDo.Number))
           Case ActionOnAddressBook.Update
               params.Add(New Parametro("update[0][id]", ValueToDo.Id))
               params.Add(New Parametro("update[0][name]", ValueToDo.Name))
               params.Add(New Parametro("update[0][number]", ValueToDo.Number))
           Case ActionOnAddressBook.Delete
               params.Add(New Parametro("delete[0][id]", ValueToDo.Id))
       End Select

       Dim xmlNavigator As Xml.XPath.XPathNavigator = Nothing
       Try
           xmlNavigator = Utils.GetXMLNavigator("sms_updateAddressBook", params)
       Catch ex As Exception
           Throw New Exception(My.Translates.Messages.Operation_not_executed_with_errors + vbNewLine + ex.Message)
       End Try
       GetCommonValues(xmlNavigator)
       If Not Done Then
           Throw New Exception(My.Translates.Messages.Operation_not_executed + ErrxTranslated(True))
       End If
   End Sub
   Public Enum ActionOnAddressBook
       Add = 0
       Update = 1
       Delete = 2
   End Enum
 End Class
