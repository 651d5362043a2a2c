' Outlook stand-in: the program reaches Outlook late-bound through CreateObject("Outlook.Application"), which
' under Mono makes the class whose ProgId fits from an assembly beside the program. Its MAPI namespace holds
' one store whose folders of contacts are text files of rows (name and mobile number, tab- or ";"-separated),
' one folder a file, named by the file's name without extension. The setting ContactsFiles names the files
' (several apart by the path separator); it starts from the environment variable OUTLOOK_CONTACTS.

Namespace Outlook

    <ProgId("Outlook.Application")>
    Public Class Application
        ''' <summary>The text files of rows that are the folders of contacts.</summary>
        Public Shared Property ContactsFiles As String = Environment.GetEnvironmentVariable("OUTLOOK_CONTACTS")

        Public Function GetNamespace(ByVal strType As String) As [NameSpace]
            Return New [NameSpace]
        End Function
    End Class

    Public Class [NameSpace]
        ''' <summary>The stores: one, named by the user, holding a folder for each file of ContactsFiles.</summary>
        Public ReadOnly Property Folders As New Folders

        Friend Sub New()
            Dim fdStore As New MAPIFolder With {.Name = Environment.UserName}
            For Each strFile As String In If(Application.ContactsFiles, "").Split(New Char() {IO.Path.PathSeparator}, StringSplitOptions.RemoveEmptyEntries)
                fdStore.Folders.lFolders.Add(MAPIFolder.FromFile(strFile))
            Next
            Folders.lFolders.Add(fdStore)
        End Sub
    End Class

    Public Class Folders
        Implements IEnumerable
        Friend ReadOnly lFolders As New List(Of MAPIFolder)

        Public ReadOnly Property Count As Integer
            Get
                Return lFolders.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return lFolders.GetEnumerator()
        End Function
    End Class

    Public Class MAPIFolder
        Public Property Name As String
        ''' <summary>2 (olContactItem) for a folder of contacts, 0 (olMailItem) for a store.</summary>
        Public Property DefaultItemType As Integer
        Public ReadOnly Property Folders As New Folders
        Public ReadOnly Property Items As New List(Of ContactItem)

        ''' <summary>A folder of contacts from a text file of rows: name and mobile number.</summary>
        Friend Shared Function FromFile(ByVal strFile As String) As MAPIFolder
            Dim fd As New MAPIFolder With {.Name = IO.Path.GetFileNameWithoutExtension(strFile), .DefaultItemType = 2}
            For Each strLine As String In IO.File.ReadAllLines(strFile).Where(Function(s) s.Trim <> "")
                Dim strCells() As String = strLine.Split(If(strLine.Contains(vbTab), vbTab, ";"))
                fd.Items.Add(New ContactItem With {.FullName = strCells(0), .MobileTelephoneNumber = If(strCells.Length > 1, strCells(1), "")})
            Next
            Return fd
        End Function
    End Class

    Public Class ContactItem
        ''' <summary>40: olContact.</summary>
        Public ReadOnly Property [Class] As Integer = 40
        Public Property FullName As String
        Public Property MobileTelephoneNumber As String
    End Class

End Namespace
