Imports TorsaNix

Partial Public Class frmMain

#Region "Agenda: páginas"

    ''' <summary>The page lvBook shows: where it starts, how many rows it shows and the book's total.</summary>
    Private iStartBook, iTotalBook As Integer
    ''' <summary>
    ''' Starts at 1, like the Math.Max floor in LoadBook, so a page never counts as zero rows.
    ''' </summary>
    Private iShowBook As Integer = 1

    ''' <summary>
    ''' Loads the page of the book from iStart, a page being the rows lvBook shows; a page a delete left
    ''' empty goes back to the last page there is.
    ''' </summary>
    Private Sub LoadBook(ByVal iStart As Integer)
        lblBook.Text = My.Resources.Messages.Loading_address_book
        ' Refresh paints the label at once, because the gateway call below runs on the UI thread
        ' and holds it until the page arrives.
        lblBook.Refresh()
        Utils.SetCursorWait()
        ' The columns first: the rows shown are measured with them.
        FillLvBook(lvBook, New Address() {})
        lvBook.FullRowSelect = True
        ' A list view too small to show a row still asks for one row, so the request below never
        ' has a count of zero.
        iShowBook = Math.Max(1, UiUtils.Form.Form.GetNumberItemsVisible(lvBook))
        Try
            Dim oBook As New sms_getAddressBook
            ' Passes the start, the row count and the last position. For iStart 20 with 10 rows,
            ' that is 20, 10 and 29.
            oBook.Execute(iStart, iShowBook, iStart + iShowBook - 1)
            iTotalBook = oBook.nAddresses
            ' Only a page past the first that came back empty, from a book that still has
            ' contacts, is reloaded. An empty book (iTotalBook 0) or an empty first page is shown
            ' as it is, so an empty book does not recurse.
            If oBook.Addresses.Count = 0 AndAlso iStart > 0 AndAlso iTotalBook > 0 Then
                LoadBook(GetPageStart(buLastBook, iStart, iShowBook, iTotalBook))
                Return
            End If
            ' Set only when the page loads, so after an error the buttons and the label keep the
            ' previous start.
            iStartBook = iStart
            FillLvBook(lvBook, oBook.Addresses)
        Catch ex As Exception
            ' After an error the list stays empty from the FillLvBook above, and the label below
            ' still gets the last known figures.
            Utils.ShowCritical(ex.Message)
        Finally
            Utils.SetCursorDefault()
        End Try
        ' The Math.Min makes an empty book read 0 to 0 of 0 instead of 1 to 0 of 0. A page
        ' starting at 20 with 5 rows of 25 reads 21 to 25 of 25.
        lblBook.Text = Utils.ReplaceTokens(My.Resources.Messages.Contacto_de_x_a_y_de_total, Math.Min(iStartBook + 1, iTotalBook), iStartBook + lvBook.Items.Count, iTotalBook)
    End Sub

    ''' <summary>
    ''' One handler serves all five buttons: GetPageStart picks the new start from the button that
    ''' was clicked and the current page figures.
    ''' </summary>
    Private Sub buBook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buLoadBook.Click, buFirstBook.Click, buPreviousBook.Click, buNextBook.Click, buLastBook.Click
        LoadBook(GetPageStart(sender, iStartBook, iShowBook, iTotalBook))
    End Sub

#End Region

#Region "Agenda: contactos"

    Private Sub lvBook_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvBook.SelectedIndexChanged
        If lvBook.SelectedItems.Count = 0 Then Return
        ' The selected row's Tag holds its Address, which fills both text boxes for editing.
        txName.Text = CType(lvBook.SelectedItems(0).Tag, Address).Name
        txNumber.Text = CType(lvBook.SelectedItems(0).Tag, Address).Number
    End Sub

    ''' <summary>True when txName and txNumber are filled; otherwise it tells which one lacks.</summary>
    Private Function ContactFilled() As Boolean
        ' In Visual Basic, comparing a string with Nothing treats Nothing as an empty string, so a
        ' blank or whitespace-only box counts as empty.
        If txName.Text.Trim = Nothing Then
            Utils.ShowExclamation(My.Resources.Messages.Lack_name_address)
        ElseIf txNumber.Text.Trim = Nothing Then
            Utils.ShowExclamation(My.Resources.Messages.Lack_number_address)
        Else
            Return True
        End If
        Return False
    End Function

    Private Sub buAddBook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buAddBook.Click
        ' A new contact has no Id. Name and number are trimmed as in ContactFilled.
        If ContactFilled() Then SaveContact(New Address(txName.Text.Trim, txNumber.Text.Trim), sms_updateAddressBook.ActionOnAddressBook.Add)
    End Sub

    Private Sub buSaveBook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buSaveBook.Click
        ' The selection is checked first, so nothing is reported when no row is selected.
        If lvBook.SelectedItems.Count = 0 OrElse Not ContactFilled() Then Return
        ' The Id comes from the selected row and the name and number from the text boxes, so the
        ' gateway changes that entry to what was typed.
        SaveContact(New Address(CType(lvBook.SelectedItems(0).Tag, Address).Id, txName.Text.Trim, txNumber.Text.Trim), sms_updateAddressBook.ActionOnAddressBook.Update)
    End Sub

    Private Sub buDelBook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buDelBook.Click
        If lvBook.SelectedItems.Count = 0 Then Return
        If MsgBox(My.Resources.Messages.Confirm_delete_contact, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then Return
        ' Deletes the Address in the row's Tag, not what the text boxes hold.
        SaveContact(lvBook.SelectedItems(0).Tag, sms_updateAddressBook.ActionOnAddressBook.Delete)
    End Sub

    ''' <summary>Adds, updates or deletes the contact in the gateway's book, and loads the page again.</summary>
    Private Sub SaveContact(ByVal adr As Address, ByVal eAction As sms_updateAddressBook.ActionOnAddressBook)
        Try
            ' Call is needed to run a method on an object created on the same line.
            Call New sms_updateAddressBook().Execute(adr, eAction)
        Catch ex As Exception
            Utils.ShowCritical(IIf(eAction = sms_updateAddressBook.ActionOnAddressBook.Delete, My.Resources.Messages.Not_del_address_book, My.Resources.Messages.Not_save_address_book) & vbCrLf & ex.Message)
        End Try
        ' The page reloads even after an error. If a delete left the last page empty, LoadBook
        ' steps back to the page before.
        LoadBook(iStartBook)
    End Sub

    Private Sub buDelAllContacts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buDelAllContacts.Click
        If MsgBox(My.Resources.Messages.Sure_delete_all_contacts, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then Return
        Dim caBook As ColOfAddress = GetBook()
        ' When GetBook gives Nothing, nothing is deleted.
        If caBook Is Nothing Then Return
        For Each adr As Address In caBook
            Try
                ' Contacts are deleted one by one. On a failure the user chooses to go on or to
                ' stop, and stopping keeps every contact not yet reached.
                Call New sms_updateAddressBook().Execute(adr, sms_updateAddressBook.ActionOnAddressBook.Delete)
            Catch ex As Exception
                If MsgBox(ex.Message & vbCrLf & vbCrLf & My.Resources.Messages.Continue_deleting_with_actual_error, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.No Then Exit For
            End Try
        Next
        ' Goes back to the first page, since the page being shown may no longer exist.
        LoadBook(0)
    End Sub

#End Region

#Region "Agenda: importar y exportar"

    Private Sub buImportData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buImportData.Click
        Using frmImport As New frmImportData
            ' Show returns the addresses read, and the form is disposed once they are handed on.
            AddImported(frmImport.Show())
        End Using
    End Sub

    ''' <summary>
    ''' The user keeps some of the addresses (frmImportSelection), which go into the book; then the page
    ''' loads again.
    ''' </summary>
    Private Sub AddImported(ByVal caImport As ColOfAddress)
        ' With nothing to import, no selection is asked for, but the page still reloads.
        If caImport.Count > 0 Then
            Using frmSelection As New frmImportSelection
                ' The loop below adds whatever remains in caImport after this form closes.
                frmSelection.Show(caImport)
            End Using
            Dim bErrors As Boolean = False
            For Each adr As Address In caImport
                Try
                    Call New sms_updateAddressBook().Execute(adr, sms_updateAddressBook.ActionOnAddressBook.Add)
                Catch ex As Exception
                    ' Failed addresses are skipped and a single message is shown at the end, not
                    ' one per failure.
                    bErrors = True
                End Try
            Next
            If bErrors Then Utils.ShowExclamation(My.Resources.Messages.Not_save_address_book_with_erorrs)
        End If
        LoadBook(iStartBook)
    End Sub

    ''' <summary>
    ''' Asks with frmDialog for one of the choices, iChecked checked at first; gives its position, or -1
    ''' when cancelled.
    ''' </summary>
    Private Function AskChoice(ByVal strTitle As String, ByVal strQuestion As String, ByVal lChoices As List(Of String), Optional ByVal iChecked As Integer = 0) As Integer
        ' With no close box, the dialog ends through Accept or Cancel.
        Dim frmD As New frmDialog(strTitle, "&Aceptar", "&Cancelar", False)
        frmD.Icon = Me.Icon
        frmD.AddLabel(strQuestion)
        For i As Integer = 0 To lChoices.Count - 1
            ' Each choice's value is its index, and the iChecked choice gets both the check and
            ' the focus.
            frmD.AddRadioButton(lChoices(i), i, i = iChecked, i = iChecked)
        Next
        ' Any result other than OK, such as Cancel, gives -1.
        If frmD.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Return -1
        Return frmD.GetCheckedRadioButton
    End Function

    ''' <summary>
    ''' Imports from a workbook: the user picks the sheet among those with data, says whether its first
    ''' row holds titles and picks the columns of the names and of the numbers.
    ''' </summary>
    Private Sub buLoadBookExcelAsistente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buLoadBookExcelAsistente.Click
        Dim ofdExcel As New OpenFileDialog With {.Title = My.Resources.Messages.File_to_collect, .Filter = My.Resources.Messages.File_Excel}
        If ofdExcel.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Return
        Dim xlApp As Object = Utils.Excel()
        If xlApp Is Nothing Then Return
        Dim caImport As New ColOfAddress
        Dim xlBook As Object = Nothing
        Try
            xlBook = xlApp.Workbooks.Open(ofdExcel.FileName)
            Dim lSheets As New List(Of Object)
            For Each xlSheet As Object In xlBook.Sheets
                ' Only sheets that have data are offered, so the index from AskChoice points into
                ' lSheets.
                If Utils.HasDataRange(xlSheet.Cells) Then lSheets.Add(xlSheet)
            Next
            If lSheets.Count = 0 Then Throw New Exception(My.Resources.Messages.Content_file_not_valid)
            Dim iSheet As Integer = AskChoice(buLoadBookExcelAsistente.Text, My.Resources.Messages.Select_sheet_to_collect, lSheets.Select(Function(xlSheet) CStr(xlSheet.Name)).ToList)
            ' Returning inside the Try still runs Finally, which closes the workbook without
            ' saving.
            If iSheet < 0 Then Return
            Dim rg As Object = lSheets(iSheet).Cells
            Dim bTitles As Boolean = MsgBox(My.Resources.Messages.Ask_first_row_with_headers, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes
            Dim lColumns As New List(Of String)
            ' SpecialCells(11) is Excel's last used cell, so there is one choice for each column
            ' up to the last used one.
            For ic As Integer = 1 To rg.SpecialCells(11).Column
                lColumns.Add(Utils.GetColumnTitleFromIndex(rg, ic, bTitles))
            Next
            Dim iName As Integer = AskChoice(buLoadBookExcelAsistente.Text, My.Resources.Messages.Select_column_with_names, lColumns)
            If iName < 0 Then Return
            ' The number column starts on the second choice. On a one-column sheet, Math.Min(1, 0)
            ' checks the only column.
            Dim iNumber As Integer = AskChoice(buLoadBookExcelAsistente.Text, My.Resources.Messages.Select_column_with_numbers, lColumns, Math.Min(1, lColumns.Count - 1))
            If iNumber < 0 Then Return
            lblBook.Text = My.Resources.Messages.Collecting_data_Excel
            lblBook.Refresh()
            Utils.SetCursorWait()
            ' With titles, row 1 is skipped and data is read from row 2 down to the last used row.
            For ir As Integer = IIf(bTitles, 2, 1) To rg.SpecialCells(11).Row
                ' AskChoice gives 0-based indexes and Excel columns start at 1, hence the +1. Text
                ' takes each cell as it is displayed.
                caImport.Add(New Address(rg.Cells.Item(ir, iName + 1).Text, rg.Cells.Item(ir, iNumber + 1).Text))
            Next
        Catch ex As Exception
            Utils.ShowCritical(My.Resources.Messages.Not_import_data & vbCrLf & ex.Message)
            Return
        Finally
            If xlBook IsNot Nothing Then xlBook.Close(False)
            Utils.SetCursorDefault()
        End Try
        ' Reached only when the import succeeded, because errors and cancels return inside the
        ' Try.
        AddImported(caImport)
    End Sub

    ''' <summary>
    ''' Imports the contacts with a mobile number of the folder of contacts the user picks: Outlook's
    ''' default one or one of its folders.
    ''' </summary>
    Private Sub buLoadBookOutlookAsistente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buLoadBookOutlookAsistente.Click
        Dim olApp As Object = Utils.Outlook()
        If olApp Is Nothing Then Return
        Dim caImport As New ColOfAddress
        Try
            ' 10: olFolderContacts.
            Dim lFolders As New List(Of Object) From {olApp.GetNamespace("MAPI").GetDefaultFolder(10)}
            ' Only the direct subfolders of the default contacts folder are offered, after the
            ' default folder at index 0.
            For Each olFolder As Object In lFolders(0).Folders
                lFolders.Add(olFolder)
            Next
            Dim iFolder As Integer = AskChoice(buLoadBookOutlookAsistente.Text, My.Resources.Messages.Select_folder_Outlook, lFolders.Select(Function(olFolder) CStr(olFolder.Name)).ToList)
            If iFolder < 0 Then Return
            lblBook.Text = My.Resources.Messages.Collecting_data_Outlook
            lblBook.Refresh()
            Utils.SetCursorWait()
            For Each olContact As Object In lFolders(iFolder).Items
                ' Contacts without a mobile number are left out.
                If olContact.MobileTelephoneNumber <> "" Then caImport.Add(New Address(olContact.FullName, olContact.MobileTelephoneNumber))
            Next
        Catch ex As Exception
            Utils.ShowCritical(My.Resources.Messages.Not_import_data & vbCrLf & ex.Message)
            Return
        Finally
            Utils.SetCursorDefault()
        End Try
        ' AddImported still runs on an empty result and reloads the page.
        If caImport.Count = 0 Then Utils.ShowExclamation(My.Resources.Messages.No_data_Outlook)
        AddImported(caImport)
    End Sub

    ''' <summary>Writes every contact of the book, name and number, one a line: tab-separated or with ";".</summary>
    Private Sub buExportData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buExportData.Click
        sfdExportData.Title = My.Resources.Forms.Type_file_export
        sfdExportData.Filter = My.Resources.Forms.Type_file_tabs & "|" & My.Resources.Forms.Type_file_CSV
        If sfdExportData.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Return
        Dim caBook As ColOfAddress = GetBook()
        If caBook Is Nothing Then Return
        ' FilterIndex is 1-based: the second filter, CSV, gets ";" and the first gets a tab.
        Dim strSeparator As String = IIf(sfdExportData.FilterIndex = 2, ";", vbTab)
        Try
            ' Each line ends with CRLF, and no header line is written.
            IO.File.WriteAllText(sfdExportData.FileName, String.Concat(caBook.Select(Function(adr) adr.Name & strSeparator & adr.Number & vbCrLf)))
            Utils.ShowInformation(My.Resources.Messages.Export_data_OK)
        Catch ex As Exception
            Utils.ShowCritical(My.Resources.Messages.Operation_not_executed_with_errors & vbCrLf & ex.Message)
        End Try
    End Sub

#End Region

End Class
