Imports System.IO
Imports SmsGateway
Imports M = ZenviTro.My.Resources.Messages

''' <summary>The contacts panel against the gateway stand-in: the book, its import and export.</summary>
Public Class ContactsTests
    Implements IDisposable

    Private ReadOnly strDir As String = Path.Combine(Path.GetTempPath, "zt" & Guid.NewGuid.ToString("N").Substring(0, 8))

    Public Sub New()
        Directory.CreateDirectory(strDir)
        ' Mono's file dialogs open on the desktop, which the tests' home lacks.
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(strDir, True)
    End Sub

    ''' <summary>Opens frmMain on the contacts panel for a new account whose book holds C01 (600000001) to Cn.</summary>
    Private Shared Function OpenBook(ByVal strUser As String, ByVal n As Integer) As frmMain
        Dim frm As frmMain = Ui.OpenMain(strUser)
        Dim acc As Account = Ui.Gateway.Accounts(strUser)
        acc.lBook.AddRange(Contacts(n))
        acc.iLastId = n
        frm.tcMain.SelectedTab = frm.tpContactos
        frm.rbContactos_NC.Checked = True
        Return frm
    End Function

    Private Shared Function Contacts(ByVal n As Integer) As IEnumerable(Of Contact)
        Return Enumerable.Range(1, n).Select(Function(i) New Contact With {.iId = i, .strName = "C" & i.ToString("00"), .strNumber = (600000000 + i).ToString})
    End Function

    Private Shared Function Book(ByVal strUser As String) As String()
        Return Ui.Gateway.Accounts(strUser).lBook.Select(Function(c) c.strName & "=" & c.strNumber).ToArray
    End Function

    ''' <summary>Answers a file dialog as a user does: the name typed into its box and its button pressed.</summary>
    Friend Shared Function TypeFileName(ByVal f As Form, ByVal strFile As String) As DialogResult
        Dim cbName As ComboBox = FormsTests.AllControls(f).OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
        If cbName IsNot Nothing Then cbName.Text = strFile : CType(f.AcceptButton, Button).PerformClick()
        Return DialogResult.None
    End Function

    <Fact>
    Public Sub PagesThroughTheBookAndAnEmptyOneIsAnEmptyList()
        Ui.Run(Sub()
                   Dim frm As frmMain = OpenBook("book1", 0)
                   Using log = Ui.AnswerDialogs()
                       Ui.Raise(frm.buLoadBook, "Click")
                       Assert.Empty(log)
                   End Using
                   Assert.Equal(0, frm.lvBook.Items.Count)
                   Assert.Equal("Contactos 0 a 0 de 0", frm.lblBook.Text)

                   Ui.Gateway.Accounts("book1").lBook.AddRange(Contacts(60))
                   Ui.Raise(frm.buLoadBook, "Click")
                   Dim n As Integer = frm.lvBook.Items.Count
                   Assert.InRange(n, 2, 59)
                   Assert.Equal("Contactos 1 a " & n & " de 60", frm.lblBook.Text)
                   Ui.Raise(frm.buNextBook, "Click")
                   Assert.Equal("C" & (n + 1).ToString("00"), frm.lvBook.Items(0).Text)
                   Ui.Raise(frm.buPreviousBook, "Click")
                   Assert.Equal("C01", frm.lvBook.Items(0).Text)
                   Ui.Raise(frm.buLastBook, "Click")
                   Assert.Equal("C60", frm.lvBook.Items(frm.lvBook.Items.Count - 1).Text)
                   Assert.Equal("Contactos " & (60 - frm.lvBook.Items.Count + 1) & " a 60 de 60", frm.lblBook.Text)
                   Ui.Raise(frm.buFirstBook, "Click")
                   Assert.Equal("C01", frm.lvBook.Items(0).Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AddsChangesAndDeletesAContact()
        Ui.Run(Sub()
                   Dim frm As frmMain = OpenBook("book2", 2)
                   Ui.Raise(frm.buLoadBook, "Click")
                   frm.txName.Text = "Ana"
                   frm.txNumber.Text = "699000000"
                   Ui.Raise(frm.buAddBook, "Click")
                   Assert.Equal({"C01=600000001", "C02=600000002", "Ana=699000000"}, Book("book2"))
                   Assert.Equal("Ana", frm.lvBook.Items(0).Text)

                   frm.lvBook.Items(0).Selected = True
                   Assert.Equal("699000000", frm.txNumber.Text)
                   frm.txName.Text = "Ana Pérez"
                   Ui.Raise(frm.buSaveBook, "Click")
                   Assert.Equal("Ana Pérez=699000000", Book("book2").Last)
                   Assert.Equal("Ana Pérez", frm.lvBook.SelectedItems(0).Text)

                   Using log = Ui.AnswerDialogs(Function(f) DialogResult.Yes)
                       Ui.Raise(frm.buDelBook, "Click")
                       Assert.Equal(M.Confirm_delete_contact, log.Single)
                   End Using
                   Assert.Equal({"C01=600000001", "C02=600000002"}, Book("book2"))
                   Assert.Equal("Contactos 1 a 2 de 2", frm.lblBook.Text)
                   Assert.Equal("", frm.txName.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AContactLackingNameOrNumberWarnsAndAddsNothing()
        Ui.Run(Sub()
                   Dim frm As frmMain = OpenBook("book3", 0)
                   Using log = Ui.AnswerDialogs()
                       frm.txNumber.Text = "699000000"
                       Ui.Raise(frm.buAddBook, "Click")
                       frm.txName.Text = "Ana"
                       frm.txNumber.Text = " "
                       Ui.Raise(frm.buAddBook, "Click")
                       Assert.Equal({M.Lack_name_address, M.Lack_number_address}, log.ToArray)
                   End Using
                   Assert.Empty(Book("book3"))
               End Sub)
    End Sub

    <Fact>
    Public Sub DeletesAllTheContacts()
        Ui.Run(Sub()
                   Dim frm As frmMain = OpenBook("book4", 5)
                   Using log = Ui.AnswerDialogs(Function(f) DialogResult.Yes)
                       Ui.Raise(frm.buDelAllContacts, "Click")
                       Assert.Equal(M.Sure_delete_all_contacts, log.Single)
                   End Using
                   Assert.Empty(Book("book4"))
                   Assert.Equal(0, frm.lvBook.Items.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub ImportsTheCheckedRowsOfATextFile()
        Ui.Run(Sub()
                   Dim frm As frmMain = OpenBook("book5", 1)
                   Dim strFile As String = Path.Combine(strDir, "nuevos.txt")
                   File.WriteAllText(strFile, "Ana" & vbTab & "611111111" & vbCrLf & "Berta" & vbTab & "622222222" & vbCrLf & "Carlos" & vbTab & "633333333" & vbCrLf)
                   Using log = Ui.AnswerDialogs(Function(f)
                                                    If TypeOf f Is frmImportData AndAlso CType(f, frmImportData).txFile.Text = "" Then
                                                        CType(f, frmImportData).txFile.Text = strFile
                                                        CType(f.AcceptButton, Button).PerformClick()
                                                    ElseIf TypeOf f Is frmImportSelection AndAlso CType(f, frmImportSelection).lvContacts.Items(1).Checked Then
                                                        CType(f, frmImportSelection).lvContacts.Items(1).Checked = False
                                                        CType(f.AcceptButton, Button).PerformClick()
                                                    End If
                                                    Return DialogResult.None
                                                End Function)
                       Ui.Raise(frm.buImportData, "Click")
                       Assert.Empty(log)
                   End Using
                   Assert.Equal({"C01=600000001", "Ana=611111111", "Carlos=633333333"}, Book("book5"))
                   Assert.Equal(3, frm.lvBook.Items.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExportsALineAContact()
        Ui.Run(Sub()
                   Dim frm As frmMain = OpenBook("book6", 3)
                   Dim strFile As String = Path.Combine(strDir, "agenda.csv")
                   Using log = Ui.AnswerDialogs(Function(f) TypeFileName(f, strFile))
                       Ui.Raise(frm.buExportData, "Click")
                       Assert.Equal(M.Export_data_OK, log.Single)
                   End Using
                   Assert.Equal({"C01;600000001", "C02;600000002", "C03;600000003"}, File.ReadAllLines(strFile))
               End Sub)
    End Sub

End Class
