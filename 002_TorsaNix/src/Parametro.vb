''' <summary>
''' Pairs a parameter name (Condition) with a value of any type. The request classes collect these
''' in a list that is rebuilt by InitializeExecute and passed to Utils.GetXMLNavigator. Both parts
''' can be changed after construction, and the Value setter stores whatever it is given.
''' </summary>
Friend Class Parametro
    Private strCondition As String
    Private oValue As Object

    Public Sub New(ByVal strConditionValue As String, ByVal oNewValue As Object)
        strCondition = strConditionValue
        oValue = oNewValue
    End Sub

    Public Property Condition As String
        Get
            Return strCondition
        End Get
        Set(ByVal value As String)
            strCondition = value
        End Set
    End Property

    Public Property Value As Object
        Get
            Return oValue
        End Get
        Set(value As Object)
            If value <> Nothing AndAlso value.GetType() Is GetType(String) Then
                oValue = value
            Else
                oValue = value
            End If
        End Set
    End Property
End Class
