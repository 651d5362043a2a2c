''' <summary>
''' Describes a distribution list as a name, a collection of addresses and a recipient count. The
''' count is a separate integer that nothing here computes from the collection. Instances sort by
''' name and then by that count.
''' </summary>
Public Class ListDistr
    Implements IComparable
    Dim strName As String
    Dim arrAddresses As ColOfAddress
    Dim inRcpts As Integer

    Public Property Name() As String
        Get
            Return Me.strName
        End Get
        Set(ByVal value As String)
            Me.strName = value
        End Set
    End Property
    Public Property Addresses() As ColOfAddress
        Get
            Return Me.arrAddresses
        End Get
        Set(ByVal value As ColOfAddress)
            Me.arrAddresses = value
        End Set
    End Property

    Public Property nRcpts() As Integer
        Get
            Return Me.inRcpts
        End Get
        Set(ByVal value As Integer)
            Me.inRcpts = value

        End Set
    End Property
    Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo

        Try
            If TypeOf (obj) Is ListDistr Then

                ' Returns the name order when the names differ; otherwise the recipient counts
                ' decide. A non-ListDistr argument gives 0, and any exception, such as a Nothing
                ' name, gives -1.
                Dim r As Integer = Me.strName.CompareTo(obj.Name)
                If Not r = 0 Then
                    Return r
                End If
                Return Me.inRcpts.CompareTo(obj.nRcpts)

            Else
                Return 0
            End If

        Catch ex As Exception
            Return -1
        End Try
    End Function
End Class
