''' <summary>
''' Lets the user pick which entries of a caller-supplied address list to import, and trims that
''' list in place to match the choice. Show fetches the existing address book and cleans each
''' incoming entry. It then fills a checkbox list showing whether each name and number already
''' exists there, tints invalid numbers, and opens the form modally. Each item carries its Address
''' in Tag, so after Accept the unchecked entries are removed from the caller's list, while Cancel
''' or a failed fetch leaves the list empty. Load and SizeChanged only size the columns and place
''' the selection buttons.
''' </summary>
Public Class frmImportSelection

    Public Sub New()
        Me.InitializeComponent()
        ' The designer size becomes the floor, so Load may widen the window but the user can never
        ' shrink it below its designed layout.
        Me.MinimumSize = Me.Size
    End Sub

    Public Overloads Sub Show(ByRef lAddress As TorsaNix.ColOfAddress)
        Dim oSms_getAddressBook As TorsaNix.sms_getAddressBook

        'Obtenemos la AddressBook
        oSms_getAddressBook = New TorsaNix.sms_getAddressBook
        Try
            ' The Addresses read below to fill the third and fourth columns come from this call.
            oSms_getAddressBook.Execute(0, 0, 0)
        Catch ex As Exception
            Utils.ShowCritical(ex.Message)
            ' The address book could not be read, so the dialog is never shown and, as on Cancel,
            ' lAddress is emptied.
            lAddress.Clear()
            Exit Sub
        End Try
        lAddress.Sort()

        With Me.lvContacts
            .Columns.Clear()
            .Columns.AddColumnLanguage("Column_Name", HorizontalAlignment.Left)
            .Columns.AddColumnLanguage("Column_Number", HorizontalAlignment.Right)
            .Columns.AddColumnLanguage("Column_Exist_User", HorizontalAlignment.Center)
            .Columns.AddColumnLanguage("Column_Exist_Number", HorizontalAlignment.Center)
            .FullRowSelect = True
            .GridLines = True
            .View = View.Details
            .CheckBoxes = True
            Dim aRemove As New List(Of TorsaNix.Address)

            For Each oAddress As TorsaNix.Address In lAddress
                oAddress.Name = oAddress.Name.Replace(vbCr, Nothing).Replace(vbLf, Nothing).Replace(vbTab, Nothing)
                ' A missing number becomes an empty string, and spaces are stripped as well, so
                ' the existence check and validation see the number without blanks.
                oAddress.Number = IIf(oAddress.Number = Nothing, "", oAddress.Number).Replace(vbCr, Nothing).Replace(vbLf, Nothing).Replace(vbTab, Nothing).Replace(" ", Nothing)

                ' VB treats an empty string as equal to Nothing, so entries left with neither a
                ' name nor a number after cleaning are dropped.
                If Not (oAddress.Name = Nothing AndAlso oAddress.Number = Nothing) Then
                    Dim oNewItem As ListViewItem = .Items.Add(oAddress.Name)
                    oNewItem.SubItems.Add(oAddress.Number)
                    oNewItem.SubItems.Add(Utils.Bool2Str(oSms_getAddressBook.Addresses.ContainName(oAddress.Name)))
                    oNewItem.SubItems.Add(Utils.Bool2Str(oSms_getAddressBook.Addresses.ContainNumber(oAddress.Number)))

                    ' Invalid numbers are only tinted, not unchecked, so they are still imported
                    ' unless the user clears them; UseItemStyleForSubItems colours the whole row.
                    If Not TorsaNix.Utils.IsTfnoNumberCorrect(oAddress.Number) Then
                        oNewItem.UseItemStyleForSubItems = True
                        oNewItem.BackColor = k_ColorError
                    End If

                    ' The Tag lets the OK branch remove the very object this row shows from
                    ' lAddress.
                    oNewItem.Tag = oAddress
                    oNewItem.Checked = True

                Else
                    aRemove.Add(oAddress)
                End If
            Next

            ' Removal waits until here because changing lAddress inside its own For Each would
            ' break the enumeration.
            Do While aRemove.Count > 0
                lAddress.Remove(aRemove.Item(0))
                aRemove.RemoveAt(0)
            Loop
        End With

        ' Blocks until Accept, Cancel or closing the window sets DialogResult; closing the window
        ' counts as Cancel.
        If MyBase.ShowDialog() = Windows.Forms.DialogResult.OK Then
            For Each oItm As ListViewItem In Me.lvContacts.Items
                If Not oItm.Checked Then
                    lAddress.Remove(oItm.Tag)
                End If
            Next
        Else
            lAddress.Clear()
        End If

    End Sub

    ''' <summary>
    ''' The titles and widths of the columns are set once the window has made its controls: a list
    ''' whose own window is made before them (AutoResizeColumns asks for it) shows no header under Mono.
    ''' </summary>
    Private Sub frmImportSelection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UiUtils.Form.Form.ChangeColumnsLvText(Me, Nothing, Nothing)

        lvContacts.AutoResizeColumns()

        Dim nTotal_w_lvColHeader As Integer = 0
        For Each oColum As ColumnHeader In lvContacts.Columns
            nTotal_w_lvColHeader += oColum.Width
        Next
        'Si la diferencia de anchos que hay entre los items en el listview y el anchoForm es positiva, entonces reducimos esa diferencia
        If nTotal_w_lvColHeader + UiUtils.Form.Form.GetDimensionsElement(UiUtils.Form.Form.eSystemMetricsOf.SM_CXVSCROLL) + 4 > lvContacts.Width Then
            Me.Width += (nTotal_w_lvColHeader + UiUtils.Form.Form.GetDimensionsElement(UiUtils.Form.Form.eSystemMetricsOf.SM_CXVSCROLL) + 4 - lvContacts.Width)
        End If
    End Sub

    Private Sub buAccept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buAccept.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub buCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub buUnselect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buUnselect.Click
        SelectAll(False)
    End Sub

    Private Sub buSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buSelectAll.Click
        SelectAll(True)
    End Sub

    Private Sub SelectAll(ByVal bValue As Boolean)
        For Each oItm As ListViewItem In Me.lvContacts.Items
            oItm.Checked = bValue
        Next
    End Sub

    Private Sub buInvertSelection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buInvertSelection.Click
        For Each oItm As ListViewItem In Me.lvContacts.Items

            oItm.Checked = Not (oItm.Checked)
        Next
    End Sub

    Private Sub lvContacts_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lvContacts.SizeChanged
        ' Centres buUnselect under the list and puts the other two 6 pixels to each side: Left 10,
        ' width 400 and button width 80 give 10 + 200 − 40 = 170.
        buUnselect.Left = CInt(lvContacts.Left + (lvContacts.Width / 2) - (buUnselect.Width / 2))
        buSelectAll.Left = buUnselect.Left - buSelectAll.Width - 6
        buInvertSelection.Left = buUnselect.Left + buUnselect.Width + 6
    End Sub
End Class
