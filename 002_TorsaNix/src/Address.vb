' Holds one contact as an optional Id plus a name and a number, and derives its sort order and
' display text from those two fields. Sorting compares by name and then by number. ToString
' collapses the pair into one label when both are equal.
Imports System.Xml.Serialization
Public Class Address
    Implements IComparable
    Private strId As String
    Private strName As String
    Private strNumber As String

    Sub New(ByVal strNameValue As String, ByVal strNumberValue As String)
        Me.strName = strNameValue
        Me.strNumber = strNumberValue
    End Sub
    Sub New(ByVal strIdValue As String, ByVal strNameValue As String, ByVal strNumberValue As String)

        ' An Id alone is enough; without one, both name and number must be supplied, otherwise
        ' construction fails with the translated message.
        If strIdValue = Nothing And (strNameValue = Nothing Or strNumberValue = Nothing) Then Throw New Exception(My.Translates.Messages.Bad_initialize_class)

        Me.strId = strIdValue
        Me.strName = strNameValue
        Me.strNumber = strNumberValue
    End Sub
    Public Sub New()

    End Sub
    '---------------------------------------------------------------------------------------
    ' Procedure : Id
    ' DateTime  : 08/12/2010 - 09:29
    ' Purpose   : usado para eliminar, editar...
    '---------------------------------------------------------------------------------------
    '
    Public Property Id() As String
        Get
            Return Me.strId
        End Get
        Set(ByVal Value As String)
            Me.strId = Value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return Me.strName
        End Get
        Set(ByVal Value As String)
            Me.strName = Value
        End Set
    End Property
    Public Property Number() As String
        Get
            Return Me.strNumber
        End Get

        Set(ByVal Value As String)
            Me.strNumber = Value
        End Set
    End Property

    ''' <summary>
    ''' Orders by name and uses the number only to break ties; a non-Address argument compares as
    ''' equal (0), and any exception, such as calling CompareTo on a Nothing name, yields -1.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        CompareTo = 0
        Try
            If TypeOf (obj) Is Address Then

                Dim r As Integer = Me.strName.CompareTo(obj.Name)
                If r = 0 Then
                    CompareTo = Me.strNumber.CompareTo(obj.Number)
                Else
                    CompareTo = r
                End If
            End If
        Catch ex As Exception
            CompareTo = -1
        End Try

    End Function

    Public Overrides Function ToString() As String
        ' Gives "Home (555)" for Name "Home" and Number "555", but just "555" when the name and
        ' the number are equal.
        ToString = IIf(Name = Number, Number, Name & " (" & Number & ")")
    End Function

End Class
