Imports TorsaNix

Partial Public Class frmMain

#Region "Contactos: paginas"

    Private iStartBook As Integer
    Private iShowBook As Integer = 1
    Private iTotalBook As Integer

    ''' <summary>
    ''' Loads the page of contacts from iStart (a page is the rows lvBook shows) and selects the
    ''' contact whose Id is strSelectId when the page holds it.
    ''' </summary>
    Private Sub LoadBook(ByVal iStart As Integer, Optional ByVal strSelectId As String = Nothing)
        lblBook.Text = My.Resources.Messages.Loading_address_book
        lblBook.Refresh()
        lvBook.Items.Clear()
        iShowBook = Math.Max(1, UiUtils.Form.Form.GetNumberItemsVisible(lvBook))
        Dim caPage As ColOfAddress = LoadBookInLv(lvBook, iStart, iShowBook, iTotalBook)
        If caPage Is Nothing Then
            lblBook.Text = New ComponentModel.ComponentResourceManager(GetType(frmMain)).GetString("lblBook.Text")
            Return
        End If
        ' A page emptied by a delete goes back to the last page there is.
        If caPage.Count = 0 AndAlso iStart > 0 AndAlso iTotalBook > 0 Then
            LoadBook(LastBookPage(), strSelectId)
            Return
        End If
        iStartBook = iStart
        For Each lvi As ListViewItem In lvBook.Items
            lvi.Selected = (CType(lvi.Tag, Address).Id = strSelectId)
        Next
        lblBook.Text = Utils.ReplaceTokens(My.Resources.Messages.Contacto_de_x_a_y_de_total, Math.Min(iStart + 1, iTotalBook), iStart + lvBook.Items.Count, iTotalBook)
        ' Clearing lvBook raises no SelectedIndexChanged under Mono: the fields follow the new selection here.
        lvBook_SelectedIndexChanged(lvBook, EventArgs.Empty)
    End Sub

    Private Function LastBookPage() As Integer
        Return Math.Max(0, (iTotalBook - 1) \ iShowBook) * iShowBook
    End Function

    Private Sub buLoadBook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buLoadBook.Click, buFirstBook.Click
        LoadBook(0)
    End Sub

    Private Sub buPreviousBook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buPreviousBook.Click
        LoadBook(Math.Max(0, iStartBook - iShowBook))
    End Sub

    Private Sub buNextBook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buNextBook.Click
        If iStartBook + iShowBook < iTotalBook Then LoadBook(iStartBook + iShowBook)
    End Sub

    Private Sub buLastBook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buLastBook.Click
        LoadBook(LastBookPage())
    End Sub

#End Region

#Region "Contactos: altas, cambios y bajas"

    Private Sub lvBook_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvBook.SelectedIndexChanged
        Dim adr As Address = If(lvBook.SelectedItems.Count = 0, New Address, CType(lvBook.SelectedItems(0).Tag, Address))
        txName.Text = adr.Name
        txNumber.Text = adr.Number
    End Sub

    ''' <summary>The contact of txName and txNumber; Nothing, after telling which is missing, when one is empty.</summary>
    Private Function GetContactOfFields(ByVal strId As String) As Address
        If txName.Text.Trim = Nothing Then
            Utils.ShowExclamation(My.Resources.Messages.Lack_name_address)
        ElseIf txNumber.Text.Trim = Nothing Then
            Utils.ShowExclamation(My.Resources.Messages.Lack_number_address)
        Else
            Return New Address(strId, txName.Text.Trim, txNumber.Text.Trim)
        End If
        Return Nothing
    End Function

    ''' <summary>Adds, updates or deletes the contact in the gateway's book; False after telling why it failed.</summary>
    Private Function UpdateBook(ByVal adr As Address, ByVal eAction As sms_updateAddressBook.ActionOnAddressBook) As Boolean
        Try
            Call New sms_updateAddressBook().Execute(adr, eAction)
            Return True
        Catch ex As Exception
            Utils.ShowCritical(ex.Message)
            Return False
        End Try
    End Function

    Private Sub buAddBook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buAddBook.Click
        Dim adr As Address = GetContactOfFields(Nothing)
        If adr Is Nothing Then Return
        UpdateBook(adr, sms_updateAddressBook.ActionOnAddressBook.Add)
        LoadBook(iStartBook)
    End Sub

    Private Sub buSaveBook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buSaveBook.Click
        If lvBook.SelectedItems.Count = 0 Then Return
        Dim adr As Address = GetContactOfFields(CType(lvBook.SelectedItems(0).Tag, Address).Id)
        If adr Is Nothing Then Return
        UpdateBook(adr, sms_updateAddressBook.ActionOnAddressBook.Update)
        LoadBook(iStartBook, adr.Id)
    End Sub

    Private Sub buDelBook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buDelBook.Click
        If lvBook.SelectedItems.Count = 0 Then Return
        If MsgBox(My.Resources.Messages.Confirm_delete_contact, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then Return
        UpdateBook(lvBook.SelectedItems(0).Tag, sms_updateAddressBook.ActionOnAddressBook.Delete)
        LoadBook(iStartBook)
    End Sub

    Private Sub buDelAllContacts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buDelAllContacts.Click
        If MsgBox(My.Resources.Messages.Sure_delete_all_contacts, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then Return
        Dim caBook As ColOfAddress = GetBook()
        If caBook Is Nothing Then Return
        Utils.SetCursorWait()
        For Each adr As Address In caBook
            Try
                Call New sms_updateAddressBook().Execute(adr, sms_updateAddressBook.ActionOnAddressBook.Delete)
            Catch ex As Exception
                If MsgBox(ex.Message & vbCrLf & My.Resources.Messages.Continue_deleting_with_actual_error, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.No Then Exit For
            End Try
        Next
        Utils.SetCursorDefault()
        LoadBook(0)
    End Sub

#End Region

#Region "Contactos: importar y exportar"

    ''' <summary>Lets the user keep some of the addresses read (frmImportSelection), adds them to the book and reloads it.</summary>
    Private Sub AddImportedContacts(ByVal caImport As ColOfAddress)
        If caImport.Count = 0 Then Return
        Using frm As New frmImportSelection
            frm.Show(caImport)
        End Using
        Utils.SetCursorWait()
        For Each adr As Address In caImport
            UpdateBook(adr, sms_updateAddressBook.ActionOnAddressBook.Add)
        Next
        Utils.SetCursorDefault()
        LoadBook(0)
    End Sub

    Private Sub buImportData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buImportData.Click
        Dim caImport As ColOfAddress
        Using frm As New frmImportData
            caImport = frm.Show()
        End Using
        AddImportedContacts(caImport)
    End Sub

    ''' <summary>Writes every contact of the book, name and number, one a line: tab-separated in .txt, ";" in .csv.</summary>
    Private Sub buExportData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buExportData.Click
        sfdExportData.Title = My.Resources.Forms.Type_file_export
        sfdExportData.Filter = My.Resources.Forms.Type_file_tabs & "|" & My.Resources.Forms.Type_file_CSV
        If sfdExportData.ShowDialog <> Windows.Forms.DialogResult.OK Then Return
        Dim caBook As ColOfAddress = GetBook()
        If caBook Is Nothing Then Return
        Dim strSep As String = IIf(IO.Path.GetExtension(sfdExportData.FileName).ToLower = ".csv", ";", vbTab)
        Try
            IO.File.WriteAllText(sfdExportData.FileName, String.Concat(caBook.Select(Function(adr) adr.Name & strSep & adr.Number & vbCrLf)))
            Utils.ShowInformation(My.Resources.Messages.Export_data_OK)
        Catch ex As Exception
            Utils.ShowCritical(ex.Message)
        End Try
    End Sub

#End Region

End Class
