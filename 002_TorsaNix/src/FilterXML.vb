Public Class FilterXML
   Private strElement As String
   Private strValue As String
   ''' <summary>
   ''' Find a xml element with a specific value
   ''' </summary>
   Public Sub New(ByVal strElementName As String, ByVal strValueToFind As String)
       Element = strElementName
       ValueToFind = strValueToFind
   End Sub
   ''' <summary>
   ''' Only alphanumeric values
   ''' </summary>
   Public Property Element() As String
       Get
           Return strElement
       End Get
       Set(ByVal value As String)
           strElement = value
       End Set
   End Property
   ''' <summary>
   ''' Value of the xml element to find
   ''' </summary>
   Public Property ValueToFind() As String
       Get
           Return strValue
       End Get
       Set(ByVal value As String)
           strValue = value
       End Set
   End Property
 End Class
