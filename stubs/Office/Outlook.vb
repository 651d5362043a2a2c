' Outlook stand-in: the program reaches Outlook late-bound through CreateObject("Outlook.Application"), which
' under Mono makes the class whose ProgId fits from an assembly beside the program. Its MAPI namespace hands
' the default folder of contacts, read from a text file of rows (full name and mobile number, tab- or
' ";"-separated) that the setting OUTLOOK_CONTACTS (an environment variable) names, Contacts.txt in the
' current directory without it; the folder takes the file's name.

Namespace Outlook

    <ProgId("Outlook.Application")>
    Public Class Application
        Public Function GetNamespace(ByVal strType As String) As [NameSpace]
            If strType <> "MAPI" Then Throw New COMException("Unknown namespace " & strType)
            Return New [NameSpace]
        End Function
    End Class

    Public Class [NameSpace]
        ''' <summary>Type 10 (olFolderContacts): the folder of contacts of the file OUTLOOK_CONTACTS names.</summary>
        Public Function GetDefaultFolder(ByVal iFolderType As Integer) As MAPIFolder
            If iFolderType <> 10 Then Throw New COMException("No folder of type " & iFolderType)
            Return New MAPIFolder(If(Environment.GetEnvironmentVariable("OUTLOOK_CONTACTS"), "Contacts.txt"))
        End Function
    End Class

    Public Class MAPIFolder
        Public ReadOnly Property Name As String
        Public ReadOnly Property Items As New List(Of ContactItem)
        Public ReadOnly Property Folders As New List(Of MAPIFolder)

        Friend Sub New(ByVal strFile As String)
            Name = IO.Path.GetFileNameWithoutExtension(strFile)
            If Not IO.File.Exists(strFile) Then Return
            For Each strLine As String In IO.File.ReadAllLines(strFile).Where(Function(s) s.Trim <> "")
                Dim strCells() As String = strLine.Split(If(strLine.Contains(vbTab), vbTab, ";"))
                Items.Add(New ContactItem With {.FullName = strCells(0), .MobileTelephoneNumber = If(strCells.Length > 1, strCells(1), "")})
            Next
        End Sub
    End Class

    Public Class ContactItem
        Public Property FullName As String
        Public Property MobileTelephoneNumber As String
    End Class

End Namespace
