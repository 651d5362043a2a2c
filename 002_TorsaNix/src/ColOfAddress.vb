''' <summary>
''' Keeps a list of Address entries with lookups by number or name, and joins them into display
''' strings. Number lookups remove spaces from the stored number but only trim the searched value.
''' The join methods return Nothing for an empty list.
''' </summary>
<Runtime.InteropServices.ClassInterface(Runtime.InteropServices.ClassInterfaceType.None)> _
Public Class ColOfAddress
    Inherits List(Of Address)

    Public Function GetAddress(ByVal strNumber As String) As Address
        For Each adr As Address In Me
            ' A stored "555 12" matches a query of " 55512 ", because stored spaces are removed
            ' and both sides are trimmed; the first match in list order is returned.
            If adr.Number.Replace(" ", Nothing).Trim = strNumber.Trim Then
                Return (adr)
            End If
        Next
        Return Nothing
    End Function
    Public Function ContainNumber(ByVal strNumber As String) As Boolean
        For Each adr As Address In Me
            ' Uses the same matching rule as GetAddress, but only reports whether any entry
            ' matches.
            If adr.Number.Replace(" ", Nothing).Trim = strNumber.Trim Then
                Return True
            End If
        Next
        Return False
    End Function
    Public Function ContainName(ByVal strName As String) As Boolean
        For Each adr As Address In Me
            If adr.Name.Trim = strName.Trim Then
                Return True
            End If
        Next
        Return False
    End Function

    Public Overrides Function ToString() As String
        If Me Is Nothing Or Me.Count = 0 Then Return Nothing
        Dim ret As String = Nothing
        Dim adr As Address
        For Each adr In Me
            ret &= adr.ToString & ", "
        Next
        ' Cuts the trailing ", " left by the loop, so a "Home (555)" entry followed by one whose
        ' name and number are both 777 gives "Home (555), 777".
        Return ret.Substring(0, ret.Length - 2)
    End Function

    Public Function NamesToString(Optional ByVal strSep As String = ", ") As String
        If Me Is Nothing Or Me.Count = 0 Then Return Nothing
        Dim ret As String = Nothing
        Dim adr As Address
        For Each adr In Me
            ret &= adr.Name & strSep
        Next
        ' Removes exactly one trailing separator of whatever length was passed; NumbersToString
        ' trims its result the same way.
        Return ret.Substring(0, ret.Length - strSep.Length)
    End Function
    Public Function NumbersToString(Optional ByVal strSep As String = ", ") As String
        If Me Is Nothing Or Me.Count = 0 Then Return Nothing
        Dim ret As String = Nothing
        Dim adr As Address
        For Each adr In Me
            ret &= adr.Number & strSep
        Next
        Return ret.Substring(0, ret.Length - strSep.Length)
    End Function
End Class
