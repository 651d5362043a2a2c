Imports TorsaNix

Partial Public Class frmMain

#Region "Listas de distribucion: paginas"

    ''' <summary>
    ''' The first row of the page shown, as the offset passed to sms_getLists; the paging buttons
    ''' move it by iShowList.
    ''' </summary>
    Private iStartList As Integer
    ''' <summary>
    ''' Rows per page. It starts at 1 and LoadLists keeps it at least 1, so LastListsPage never
    ''' divides by zero, even before the first load.
    ''' </summary>
    Private iShowList As Integer = 1
    ''' <summary>
    ''' The list count the last load reported; it bounds Next and Last.
    ''' </summary>
    Private iTotalLists As Integer

    ''' <summary>
    ''' Loads the page of lists from iStart (a page is the rows lvList shows) and the whole book, and
    ''' selects the list named strSelect when the page holds it.
    ''' </summary>
    Private Sub LoadLists(ByVal iStart As Integer, Optional ByVal strSelect As String = Nothing)
        ' Columns are added only on the first load, when lvList has none, so reloads never
        ' duplicate them.
        If lvList.Columns.Count = 0 Then
            For Each lv As ListViewDrawed In New ListViewDrawed() {lvList, lvBookContenidos, lvBookNoContenidos}
                lv.Columns.AddColumnLanguage("Column_Name")
                ' Only lvList shows member counts in its second column; the two member views show
                ' numbers there.
                lv.Columns.AddColumnLanguage(IIf(lv Is lvList, "Column_Members", "Column_Number"), HorizontalAlignment.Right)
                lv.View = View.Details
                lv.FullRowSelect = True
            Next
        End If
        ' The label's designer text is read again from the form's resources because lblList.Text
        ' is overwritten with the loading message just below.
        Dim strLists As String = New ComponentModel.ComponentResourceManager(GetType(frmMain)).GetString("lblList.Text")
        lblList.Text = My.Resources.Messages.Loading_lists
        ' Refresh paints the loading message at once, because the reads below run on this thread
        ' and block painting.
        lblList.Refresh()
        Utils.SetCursorWait()
        lvList.Items.Clear()
        ' The page length follows the rows visible now, so resizing the list changes the page
        ' size.
        iShowList = Math.Max(1, UiUtils.Form.Form.GetNumberItemsVisible(lvList))
        Try
            Dim oSms_getAddressBook As New sms_getAddressBook
            oSms_getAddressBook.Execute(0, 0, 0)
            colListsBook = oSms_getAddressBook.Addresses
            Dim oSms_getLists As New sms_getLists
            oSms_getLists.Execute(iStart, iShowList)
            ' A page emptied by a delete goes back to the last page there is.
            If oSms_getLists.Lists.Count = 0 AndAlso iStart > 0 AndAlso oSms_getLists.nListas > 0 Then
                ' iTotalLists is set before the retry because LastListsPage reads it. For example,
                ' at 9 rows per page, deleting the only list at start 9 leaves 9 lists, and
                ' LastListsPage gives ((9-1)\9)*9 = 0. A retry at start 0 never matches this
                ' condition again.
                iTotalLists = oSms_getLists.nListas
                LoadLists(LastListsPage(), strSelect)
                Return
            End If
            ' The start changes only after a successful read; on an exception the previous start
            ' stays, so paging continues from the last good page.
            iStartList = iStart
            iTotalLists = oSms_getLists.nListas
            For Each ld As ListDistr In oSms_getLists.Lists
                Dim lvi As ListViewItem = lvList.Items.Add(ld.Name)
                lvi.SubItems.Add(ld.nRcpts)
                lvi.Tag = ld
                ' Selecting by name keeps a list that was just added or renamed selected after the
                ' reload.
                lvi.Selected = (ld.Name = strSelect)
            Next
            ' "Listas" with the counter of Contacto_de_x_a_y_de_total, e.g. "Listas 1 a 9 de 12".
            Dim strCounter As String = My.Resources.Messages.Contacto_de_x_a_y_de_total
            ' With an empty book the Min keeps the first number at 0 rather than 1: start 0 and
            ' total 0 give 0, 0 and 0.
            lblList.Text = strLists & " " & Utils.ReplaceTokens(strCounter.Substring(strCounter.IndexOf("#1#")), Math.Min(iStart + 1, iTotalLists), iStart + lvList.Items.Count, iTotalLists)
        Catch ex As Exception
            ' On failure the label falls back to the plain designer text, without a counter.
            lblList.Text = strLists
            Utils.ShowCritical(ex.Message)
        Finally
            Utils.SetCursorDefault()
        End Try
        ' Clearing lvList raises no SelectedIndexChanged under Mono: the panel follows the new selection here.
        lvList_SelectedIndexChanged(lvList, EventArgs.Empty)
        ' When the retry above returns early, the outer call skips this and the selection update,
        ' because the inner call already ran them.
        UiUtils.Form.Form.ChangeColumnsLvText(Me, Nothing, pnListasDistribucion)
    End Sub

    Private Function LastListsPage() As Integer
        ' The start of the last page: 12 lists at 9 per page give ((12-1)\9)*9 = 9; with no lists,
        ' Max keeps it at 0.
        Return Math.Max(0, (iTotalLists - 1) \ iShowList) * iShowList
    End Function

    Private Sub buLoadList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buLoadList.Click, buFirstList.Click
        LoadLists(0)
    End Sub

    Private Sub buPreviousList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buPreviousList.Click
        ' On the first page, Previous clamps to 0 and reloads that same page.
        LoadLists(Math.Max(0, iStartList - iShowList))
    End Sub

    Private Sub buNextList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buNextList.Click
        ' On the last page Next does nothing: start 9 plus 9 rows is 18, which is not below a
        ' total of 12.
        If iStartList + iShowList < iTotalLists Then LoadLists(iStartList + iShowList)
    End Sub

    Private Sub buLastList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buLastList.Click
        LoadLists(LastListsPage())
    End Sub

#End Region

#Region "Listas de distribucion: miembros"

    ''' <summary>The whole address book, read with the lists; the contacts outside a list come from it.</summary>
    Private colListsBook As ColOfAddress

    ''' <summary>
    ''' One row per address, with its name and number; the Address kept in Tag is where
    ''' buSaveList_Click reads the Id.
    ''' </summary>
    Private Sub FillListsBook(ByVal lv As ListViewDrawed, ByVal colAddr As IEnumerable(Of Address))
        lv.Items.Clear()
        For Each adr As Address In colAddr
            Dim lvi As ListViewItem = lv.Items.Add(adr.Name)
            lvi.SubItems.Add(adr.Number)
            lvi.Tag = adr
        Next
    End Sub

    Private Sub lvList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvList.SelectedIndexChanged
        If lvList.SelectedItems.Count = 0 Then
            txNameList.Text = Nothing
            lvBookContenidos.Items.Clear()
            lvBookNoContenidos.Items.Clear()
            Return
        End If
        ' Only the first selected list fills the panel, even when buDelList_Click would delete
        ' several.
        Dim ld As ListDistr = lvList.SelectedItems(0).Tag
        txNameList.Text = ld.Name
        FillListsBook(lvBookContenidos, ld.Addresses)
        ' The contacts outside the list are the book minus the members, matched by Id alone.
        FillListsBook(lvBookNoContenidos, colListsBook.Where(Function(adr) Not ld.Addresses.Any(Function(m) m.Id = adr.Id)))
        UiUtils.Form.Form.ChangeColumnsLvText(Me, Nothing, gbList)
    End Sub

    ''' <summary>Moves the items (all, or the selected ones) from one list view of members to the other.</summary>
    Private Sub MoveListsBook(ByVal lvFrom As ListViewDrawed, ByVal lvTo As ListViewDrawed, ByVal bAll As Boolean)
        Dim lItems As IEnumerable = IIf(bAll, lvFrom.Items, lvFrom.SelectedItems)
        ' ToList copies the items first, because Remove changes the collection being walked.
        For Each lvi As ListViewItem In lItems.Cast(Of ListViewItem).ToList
            lvi.Remove()
            lvTo.Items.Add(lvi).Selected = False
        Next
        UiUtils.Form.Form.ChangeColumnsLvText(Me, Nothing, gbList)
    End Sub

    Private Sub buAddAddr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buAddAddr.Click, lvBookNoContenidos.MouseDoubleClick
        ' A double-click moves the selected rows, just as the button does.
        MoveListsBook(lvBookNoContenidos, lvBookContenidos, False)
    End Sub

    Private Sub buAddAllAddr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buAddAllAddr.Click
        MoveListsBook(lvBookNoContenidos, lvBookContenidos, True)
    End Sub

    Private Sub buDelAddr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buDelAddr.Click, lvBookContenidos.MouseDoubleClick
        MoveListsBook(lvBookContenidos, lvBookNoContenidos, False)
    End Sub

    Private Sub buDelAllAddr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buDelAllAddr.Click
        MoveListsBook(lvBookContenidos, lvBookNoContenidos, True)
    End Sub

#End Region

#Region "Listas de distribucion: altas, cambios y bajas"

    Private Sub buAddList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buAddList.Click
        ' Trim leaves "" for a name made of spaces, and VB compares "" as equal to Nothing, so
        ' such a name counts as missing.
        If txNameList.Text.Trim = Nothing Then
            Utils.ShowExclamation(My.Resources.Messages.Lack_name_list)
            Return
        End If
        Dim strName As String = txNameList.Text.Trim
        Try
            Call New sms_addList().Execute(strName)
        Catch ex As Exception
            Utils.ShowCritical(ex.Message)
        End Try
        ' The page reloads even when the add failed, selecting the new name if that page holds it.
        LoadLists(iStartList, strName)
    End Sub

    Private Sub buSaveList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buSaveList.Click
        If lvList.SelectedItems.Count = 0 Then Return
        Dim strOld As String = CType(lvList.SelectedItems(0).Tag, ListDistr).Name
        Dim strName As String = txNameList.Text.Trim
        Try
            ' The rename runs first so the member update addresses the list by its new name; if
            ' the rename throws, the member update is skipped.
            If strName <> strOld Then Call New sms_modifyNameList().Execute(strName, strOld)
            ' The whole membership is sent as Ids joined by commas, for example Ids 4 and 7 give
            ' "4,7".
            Call New sms_updateLists().Execute(strName, String.Join(",", lvBookContenidos.Items.Cast(Of ListViewItem).Select(Function(lvi) CType(lvi.Tag, Address).Id)))
        Catch ex As Exception
            Utils.ShowCritical(ex.Message)
        End Try
        LoadLists(iStartList, strName)
    End Sub

    Private Sub buDelList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buDelList.Click
        If lvList.SelectedItems.Count = 0 Then Return
        If MsgBox(My.Resources.Messages.Confirm_delete_lists, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then Return
        Try
            ' The selected lists are deleted one by one; an exception stops the loop, and the
            ' lists after it stay.
            For Each lvi As ListViewItem In lvList.SelectedItems
                Call New sms_delList().Execute(CType(lvi.Tag, ListDistr).Name)
            Next
        Catch ex As Exception
            Utils.ShowCritical(ex.Message)
        End Try
        ' Reloading at the same start lets LoadLists step back a page when the delete emptied the
        ' current one.
        LoadLists(iStartList)
    End Sub

#End Region

End Class
