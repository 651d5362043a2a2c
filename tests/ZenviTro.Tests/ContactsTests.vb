Imports SmsGateway

''' <summary>The address book panel against the gateway stand-in: the book, its imports and its export.</summary>
Public Class ContactsTests

    ''' <summary>Opens frmMain on the contacts panel for a new account whose book holds the names (numbers 60000000n).</summary>
    Private Function OpenBook(ByVal strUser As String, ByVal ParamArray strNames() As String) As frmMain
        ' The account exists only in the gateway, and its book is filled directly below, not
        ' through the window.
        Dim frm As frmMain = Ui.OpenMain(strUser)
        ' Ids run from 1 and each number is "60000000" followed by the id. The third name gets
        ' 600000003, and the numbers stay nine digits only while there are fewer than ten names.
        Ui.Gateway.Accounts(strUser).lBook.AddRange(strNames.Select(Function(s, i) New Contact With {.iId = i + 1, .strName = s, .strNumber = "60000000" & (i + 1)}))
        ' iLastId matches the seeded count, so a contact added later cannot reuse an id already in
        ' the book.
        Ui.Gateway.Accounts(strUser).iLastId = strNames.Length
        ' This only shows the panel. The list stays empty until buLoadBook is clicked.
        Ui.Raise(frm.pbContactos, "Click")
        Return frm
    End Function

    ''' <summary>The stand-in's book of the account, "name:number" each.</summary>
    Private Function Book(ByVal strUser As String) As String()
        ' This reads what the gateway stored, in its own order, so the assertions check the saved
        ' book rather than the list on screen.
        Return Ui.Gateway.Accounts(strUser).lBook.Select(Function(c) c.strName & ":" & c.strNumber).ToArray
    End Function

    ''' <summary>A file in the tests' home (test.sh makes one a run), where the file dialogs are left.</summary>
    Private Function HomeFile(ByVal strName As String, Optional ByVal strText As String = Nothing) As String
        ' CreateDirectory returns the folder even when it already exists.
        Dim strFile As String = IO.Path.Combine(IO.Directory.CreateDirectory(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "contacts")).FullName, strName)
        ' Without text only the path is made, which export targets use.
        If strText IsNot Nothing Then IO.File.WriteAllText(strFile, strText)
        Return strFile
    End Function

    <Fact>
    Public Sub LoadAddSaveAndDeleteAContact()
        Ui.Run(Sub()
                   Dim frm As frmMain = OpenBook("cont1")
                   ' Every dialog is answered Yes. The log collects each message shown, and the
                   ' test checks them in order at the end.
                   Using log = Ui.AnswerDialogs(Function(f) DialogResult.Yes)
                       Ui.Raise(frm.buLoadBook, "Click")
                       Assert.Equal("Contactos 0 a 0 de 0", frm.lblBook.Text)
                       ' The first click has neither name nor number, and the second has only a
                       ' name. Each is refused with the message listed at the end; only the third
                       ' click adds.
                       Ui.Raise(frm.buAddBook, "Click")
                       frm.txName.Text = "Ana"
                       Ui.Raise(frm.buAddBook, "Click")
                       frm.txNumber.Text = "600111222"
                       Ui.Raise(frm.buAddBook, "Click")
                       Assert.Equal({"Ana:600111222"}, Book("cont1"))
                       Assert.Equal("Contactos 1 a 1 de 1", frm.lblBook.Text)

                       ' The name is cleared first, so its return on the next step shows that
                       ' selecting a row fills the fields.
                       frm.txName.Text = ""
                       frm.lvBook.Items(0).Selected = True
                       Assert.Equal("Ana", frm.txName.Text)
                       frm.txName.Text = "Ana María"
                       ' Saving changes the selected contact in place: it keeps the number and
                       ' remains the only entry.
                       Ui.Raise(frm.buSaveBook, "Click")
                       Assert.Equal({"Ana María:600111222"}, Book("cont1"))
                       Assert.Equal("Ana María", frm.lvBook.Items(0).Text)

                       frm.lvBook.Items(0).Selected = True
                       Ui.Raise(frm.buDelBook, "Click")
                       Assert.Empty(Book("cont1"))
                       ' Exactly these three messages, in this order, are the only ones shown in
                       ' the whole test.
                       Assert.Equal({Global.ZenviTro.My.Resources.Messages.Lack_name_address, Global.ZenviTro.My.Resources.Messages.Lack_number_address,
                                     Global.ZenviTro.My.Resources.Messages.Confirm_delete_contact}, log.ToArray)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub BookPagesByTheRowsTheListShowsAndDeleteAllEmptiesIt()
        Ui.Run(Sub()
                   ' There are sixty contacts, C01 to C60, and the zero padding keeps text order
                   ' equal to number order.
                   Dim frm As frmMain = OpenBook("cont2", Enumerable.Range(1, 60).Select(Function(i) "C" & i.ToString("00")).ToArray)
                   Ui.Raise(frm.buLoadBook, "Click")
                   Dim iRows As Integer = frm.lvBook.Items.Count
                   ' A page is as many rows as the list shows. At most 29 rows leaves the second
                   ' page full: with 20 rows it reads "Contactos 21 a 40 de 60" and starts at C21.
                   Assert.InRange(iRows, 2, 29)
                   Assert.Equal("Contactos 1 a " & iRows & " de 60", frm.lblBook.Text)
                   Ui.Raise(frm.buNextBook, "Click")
                   Assert.Equal("Contactos " & (iRows + 1) & " a " & (2 * iRows) & " de 60", frm.lblBook.Text)
                   Assert.Equal("C" & (iRows + 1).ToString("00"), frm.lvBook.Items(0).Text)
                   Ui.Raise(frm.buLastBook, "Click")
                   ' Whatever the page size, the last page ends with C60.
                   Assert.Equal("C60", frm.lvBook.Items(frm.lvBook.Items.Count - 1).Text)

                   Using log = Ui.AnswerDialogs(Function(f) DialogResult.Yes)
                       Ui.Raise(frm.buDelAllContacts, "Click")
                       ' Deleting all asks once. The Yes answer empties the book, and the counter
                       ' drops to zero.
                       Assert.Equal(Global.ZenviTro.My.Resources.Messages.Sure_delete_all_contacts, log.Single)
                   End Using
                   Assert.Empty(Book("cont2"))
                   Assert.Equal("Contactos 0 a 0 de 0", frm.lblBook.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ImportFromATextFileAddsTheCheckedRows()
        Ui.Run(Sub()
                   Dim frm As frmMain = OpenBook("cont3", "Ana")
                   ' A line ends with LF, as text files are made here, the other with CRLF.
                   Dim strFile As String = HomeFile("import.txt", "Berta" & vbTab & "600111333" & vbLf & "Luis" & vbTab & "600111444" & vbCrLf)
                   ' The first Accept is clicked with an empty file name, and later clicks use the
                   ' real file.
                   Dim strTyped As String = ""
                   Dim bClicking As Boolean = False
                   Using log = Ui.AnswerDialogs(Function(f)
                                                    ' bClicking keeps the poll from posting a second
                                                    ' click while the first is still queued.
                                                    If TypeOf f Is frmImportData AndAlso Not bClicking Then
                                                        ' First no file, and so no separator, then, on the window still open, the file;
                                                        ' the click runs outside the poll, which then answers its message box.
                                                        bClicking = True
                                                        ' BeginInvoke posts the click to the form's thread
                                                        ' and returns at once. The click then runs outside
                                                        ' the callback, which can answer the message box
                                                        ' that click opens.
                                                        f.BeginInvoke(New MethodInvoker(Sub()
                                                                                            CType(f, frmImportData).txFile.Text = strTyped
                                                                                            ' The empty attempt leaves the window open after its
                                                                                            ' message, so the next poll types the file and
                                                                                            ' accepts again.
                                                                                            strTyped = strFile
                                                                                            CType(Ui.Field(f, "_buAccept"), Button).PerformClick()
                                                                                            bClicking = False
                                                                                        End Sub))
                                                    ElseIf TypeOf f Is frmImportSelection Then
                                                        ' Unchecking Luis leaves Berta as the only row to
                                                        ' import.
                                                        CType(f, frmImportSelection).lvContacts.Items.Cast(Of ListViewItem).Single(Function(lvi) lvi.Text = "Luis").Checked = False
                                                        CType(Ui.Field(f, "_buAccept"), Button).PerformClick()
                                                    End If
                                                    Return DialogResult.None
                                                End Function)
                       Ui.Raise(frm.buImportData, "Click")
                       ' Only the empty attempt shows a message. The import of the file shows
                       ' none.
                       Assert.Equal(Global.ZenviTro.My.Resources.Messages.Separator_needed, log.Single)
                   End Using
                   ' Ana is kept and Berta is added. Her number read from a line ending in LF
                   ' carries no line break.
                   Assert.Equal({"Ana:600000001", "Berta:600111333"}, Book("cont3"))
               End Sub)
    End Sub

    <Fact>
    Public Sub AnImportIsDroppedWhenTheBookCannotBeRead()
        ' The address is saved first, because the test changes a setting that other tests share.
        Dim strUrl As String = CStr(Global.TorsaNix.My.MySettings.Default("URL_SMS"))
        Ui.Run(Sub()
                   Dim frm As frmMain = OpenBook("cont6", "Ana")
                   Dim strFile As String = HomeFile("import6.txt", "Berta" & vbTab & "600111333" & vbCrLf)
                   Dim bClicked As Boolean = False
                   Try
                       Using log = Ui.AnswerDialogs(Function(f)
                                                        If TypeOf f Is frmImportData AndAlso Not bClicked Then
                                                            ' The file is read; then the gateway no longer answers, until the message box.
                                                            bClicked = True
                                                            f.BeginInvoke(New MethodInvoker(Sub()
                                                                                                CType(f, frmImportData).txFile.Text = strFile
                                                                                                ' The address is changed after the file is typed and
                                                                                                ' just before Accept, so the file still reads and
                                                                                                ' only the gateway calls fail.
                                                                                                Global.TorsaNix.My.MySettings.Default("URL_SMS") = "http://127.0.0.1:1/"
                                                                                                CType(Ui.Field(f, "_buAccept"), Button).PerformClick()
                                                                                            End Sub))
                                                        ElseIf Not TypeOf f Is frmImportData Then
                                                            Global.TorsaNix.My.MySettings.Default("URL_SMS") = strUrl
                                                        End If
                                                        Return DialogResult.None
                                                    End Function)
                           Ui.Raise(frm.buImportData, "Click")
                           Assert.Single(log)
                       End Using
                   Finally
                       Global.TorsaNix.My.MySettings.Default("URL_SMS") = strUrl
                   End Try
                   ' The failed book read drops the whole import, and Berta is never added.
                   Assert.Equal({"Ana:600000001"}, Book("cont6"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ImportFromTheExcelAndOutlookStandIns()
        Ui.Run(Sub()
                   Dim frm As frmMain = OpenBook("cont4")
                   ' The workbook is semicolon-separated text with a title row.
                   Dim strXls As String = HomeFile("libro.xls", "Nombre;Móvil" & vbCrLf & "Berta;600111333" & vbCrLf & "Luis;600111444" & vbCrLf)
                   ' The Outlook import reads the file named by this variable. Its second row has
                   ' a name but no number.
                   Environment.SetEnvironmentVariable("OUTLOOK_CONTACTS", HomeFile("Contactos.txt", "Eva" & vbTab & "600111555" & vbCrLf & "Sin móvil" & vbTab & vbCrLf))
                   Using log = Ui.AnswerDialogs(Function(f)
                                                    ' The selection window is accepted with every row as
                                                    ' offered.
                                                    If TypeOf f Is frmImportSelection Then CType(Ui.Field(f, "_buAccept"), Button).PerformClick() : Return DialogResult.None
                                                    ' The sheet, names in A and numbers in B as offered, Outlook's folder; the first row holds titles.
                                                    If TypeOf f Is frmDialog Then Return DialogResult.OK
                                                    ' File dialogs are known by their type name and
                                                    ' answered with the workbook path.
                                                    If f.GetType.Name = "DialogForm" Then Return Ui.AnswerFileDialog(f, strXls)
                                                    ' Yes tells the import that the first row holds
                                                    ' titles.
                                                    Return DialogResult.Yes
                                                End Function)
                       Ui.Raise(frm.buLoadBookExcelAsistente, "Click")
                       ' The title row is skipped, leaving two contacts.
                       Assert.Equal({"Berta:600111333", "Luis:600111444"}, Book("cont4"))
                       Ui.Raise(frm.buLoadBookOutlookAsistente, "Click")
                       ' Only the Excel import asks this question. The Outlook import raises no
                       ' message, and the row without a number does not reach the book.
                       Assert.Equal(Global.ZenviTro.My.Resources.Messages.Ask_first_row_with_headers, log.Single)
                   End Using
                   Assert.Equal({"Berta:600111333", "Luis:600111444", "Eva:600111555"}, Book("cont4"))

                   ' A sheet of one row, without titles, holds data too.
                   Dim strRow As String = HomeFile("fila.xls", "Rita;600111666" & vbCrLf)
                   Using log = Ui.AnswerDialogs(Function(f)
                                                    If TypeOf f Is frmImportSelection Then CType(Ui.Field(f, "_buAccept"), Button).PerformClick() : Return DialogResult.None
                                                    If TypeOf f Is frmDialog Then Return DialogResult.OK
                                                    If f.GetType.Name = "DialogForm" Then Return Ui.AnswerFileDialog(f, strRow)
                                                    ' No makes the single row count as data.
                                                    Return DialogResult.No
                                                End Function)
                       Ui.Raise(frm.buLoadBookExcelAsistente, "Click")
                       Assert.Equal(Global.ZenviTro.My.Resources.Messages.Ask_first_row_with_headers, log.Single)
                   End Using
                   ' Rita is appended after the three earlier contacts.
                   Assert.Equal("Rita:600111666", Book("cont4").Last)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExportWritesOneLinePerContact()
        Ui.Run(Sub()
                   Dim frm As frmMain = OpenBook("cont5", "Ana", "Berta")
                   ' Each case gives the file type picked in the dialog, the file, and the
                   ' separator expected between name and number.
                   For Each pair In {Tuple.Create(1, "book.txt", vbTab), Tuple.Create(2, "book.csv", ";")}
                       Using log = Ui.AnswerDialogs(Function(f) Ui.AnswerFileDialog(f, HomeFile(pair.Item2), pair.Item1))
                           Ui.Raise(frm.buExportData, "Click")
                           Assert.Equal(Global.ZenviTro.My.Resources.Messages.Export_data_OK, log.Single)
                       End Using
                       ' There is no title line, and the lines follow the book order.
                       Assert.Equal({"Ana" & pair.Item3 & "600000001", "Berta" & pair.Item3 & "600000002"}, IO.File.ReadAllLines(HomeFile(pair.Item2)))
                   Next
               End Sub)
    End Sub

End Class
